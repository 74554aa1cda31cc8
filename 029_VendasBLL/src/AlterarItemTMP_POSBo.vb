Imports Vendas.DAL

Public Class AlterarItemTMP_POSBo
    Private _Alterar As AlterarItemTMP_POSDao
    Public _TMP_POS As Key.Entidades.TMP_POS
    ''' <summary>
    ''' Updates the TMP_POS line with the given ID from _TMP_POS, which must be set first. Failures
    ''' raise AlterarItemES_PRODUTOExceptions, the same type as for stock item lines.
    ''' </summary>
    Public Function AlterarItemTMP_POS(ByVal ID As Integer) As Boolean
        Try
            _Alterar = New AlterarItemTMP_POSDao
            _Alterar._TMP_POS = _TMP_POS
            Dim Retorno As Boolean = _Alterar.AlterarItemTMP_POS(ID)
            If Not Retorno Then
                Throw New AlterarItemES_PRODUTOExceptions
            Else
                Return Retorno
            End If

        Catch ex As Exception
            Throw New AlterarItemES_PRODUTOExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
