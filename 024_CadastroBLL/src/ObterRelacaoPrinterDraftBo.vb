' Fetches printer settings for a required nPrint and an optional forcas flag through
' ObterRelacaoPrinterDraftDao. Errors are rethrown as ObterCodigoIBGEExceprions.
Imports Cadastro.DAL

Public Class ObterRelacaoPrinterDraftBo
    Private _Dados As ObterRelacaoPrinterDraftDao

    Public Function ObterRelacaoPrinterDraft(ByVal nPrint As String, Optional forcas As Boolean = False) As DataTable
        Try
            _Dados = New ObterRelacaoPrinterDraftDao
            Dim _ListaDePrinterDraft As DataTable = _Dados.ObterRelacaoPrinterDraft(nPrint, forcas)
            ' The test is on the DAO just created, not the returned table, so a Nothing table is
            ' returned to the caller as is.
            If _Dados Is Nothing Then
                Throw New ObterCodigoIBGEExceprions()
            End If
            Return _ListaDePrinterDraft
        Catch ex As Exception
            Throw New ObterCodigoIBGEExceprions(ex.Message)
        Finally
            _Dados = Nothing
            GC.Collect()
        End Try
    End Function


End Class
