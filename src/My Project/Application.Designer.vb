Namespace My

    'アプリケーションの開始: メイン フォームを作成します。
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GP440_1chSample.Form_GP4401CHSAMPLE
        End Sub

    End Class

End Namespace
