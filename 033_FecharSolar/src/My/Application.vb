Namespace My
    ' The program starts on its only form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FecharSolar.Form1
        End Sub
    End Class
End Namespace
