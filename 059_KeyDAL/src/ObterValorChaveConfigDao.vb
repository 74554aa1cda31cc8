''' <summary>
''' The configuration keys of KEY_SYS (CHAVE, Nome, Dados, Desab) in key order: all of them, or the
''' key whose number is Chave, and/or those whose description contains Nome.
''' </summary>
Public Class ObterValorChaveConfigDao
    Public Function ObterDadosChave(ByVal Chave As String, ByVal Nome As String) As DataTable
        Dim filtros As New List(Of String)
        Dim valores As New List(Of Object)
        If Chave.Trim() <> "" Then
            filtros.Add("CHAVE = ?")
            valores.Add(CInt(Val(Chave)))
        End If
        If Nome.Trim() <> "" Then
            filtros.Add("Nome LIKE ?")
            valores.Add("%" & Nome.Trim() & "%")
        End If
        Dim sql As String = "SELECT CHAVE, Nome, Dados, Desab FROM KEY_SYS"
        If filtros.Count > 0 Then sql &= " WHERE " & String.Join(" AND ", filtros)
        Return Tabela(sql & " ORDER BY CHAVE", valores.ToArray())
    End Function
End Class
