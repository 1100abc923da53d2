Imports System.Reflection

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

' Starts the main form as the program does and answers its dialogs as a user would: a timer, which
' also fires inside each modal loop, clicks through the licence dialog, the settings-file dialog,
' file dialogs and message boxes.
Public Class Session
    Implements IDisposable

    Public Shared ReadOnly SampleIni As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GP440.ini")
    Public ReadOnly Form As New Form_GP4401CHSAMPLE
    Public ReadOnly Video As FVIL.Video.CFviVideoGP440 = Field(Form, "m_video")
    Public ReadOnly Image As FVIL.Data.CFviImage = Field(Form, "m_image")
    Public AcceptLicence As Boolean = True
    Public IniPath As String = SampleIni
    Public Channel As Integer
    Public Browse As Boolean            ' pick the settings file with 参照 instead of typing it
    Public CloseSettings As Boolean     ' close the settings-file dialog instead of answering it
    Public ReadOnly SaveAs As New Queue(Of String)
    Public ReadOnly Messages As New List(Of String)
    Public SettingsShown As Integer
    Private ReadOnly m_timer As New Timer With {.Interval = 50}
    Private ReadOnly m_context As New WindowsFormsSynchronizationContext
    Private m_browsed As Boolean

    Public Shared Function Start(Optional setup As Action(Of Session) = Nothing) As Session
        Dim s As New Session
        If setup IsNot Nothing Then setup(s)
        AddHandler s.m_timer.Tick, AddressOf s.Answer
        s.m_timer.Start()
        s.Form.Show()
        s.Pump(Function() s.Form.IsDisposed OrElse s.Form.CFviImageView1.Image IsNot Nothing)
        Return s
    End Function

    Private Shared Function Field(target As Object, name As String, Optional type As Type = Nothing) As Object
        Return If(type, target.GetType()).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    Public Sub Pump(done As Func(Of Boolean), Optional seconds As Double = 10)
        Dim limit = Now.AddSeconds(seconds)
        Do Until done() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ' Whether the program has closed, with the device closed too.
    Public Function Closed() As Boolean
        Pump(Function() Form.IsDisposed)
        Return Form.IsDisposed AndAlso Not Video.IsOpen
    End Function

    ' Grabs one frame and gives its mean pixel value.
    Public Function GrabMean() As Double
        Form.ButtonGrabOne.PerformClick()
        Return Image.Pixels.Average(Function(p) CInt(p))
    End Function

    ' Acts after this tick, as a click does, and answers nothing more until then.
    Private Sub Later(dialog As Form, act As Action)
        m_timer.Stop()
        m_context.Post(Sub(state)
                           m_timer.Start()
                           If dialog.Visible Then act()
                       End Sub, Nothing)
    End Sub

    ' Answers each open dialog that is still waiting for an answer; an unexpected one is noted in
    ' Messages and closed.
    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.Modal AndAlso x.DialogResult = DialogResult.None).ToArray()
            If TypeOf f Is dialogLicence Then
                Dim licence = DirectCast(f, dialogLicence)
                Later(f, AddressOf If(AcceptLicence, licence.ButtonOK, licence.ButtonCancel).PerformClick)
            ElseIf TypeOf f Is Form_BROWSEINI Then
                Dim settings = DirectCast(f, Form_BROWSEINI)
                If CloseSettings Then
                    Later(f, AddressOf f.Close)
                ElseIf Browse AndAlso Not m_browsed Then
                    m_browsed = True
                    settings.TextBoxPath.Text = ""
                    Later(f, AddressOf settings.ButtonBrowse.PerformClick)
                ElseIf Not Browse OrElse settings.TextBoxPath.Text <> "" Then
                    SettingsShown += 1
                    If Not Browse Then settings.TextBoxPath.Text = IniPath
                    Dim channels = {settings.RadioButtonCH0, settings.RadioButtonCH1, settings.RadioButtonCH2, settings.RadioButtonCH3}
                    channels(Channel).Checked = True
                    Later(f, AddressOf settings.ButtonOK.PerformClick)
                End If
            ElseIf f.GetType().Name = "DialogForm" AndAlso (TypeOf Field(f, "owner") Is OpenFileDialog OrElse SaveAs.Count > 0) Then
                Dim dialog As FileDialog = Field(f, "owner")
                DirectCast(Field(dialog, "fileNameComboBox", GetType(FileDialog)), ComboBox).Text = If(TypeOf dialog Is OpenFileDialog, IniPath, SaveAs.Dequeue())
                Later(f, AddressOf DirectCast(Field(dialog, "openSaveButton", GetType(FileDialog)), Button).PerformClick)
            Else
                Messages.Add(If(f.GetType().Name = "MessageBoxForm", Field(f, "msgbox_text"), f.Text))
                Later(f, Sub() f.DialogResult = DialogResult.OK)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Form.IsDisposed Then Form.Close()
        m_timer.Dispose()
    End Sub
End Class
