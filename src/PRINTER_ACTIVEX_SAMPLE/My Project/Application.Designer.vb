Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PRINTER_ACTIVEX_SAMPLE.frmMain
        End Sub
    End Class
End Namespace
