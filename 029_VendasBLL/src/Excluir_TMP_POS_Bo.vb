' Runs Excluir_TMP_POS_Dao.Excluir_TMP_POS for a document. A False result or any error is rethrown
' as ExcluirItemES_PRODUToExceptions, the same type ExcluirItemES_PRODUToBo uses.
Imports Vendas.DAL

Public Class Excluir_TMP_POS_Bo


    Dim _Excluir_TMP_POS As Excluir_TMP_POS_Dao


    Function Excluir_TMP_POS(ByVal DOc As String) As Boolean

        Try

            _Excluir_TMP_POS = New Excluir_TMP_POS_Dao

            Dim excluido As System.Boolean

            excluido = _Excluir_TMP_POS.Excluir_TMP_POS(DOc)

            If excluido = False Then
                ' Because of this shared type, callers cannot tell this failure apart from an
                ' item-deletion failure by type alone.
                Throw New ExcluirItemES_PRODUToExceptions

            Else
                Return excluido

            End If

        Catch ex As Exception
            Throw New ExcluirItemES_PRODUToExceptions(ex.Message)
        Finally
            _Excluir_TMP_POS = Nothing
            GC.Collect()
        End Try

    End Function
End Class
