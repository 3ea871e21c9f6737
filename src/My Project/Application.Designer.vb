Namespace My

    'メイン フォームを Form1 に設定します。
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.B8fdsize.Form1
        End Sub
    End Class
End Namespace
