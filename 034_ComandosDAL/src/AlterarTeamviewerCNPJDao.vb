''' <summary>
''' Stores the remote-access ID and password of a CNPJ through the company's web service.
''' </summary>
Public Class AlterarTeamviewerCNPJDao

    Public Function AlterarTeamviewerCNPJ(CNPJ As String, idteamviewer As String, senha As String) As Boolean
        Using ws As New wssolar_n.GC
            Return ws.AlterarTeamviewerCNPJ(CNPJ, idteamviewer, senha)
        End Using
    End Function

End Class
