' Creates a receipt for a client payment and checks whether matching financial or cash entries
' already exist, as part of the frmBaixaAR form. AsicionaRecibo first calls UltimoRecibo to put a
' number from ObterUltimoReciboBo into txtDoc. It then calls DadosPessoa to fill dtPessoa, and
' uses both, plus the txtJuros, txtDE and txtTT boxes, to add the receipt and write a log line.
' Each method shows exceptions in a MetroMessageBox instead of rethrowing them, so callers see
' False after a failure.
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports DirectX.Capture
Imports System.Net.Mail
Imports Solar.Extencao
Imports View.Cadastro
Imports Cadastro.Entidades
Imports Financeiro.BLL
Imports CadastrosBO = Cadastro.BLL
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Key.LOG
Imports Extencoes_Solar

Partial Public Class frmBaixaAR
    Inherits System.Windows.Forms.Form

    Public Function AsicionaRecibo(dtEmissao As String,
                                CClifor As Integer,
                                valor As Double,
                                cheque As String,
                                banco As String,
                                agencia As String,
                                Referente As String) As Boolean

        ' The local retorno stays False unless Adicionar_Recibo runs, so the missing-client
        ' exception below also ends in False after its message is shown.
        Dim retorno As Boolean = False

        Try

            ' This must run before the receipt is added, because txtDoc is both the document
            ' number passed to Adicionar_Recibo and the one written to the log; if it fails, its
            ' own message box shows and txtDoc keeps its earlier value.
            UltimoRecibo()

            DadosPessoa(CClifor)

            Dim CpfCnpj As String
            ' Only the first row of dtPessoa is read; a non-empty CGC wins, otherwise CPF is used
            ' even if it is also empty.
            If dtPessoa.Rows.Count > 0 Then
                If dtPessoa.Rows(0).Item("CGC").ToString <> "" Then
                    CpfCnpj = dtPessoa.Rows(0).Item("CGC").ToString
                Else
                    CpfCnpj = dtPessoa.Rows(0).Item("CPF").ToString
                End If
            Else
                Throw New Exception("Não conseguimos encontrar os dados do Cliente em sua base de dados para emissão deste recibo.")
            End If


            'cadastra o recibo
            Dim d As Date
            ' dtMov is used when it parses as a date, otherwise today; either way the time part is
            ' dropped.
            If IsDate(dtMov) Then
                d = FormatDateTime(dtMov, DateFormat.ShortDate)
            Else
                d = FormatDateTime(Date.Now, DateFormat.ShortDate)
            End If

            _Adicionar_Recibo = New Adicionar_ReciboBo
            ' The document type is fixed as "R", the text box values are passed through isNumero,
            ' and the third value from the end is always 0.
            retorno = _Adicionar_Recibo.Adicionar_Recibo(txtDoc, "R", FormatDateTime(d, DateFormat.ShortDate), CClifor, dtPessoa.Rows(0).Item("NClifor").ToString, CpfCnpj, dtPessoa.Rows(0).Item("End").ToString, valor, cheque.Trim, banco.Trim, agencia.Trim, ExtencaoSolar.Extenco(valor), Referente.Trim, ExtencaoSolar.isNumero(txtJuros.Text.Trim), ExtencaoSolar.isNumero(txtDE.Text.Trim), 0, ExtencaoSolar.isNumero(txtTT.Text.Trim))


            _log = New KeyLog
            ' IDuser joins user code, user name and today's date prepared by PreparaStringNFe, and
            ' is passed with the message to KeyLog.Log.
            Dim IDuser As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Incluiu Recibo : " & txtDoc.Trim & "|. " & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, IDuser)
            _log = Nothing
            GC.Collect()


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, eIcon.Error)
            frmModalGlobal.ShowDialog()
        Finally
            ' The business object is released in Finally, so it is cleared on both success and
            ' failure.
            _Adicionar_Recibo = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    Public Sub UltimoRecibo()
        Try
            _ObterUltimoReciboBo = New ObterUltimoReciboBo
            Dim maxid As Integer
            maxid = _ObterUltimoReciboBo.ObterUltimoRecibo
            ' Whatever ObterUltimoRecibo returns is stored unchanged; this method adds nothing to
            ' it.
            txtDoc = maxid
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, eIcon.Error)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterUltimoReciboBo = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Function ChecarSejaFoiGeradoFinanceiroBo(Tabela As String,
                                           Optional Doc As String = "",
                                           Optional CCLifor As Integer = 0,
                                           Optional Valor As Double = 0,
                                           Optional DVenc As Date = Nothing,
                                           Optional Origem As String = "",
                                           Optional mDC As String = "D") As Boolean
        ' retorno is not local here, so it is reset first; otherwise an exception would return the
        ' result of an earlier call.
        retorno = False
        Dim _ChecarSejaFoiGeradoFinanceiro As ChecarSejaFoiGeradoFinanceiroBo = New ChecarSejaFoiGeradoFinanceiroBo
        Try
            retorno = _ChecarSejaFoiGeradoFinanceiro.ChecarSejaFoiGeradoFinanceiro(Tabela, Doc, CCLifor, Valor, DVenc, Origem, mDC)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, eIcon.Error)
            frmModalGlobal.ShowDialog()
        Finally
            _ChecarSejaFoiGeradoFinanceiro = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    Public Function ChecarSejaFoiLancadaCX_CAIXA(DOC As String,
                                   CCLifor As Integer,
                                   Optional DVenc As Date? = Nothing,
                                   Optional Valor As Double = 0,
                                   Optional Origem1 As String = "",
                                   Optional DC As String = "") As Boolean
        retorno = False
        ' The object is created outside the Try, so Finally can clear it, but an error in its
        ' constructor is not caught here.
        Me._ObterRelacaoCX_Caixa = New ObterRelacaoCX_CaixaBo

        Try
            Dim mDC As String = ""
            mDC = DC
            Dim mCODSUBMO As Integer = 0
            Dim mEhDevolucao As Integer = 0
            Dim mDocDevolucao As String = ""
            Dim CTAPAG As Integer = 0
            Dim mDocCtaPag As String = ""
            Dim mDOC = DOC
            Dim DesDOC As String = ""
            Dim DestINO As String = Origem1
            Dim mID As Integer = 0
            Dim ID2ACerto As String = ""
            Dim mSaldoACerto As Double = 0

            ' DVenc is passed as both ends of the date range, so only rows with that due date
            ' should match when a date is given.
            Dim dt As DataTable = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(DestINO, DOC, DVenc, DVenc, 0, "", mDC, Valor, CCLifor, "", "", 0, "", 0, 0, "", 0, False, False, "", Nothing, False, Nothing, Nothing, "DVenc", "", "", Nothing, True)
            ' retorno becomes True as soon as the query returns at least one row; an empty table
            ' leaves it False.
            For Each row As DataRow In dt.Rows
                retorno = True
            Next
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, eIcon.Error)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCX_Caixa = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

End Class
