''' <summary>
''' Marks a remote command as executed (or not) through the company's web service.
''' </summary>
Public Class AlterarStatusDoComandoDao

    Public Function AlterarStatusDoComando(id As String, Executado As Boolean) As Boolean
        Using ws As New wssolar_n.GC
            Return ws.AlterarStatusDoComando(id, Executado)
        End Using
    End Function

End Class
