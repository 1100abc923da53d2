''' <summary>
''' Asks the user to accept a licence. OK sets DialogResult to OK and Cancel sets it to Cancel, and
''' each then closes the form, so the code that showed it modally reads the answer from that result.
''' </summary>
Public Class dialogLicence

    '/////OK ボタン押下時処理（使用許諾に同意する）/////////////////////////////
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    '/////////////////////////////////////////////////////////////////////////

    '/////Cancel ボタン押下時処理（使用許諾に同意しない）/////////////////////////
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    '/////////////////////////////////////////////////////////////////////////

End Class
