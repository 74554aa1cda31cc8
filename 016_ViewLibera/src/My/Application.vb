Namespace My
    ' The program starts on its only form, the releases manager.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.View.Libera.frmLiberacao
        End Sub
    End Class
End Namespace
