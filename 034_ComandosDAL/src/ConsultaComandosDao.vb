''' <summary>
''' Asks the company's web service for the commands pending for a CNPJ and user.
''' </summary>
Public Class ConsultaComandosDao

    Public Function VerificarSeExistemComandos(CNPJ As String, User As String) As DataSet
        Using ws As New wssolar_n.GC
            Return ws.VerificarSeExistemComandos(CNPJ, User)
        End Using
    End Function

End Class
