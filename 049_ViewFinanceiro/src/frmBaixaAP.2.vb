' Holds helpers for the receipt-settlement form that ask business objects for the last receipt
' number and check whether a document was already posted to finance or the cash ledger. Each
' method creates its business object, calls it once, then releases it in Finally and forces a
' garbage collection. Errors never propagate: they appear in the shared frmModalGlobal dialog and
' the method carries on. Both checks report through the shared retorno field.
Imports Solar.Core
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Compras.BLL
Imports Loguin.BLL
Imports Extencoes_Solar
Partial Public Class frmBaixaAP
    Inherits System.Windows.Forms.Form

#Region " Variaveis Globais "

#End Region


#Region " Variaveis "

#End Region

#Region "ObterUltimoReciboBo"

    ''' <summary>
    ''' Stores the business object's last receipt number in txtDoc. If the call throws, the error
    ''' dialog is shown and txtDoc keeps its previous value.
    ''' </summary>
    Sub UltimoRecibo()
        Try
            _ObterUltimoReciboBo = New ObterUltimoReciboBo

            Dim UltimoRecibo As Integer = _ObterUltimoReciboBo.ObterUltimoRecibo()

            txtDoc = UltimoRecibo

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and failure alike, so _ObterUltimoReciboBo is always Nothing once
            ' this method returns.
            _ObterUltimoReciboBo = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

#Region "ChecarSejaFoiGeradoFinanceiroBo"

    Function ChecarSejaFoiGeradoFinanceiroBo(ByVal Tabela As String, Optional ByVal Doc As String = "", Optional ByVal CCLifor As Integer = 0, Optional ByVal Valor As Double = 0.00, Optional ByVal DVenc As DateTime = Nothing, Optional ByVal Origem As String = "", Optional ByVal mDC As String = "D") As Boolean

        ' retorno is a field, not a local, so it is reset first. Otherwise a failed lookup would
        ' return whatever an earlier check left there.
        retorno = False
        Dim GerarSejaFoiGeradoFinanceiroBo As New ChecarSejaFoiGeradoFinanceiroBo

        Try
            ' Passes every argument through unchanged; the defaults (empty Doc, zero CCLifor and
            ' Valor, "D" for mDC) are what the business object receives when the caller omits
            ' them.
            retorno = GerarSejaFoiGeradoFinanceiroBo.ChecarSejaFoiGeradoFinanceiro(Tabela, Doc, CCLifor, Valor, DVenc, Origem, mDC)

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            GerarSejaFoiGeradoFinanceiroBo = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function
#End Region


#Region "ObterRelacaoCX_CaixaBo"

    Public Function ChecarSejaFoiLancadaCX_CAIXA(ByVal DOC As String,
                                ByVal CCLifor As Integer,
                                Optional ByVal DVenc As Date? = Nothing,
                                Optional ByVal Valor As Double = 0.00,
                                Optional ByVal Origem1 As String = "",
                                Optional ByVal DC As String = "") As Boolean
        ' Shares retorno with ChecarSejaFoiGeradoFinanceiroBo, so it is cleared here before the
        ' lookup.
        retorno = False

        _ObterRelacaoCX_Caixa = New ObterRelacaoCX_CaixaBo
        Try

            Dim mDC As String = ""
            mDC = DC
            Dim Parc As Integer = Nothing
            Dim vln1 As Integer = Nothing
            Dim Pcto As String = ""
            Dim vln2 As Integer = Nothing
            Dim Empresa As String = ""
            Dim Docto As String = DOC
            Dim LFV As String = ""
            Dim Original As String = Origem1
            Dim Vln3 As Integer = Nothing
            Dim HIS As String = ""
            Dim Valor1 As Double = 0.00

            'Pesquisa se ja foi lançado o recibo no bordero
            Dim RelacaoCX_CaixaDt As DataTable = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(Original, DOC, DVenc, DVenc, Parc, Pcto, mDC, Valor, CCLifor, LFV, Empresa, vln1, "", vln2, vln3, HIS, Valor1, False, False, "", Nothing, False, Nothing, Nothing, "DVenc", "", "", Nothing, True)

            ' The rows are not inspected: one row or more gives True, and an empty table leaves
            ' False. DVenc is passed as both bounds of the date range, so the search covers that
            ' single date.
            For Each linha As DataRow In RelacaoCX_CaixaDt.Rows
                retorno = True
            Next

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCX_Caixa = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

#End Region

End Class
