Imports Key.DAL

''' <summary>
''' Sets the value of a configuration key of KEY_SYS (AlterarValorKey_SysDao). False when the key
''' does not exist; database errors reach the caller.
''' </summary>
Public Class AlterarValorKey_SysBo
    Private _chave As AlterarValorKey_SysDao

    Public Function AlterarValorKey_Sys(ByVal Valor As String, ByVal Chave As Integer) As Boolean
        Try
            _chave = New AlterarValorKey_SysDao()
            Return _chave.AlterarValorKey_Sys(Valor, Chave)
        Finally
            _chave = Nothing
        End Try
    End Function
End Class
