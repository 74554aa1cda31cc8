Namespace My
    ' The program starts on the monitor's form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.View.Monitor.frmMonitor
        End Sub
    End Class
End Namespace
