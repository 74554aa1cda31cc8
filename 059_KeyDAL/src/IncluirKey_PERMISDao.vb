''' <summary>
''' Adds a user's permission row for a module to KEY_PERMIS, with the permission named Permis
''' (Permis01 to Permis30) set to Status and the other 29 not granted.
''' </summary>
Public Class IncluirKey_PERMISDao
    Public Function IncluirKey_PERMIS(ByVal CModulo As Integer, ByVal CUsuario As Integer, ByVal Permis As String, ByVal Status As Boolean) As Boolean
        Dim coluna As String = ColunaPermis(Permis)
        Dim colunas As New List(Of String) From {"CModulo", "CUsuario"}
        Dim valores As New List(Of Object) From {CModulo, CUsuario}
        For n As Integer = 1 To 30
            Dim nome As String = "[Permis" & n.ToString("00") & "]"
            colunas.Add(nome)
            valores.Add(Status AndAlso String.Equals(nome, coluna, StringComparison.OrdinalIgnoreCase))
        Next
        Return Executar("INSERT INTO KEY_PERMIS (" & String.Join(", ", colunas) & ") VALUES (" &
                        String.Join(", ", Enumerable.Repeat("?", valores.Count)) & ")", valores.ToArray()) > 0
    End Function
End Class
