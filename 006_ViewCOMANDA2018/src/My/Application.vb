Namespace My
    ' The program starts on the order pads' manager.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.View_COMANDA_2018.frmGerenciar
        End Sub
    End Class
End Namespace
