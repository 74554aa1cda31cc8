''' <summary>
''' Records a user's connection state for a company CNPJ through the company's web service.
''' </summary>
Public Class AlterarStatusUsuarioCNPJDao

    Public Function AlterarStatusUserCNPJ(CNPJ As String, User As String, AliasEmpresa As String, Conectado As Boolean, DataHora As String) As Boolean
        Using ws As New wssolar_n.GC
            Return ws.AlterarStatusUserCNPJ(CNPJ, User, AliasEmpresa, Conectado, DataHora)
        End Using
    End Function

End Class
