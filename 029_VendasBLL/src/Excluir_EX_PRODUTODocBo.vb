' Runs Excluir_EX_PRODUTODocDao.Excluir_EX_PRODUTODoc for Doc. A False result or any error reaches
' the caller as Excluir_EX_PRODUTODocExceptions.
Imports Vendas.DAL

Public Class Excluir_EX_PRODUTODocBo
    Dim _ExcluirES_PRODUTo As Excluir_EX_PRODUTODocDao
    ''' <summary>
    ''' Callers know this method as ExcluirES_PRODUTo; it returns True or throws, never False.
    ''' </summary>
    Function ExcluirES_PRODUTo(ByVal Doc As String) As Boolean
        Try
            _ExcluirES_PRODUTo = New Excluir_EX_PRODUTODocDao
            Dim excluido As System.Boolean
            excluido = _ExcluirES_PRODUTo.Excluir_EX_PRODUTODoc(Doc)
            If excluido = False Then
                Throw New Excluir_EX_PRODUTODocExceptions
            Else
                Return excluido
            End If
        Catch ex As Exception
            Throw New Excluir_EX_PRODUTODocExceptions(ex.Message)
        Finally
            _ExcluirES_PRODUTo = Nothing
            GC.Collect()
        End Try
    End Function
End Class
