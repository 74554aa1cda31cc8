''' <summary>
''' Sets the value (Dados) of a configuration key of KEY_SYS. True when the key exists and was
''' changed; a key that does not exist gives False (IncluirKey_SysDao adds keys).
''' </summary>
Public Class AlterarValorKey_SysDao
    Public Function AlterarValorKey_Sys(ByVal Valor As String, ByVal Chave As Integer) As Boolean
        Return Executar("UPDATE KEY_SYS SET Dados = ? WHERE CHAVE = ?", Valor, Chave) > 0
    End Function
End Class
