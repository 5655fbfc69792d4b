Namespace My

    Partial Friend Class MyApplication

        '起動時のメインフォーム
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ZenvaVex.frmPrintScreenViewer
        End Sub
    End Class
End Namespace
