' Loads two result sets for the paid-bills form into form-level DataTables: one filtered by a
' single id, the other by a document number and a numeric code. Each method creates its business
' object in a shared form field and calls one query with mostly empty, zero or Nothing filters. On
' error, a modal MetroMessageBox shows the message instead of rethrowing. The Finally block always
' clears the business-object field and forces a garbage collection, so that field is non-null only
' during the call.
Imports Financeiro.BLL
Imports Financeiro.Entidades
Imports Cadastro.BLL
Imports Cadastro.Entidades
Imports System.Drawing.Printing
Imports Key.BLL
Imports Key.Entidades
Imports Generic.BLL
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Solar.Core

Partial Public Class frmContasPagas
    Inherits Form


#Region "Business"

#End Region


    ''' <summary>
    ''' Carrega a relação de contas pagas
    ''' </summary>
    Public Sub RelacionaContaPaga(ByVal id As Integer)

        Try
            ' The table is replaced before the query runs, so if the call throws, dtContaRecebida
            ' is left as a new empty table rather than the previous results.
            dtContaRecebida = Nothing
            dtContaRecebida = New DataTable

            Dim sBCONTAB As Nullable(Of Boolean) = Nothing
            Dim sBBAIXADO As Nullable(Of Boolean) = Nothing
            Dim sBPESSOAL As Nullable(Of Boolean) = Nothing

            Dim sCSISTEMA As String = String.Empty
            Dim sSCATEGORIA As String = ("")
            Dim sCOBS As String = String.Empty

            Dim nSCODEMP As Integer = 0

            Dim sCBANCO As String = String.Empty
            Dim sCMOEDA As String = String.Empty

            Dim sCCENTROCUSTO As Integer = 0

            Dim sCCLIFOR As String = String.Empty
            Dim sNUMDOC As String = String.Empty

            Dim nVLRTOT As Double = 0
            Dim nVLRPARCELA As Double = 0

            _ObterRelacaoContasPagas = New ObterrelacaoContasPagasBo

            ' Only id narrows this query; every other argument is one of the defaults declared
            ' above or a fixed literal such as the two "S" values and "Dmov".
            dtContaRecebida = _ObterRelacaoContasPagas.ObterrelacaoContasPagas(nSCODEMP, sCOBS, sNUMDOC, Nothing, Nothing, sCCENTROCUSTO,
                                                                               "", sCSISTEMA, sBCONTAB, sBBAIXADO, sBPESSOAL,
                                                                               nVLRPARCELA, "S", "S", sCBANCO, sCMOEDA, sCCLIFOR,
                                                                               nVLRTOT, "", id, Nothing, 0, sSCATEGORIA, Nothing, Nothing,
                                                                               False, "", 0, "Dmov")

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & ControlChars.NewLine & "Informe ao Suporte.", GlobalEnum.e_IconMensagem.CRITICAL)
            frmModalGlobal.ShowDialog()
            ' Leaving through Return here still runs the Finally block before the method exits.
            Return
        Finally
            _ObterRelacaoContasPagas = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Fills dtAreceber with records for document number DOC; the second parameter travels as the
    ''' query's first argument through nSCODEMP, while sCodCliFor is passed empty.
    ''' </summary>
    Public Sub RelacionaContasAPagar(ByVal DOC As String, ByVal sCCLIFOR As Integer)

        Try
            dtAreceber = Nothing
            dtAreceber = New DataTable


            Dim sBCONTAB As Nullable(Of Boolean) = Nothing
            Dim sBBAIXADO As Nullable(Of Boolean) = Nothing
            Dim sBPESSOAL As Nullable(Of Boolean) = Nothing

            Dim sCSISTEMA As String = String.Empty
            Dim sSCATEGORIA As String = ("")
            Dim sCOBS As String = String.Empty

            Dim nSCODEMP As Integer = sCCLIFOR

            Dim sCBANCO As String = String.Empty
            Dim sCMOEDA As String = String.Empty

            Dim sCCENTROCUSTO As Integer = 0

            Dim sCodCliFor As String = String.Empty
            Dim sNUMDOC As String = DOC

            Dim nVLRTOT As Double = 0
            Dim nVLRPARCELA As Double = 0

            Dim sMultiFilial As String = ("")
            ' The nullable Booleans are passed in the order sBPESSOAL, sBBAIXADO, sBCONTAB, which
            ' differs from the paid-bills call; all three are Nothing, so the current result does
            ' not depend on that order.
            _ObterRelacaoContasAPagar = New ObterRelacaoContasAPagarBo



            'Retorna o DataTable
            dtAreceber = _ObterRelacaoContasAPagar.ObterRelacaoContasAPagar(nSCODEMP, sCOBS, sNUMDOC, Nothing, Nothing, sCCENTROCUSTO,
                                                                      "", sCSISTEMA, sBPESSOAL, sBBAIXADO, sBCONTAB, nVLRPARCELA,
                                                                      "S", "S", sCBANCO, sCMOEDA, sCodCliFor, nVLRTOT, sMultiFilial,
                                                                      0, Nothing, 0, sSCATEGORIA, False, "", "", False, 0, False)

        Catch ex As ObterRelacaoContasAReceberExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao carregar Contas à Pagar", ex.Message)
            frmModalGlobal.ShowDialog()
            ' For this exception type the form itself is disposed after the message, whereas the
            ' general handler below only returns.
            MyBase.Dispose()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & ControlChars.NewLine & "Informe ao Suporte.", GlobalEnum.e_IconMensagem.CRITICAL)
            frmModalGlobal.ShowDialog()
            Return
        Finally
            ' Runs on success and failure alike, so the business object never outlives one load.
            _ObterRelacaoContasAPagar = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
