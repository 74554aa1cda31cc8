' Inserts a key record through a new data-access object per call, and turns a False result or any
' error into an IncluirKey_SysExceptions.
Imports Key.DAL
Public Class IncluirKey_SysBo
    Private _novaChave As IncluirKey_SysDao
    Public Function IncluirKey_SysBo(Chave As Integer, Nome As String, Valor As String, Desab As Boolean) As Boolean
        Try
            _novaChave = New IncluirKey_SysDao()
            Dim inserido As Boolean = _novaChave.IncluirKey_Sys(Chave, Nome, Valor, Desab)
            If inserido = False Then
                Throw New IncluirKey_SysExceptions()
            End If
            ' Only ever returns True, because a False result throws above.
            Return inserido
        Catch ex As Exception
            Throw New IncluirKey_SysExceptions()
        Finally
            ' Runs on every exit path, including after a throw.
            _novaChave = Nothing
            System.GC.Collect()
        End Try
    End Function
End Class
