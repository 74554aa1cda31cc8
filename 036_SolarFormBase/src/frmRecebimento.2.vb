' Lets the user drag the window by three of its controls, and turns the installment grid of a
' document into financial records. AdicionarAPagar reads the first row of dtCOI and a cost center
' from dv, then walks dgParcelas until it meets a row with an empty Documento. Rows due today in
' cash become a cash movement through AdicionarMovimentoCaixa plus a paid entry through
' AdicionoCX_PAGAS, and every other row becomes a payable sent to AdicionarPagarBo. The methods
' pass data through form-level fields (retorno, _CX_CAIXA, _CX_PAGAS, _log, msgLog), and the
' helpers clear these fields in their Finally blocks. Each success appends a line to a log under
' _pathApp\LOG\.
#Region " Imports Específicos "
Imports Solar.Core
Imports Loguin.Entidades
Imports Key.Entidades
Imports Financeiro.BLL
Imports Solar.Form.Base.frmBuscaGeral
Imports Solar.Form.Base.frmCOI
Imports Key.LOG
Imports System.Math
Imports Extencoes_Solar.Solar.Extencao
#End Region

#Region " Partial Class frmRecebimento "
Partial Public Class frmRecebimento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public button declared WithEvents so that Handles clauses can attach to its events.
    ''' </summary>
    Public WithEvents btnManipularApagar As Solar.Core.SolarUIButton

    ''' <summary>
    ''' The three MouseDown/MouseMove/MouseUp handler groups below share this one flag, so a drag
    ''' started on one control is ended by a MouseUp on any of them.
    ''' </summary>
    Dim drag As Boolean = False
    Dim resetRow As Boolean = False

    ''' <summary>
    ''' InitializeComponent builds the controls that the Handles clauses below are wired to.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Releasing the button ends the drag, so later mouse moves no longer reposition the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' While dragging, the form keeps the cursor offset captured on MouseDown. With mousex 30 and
    ''' the cursor at X 200, Left becomes 170.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner in screen coordinates. With Left
    ''' 100 and the cursor at X 130, mousex becomes 30.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag release as the PictureBox1 handler, applied to the title label.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Same repositioning as the PictureBox1 handler, applied while the pointer is over the label.
    ''' </summary>
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Starts a drag from the label and captures the same screen-coordinate offsets that the other
    ''' handlers use.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Handles SolarBarraMenu even though the method name says SolarPanel1, so the menu bar also
    ''' ends a drag.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Moves the form while the drag started on the menu bar, or on any other drag control, is
    ''' still active.
    ''' </summary>
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Starts a drag from the menu bar, so the whole bar works as a grip for moving the window.
    ''' </summary>
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#Region " Metodos Adicionar "

    ''' <summary>
    ''' Metodo Invocador Adicionar Caixa Pagas
    ''' </summary>
    ''' <param name="_oCX_PAGAS">Objeto de Origem que sera salvado no banco de Dados</param>
    ''' <remarks></remarks>
    Function AdicionoCX_PAGAS(ByVal _oCX_PAGAS As CX_PAGAS, ByVal doc As String) As Boolean
        ' retorno is a shared form field, so it is reset first. If the business object throws, the
        ' field keeps False and False is returned.
        retorno = False
        Try
            ' The record reaches the business object through fields, not parameters, so _CX_PAGAS
            ' must be set before AdicionarCX_PAGAS runs.
            _AdicionarCX_PAGAS = New AdicionarCX_PAGASBo
            _CX_PAGAS = _oCX_PAGAS
            _AdicionarCX_PAGAS._CX_PAGAS = _CX_PAGAS
            retorno = _AdicionarCX_PAGAS.AdicionarCX_PAGAS
            ' A False result from the business object, with no exception, only shows an error
            ' dialog naming the document passed in doc.
            If retorno = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Pagas do Documento :  " & doc & " para esta operação.", MetroMessageBoxButtons.OK, MetroMessageBoxIcon.ErrorIcon, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As AdicionarCX_PAGASExceptions
            ' Only AdicionarCX_PAGASExceptions is caught here and shown as a modal message. Any
            ' other exception runs the Finally block and then reaches the caller.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxButtons.OK, MetroMessageBoxIcon.ErrorIcon, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Logs only on success. The log name joins the user code, the user name and the short
            ' date passed through PreparaStringNFe, so entries group by user and day.
            If retorno Then

                _log = New KeyLog
                'String de Localizacao
                Dim txtLocal As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                'Define Msg Log
                msgLog = "Incluiu Contas Pagas pela Operação Documento : " & doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                'Faz o Log
                _log.Log(_pathApp & "\LOG\", msgLog, txtLocal)

                ' The logger instance is dropped right after each write, and a new KeyLog is
                ' created for every entry.
                _log = Nothing

            End If
            ' Clearing these shared fields means the caller's _CX_PAGAS is Nothing once this
            ' returns. AdicionarAPagar reads _CX_PAGAS.Doc as an argument, which is evaluated
            ' before the call, so it is unaffected.
            _AdicionarCX_PAGAS = Nothing
            _CX_PAGAS = Nothing
            ' A full collection is forced after every insert attempt, whether it succeeded or
            ' failed.
            GC.Collect()
        End Try
        ' Returns the business object's result, or False when the caught exception was thrown.
        Return retorno
    End Function

    ''' <summary>
    ''' Metodo Invocador Adicionar Caixa Movimentos
    ''' </summary>
    ''' <param name="_oCX_CAIXA">Objeto de Origem que sera salvado no banco de Dados</param>
    ''' <remarks></remarks>
    Sub AdicionarMovimentoCaixa(ByVal _oCX_CAIXA As CX_CAIXA)
        ' The outcome is left only in the shared retorno field and is not returned.
        ' AdicionarAPagar overwrites it right after with the CX_PAGAS result.
        retorno = False
        Try
            ' As in AdicionoCX_PAGAS, the record is handed to the business object through the
            ' _CX_CAIXA field before AdicionarCX_CAIXA is called.
            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo
            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA
            retorno = _AdicionarCX_CAIXA.AdicionarCX_CAIXA
            If retorno = False Then
                ' The failure message uses the record's Doc, while the success log below uses
                ' txtDoc.Text. These match when the caller fills Doc from txtDoc, as
                ' AdicionarAPagar does.
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", MetroMessageBoxButtons.OK, MetroMessageBoxIcon.ErrorIcon, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As AdicionarCX_CAIXAExceptions
            ' Writes the failing document, the exception message and the stack trace to the fixed
            ' error log "Erros View.Compras" before the dialog is shown, so the details are kept
            ' even if the user dismisses it.
            _log = New KeyLog
            'Define Nome do Arquivo
            Dim arquivo = "Erros View.Compras"
            'Define Msg Log
            msgLog = "Erro Origem : " & txtDoc.Text & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            'Faz o Log
            _log.Log(_pathApp & "\LOG\", msgLog, arquivo)

            ' The logger is released and a collection is forced before the modal dialog blocks the
            ' UI thread.
            _log = Nothing

            GC.Collect()

            ' The user sees only ex.Message. The stack trace goes only to the error log written
            ' above.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxButtons.OK, MetroMessageBoxIcon.ErrorIcon, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            ' Writes the success entry to the same per-user, per-day log name that
            ' AdicionoCX_PAGAS uses.
            If retorno Then
                _log = New KeyLog
                'String de Localizacao
                Dim txtLocal As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                'Define Msg Log
                msgLog = "Incluiu Caixa Venda pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                'Faz o Log
                _log.Log(_pathApp & "\LOG\", msgLog, txtLocal)
                ' Releases the logger right after the write, as the other success branches do.
                _log = Nothing
            End If
            ' Always clears the shared fields, so _CX_CAIXA is Nothing in AdicionarAPagar after
            ' this call returns.
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            ' Forces a collection after each cash movement attempt, whatever the outcome.
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Metodo Invocador Adicionar Contas A Apagar
    ''' </summary>
    ''' <remarks></remarks>
    Sub AdicionarAPagar()
        'Carrega o Centros de Custos
        Dim cctmp As Integer = 1

        'Carrega o FILTRO
        filtro = "CHAVE = 215"
        'Define o Filtro
        dv.RowFilter = filtro
        'Pode Cadastrar apenas um tipo de Compra
        If dv.Count > 0 Then
            ' The view is filtered to CHAVE 215 and the Dados text of the first matching row
            ' becomes the cost center, converted to Integer. With no match, cctmp keeps 1. The
            ' filter stays on dv after this method returns.
            cctmp = dv(0).Row.Item("Dados").ToString
        End If
        'Inicia retorno
        retorno = False

        ' The rest runs only when the first row of dtCOI has Apagar or AVista set and a non-empty
        ' CContaD1. Otherwise nothing is written, retorno stays False and the Finally block logs
        ' nothing.
        Try

            'Caso esteja parcelado 
            If dtCOI.Rows(0).Item("Apagar") OrElse dtCOI.Rows(0).Item("AVista") Then
                'Verifica Scheme
                If dtCOI.Rows(0).Item("CContaD1").ToString <> "" Then

                    ' A business object is created here, but each payable row below also creates
                    ' its own fresh AdicionarPagarBo before it is used.
                    _AdicionarPagarBo = New AdicionarPagarBo
                    ' Rows are read in grid order. The first row whose Documento is empty ends the
                    ' loop, so any rows after it are ignored.
                    With dgParcelas
                        'Para Cada Linha faça...
                        For i As Integer = 0 To .RowCount - 1
                            'Testa o Campo Documento
                            If .Rows(i).Cells("Documento").Value.ToString <> "" Then
                                ' A row with Dias "0" and Tipo "Dinheiro" counts as cash paid now
                                ' and produces two records, a cash debit and a paid entry. Any
                                ' other row becomes an open payable. A row with Valor 150,5 and
                                ' Dias 30 gives an Apagar with Valor and Saldo 150,50.
                                If .Rows(i).Cells("Dias").Value.ToString = "0" AndAlso .Rows(i).Cells("Tipo").Value.ToString = "Dinheiro" Then
                                    '*****LANÇA EM CAIXA MOVIMENTO

                                    'Cria uma instancia na Classe CX_CAIXA
                                    _CX_CAIXA = New CX_CAIXA
                                    'Define o Destino
                                    _CX_CAIXA.Origem1 = aOrigem
                                    'Define CClifor
                                    _CX_CAIXA.CCliFor = oCClifor
                                    'Define Documento
                                    _CX_CAIXA.Doc = txtDoc.Text.Trim
                                    'Data de Emissão
                                    _CX_CAIXA.DEmis = CDate(FormatDateTime(mskDEmis.Text, DateFormat.ShortDate))
                                    'Define a Natureza
                                    _CX_CAIXA.Natu = "D"
                                    'Define Débito
                                    _CX_CAIXA.Debito = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                                    'Define Crédito
                                    _CX_CAIXA.Credito = 0
                                    'Define Valor
                                    _CX_CAIXA.Valor = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                                    'Define Observação
                                    _CX_CAIXA.OBS = "Pagamento da parcela " & .Rows(i).Cells("Parcela").Value.ToString & " do Documento : " & txtDoc.Text.Trim
                                    'Define Desabilitado
                                    _CX_CAIXA.Desab = False
                                    'Define Disponívei
                                    _CX_CAIXA.SaldoDisponivelEncerramento = 0
                                    'Define Total
                                    _CX_CAIXA.SaldoTotalEncerramento = 0
                                    'Define Abertura
                                    _CX_CAIXA.SaldoAbertura = 0
                                    'Define Status
                                    _CX_CAIXA.Status = "CONCILIAÇÃO"
                                    'Define o usuário 
                                    _CX_CAIXA.CUsuario = usuario.CUsuario
                                    'Define a Forma de Pagamento
                                    _CX_CAIXA.Forma = "DINHEIRO"
                                    'Define Tipo 
                                    _CX_CAIXA.Tipo = "CAIXA"
                                    'Define o Tipo de Destino
                                    _CX_CAIXA.CDestino = oCClifor
                                    'Define o Local Movimentado
                                    _CX_CAIXA.CCx = CType(usuario, IntCClifor).CCLifor
                                    'Define Hora de Movimentação
                                    _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
                                    'Define Data de Movimentação
                                    _CX_CAIXA.DMOv = CDate(FormatDateTime(mskDEmis.Text, DateFormat.ShortDate))
                                    'Define Data de MOVIMENTAÇÃO DE COMPENCIA
                                    _CX_CAIXA.DComp = CDate(FormatDateTime(.Rows(i).Cells("Vencimento").Value, DateFormat.ShortDate))
                                    'Define Data de VENCIMENTO
                                    _CX_CAIXA.DVenc = CDate(FormatDateTime(.Rows(i).Cells("Vencimento").Value, DateFormat.ShortDate))
                                    'Define o Scheme
                                    _CX_CAIXA.CCOnta = dtCOI.Rows(0).Item("CContaD1")
                                    'Eviando o _CX_CAIXA Para o Adicionar Caixa Movimento
                                    AdicionarMovimentoCaixa(_CX_CAIXA)

                                    '*****LANÇA EM CAIXA PAGAS


                                    'Cria Nova instancia da classe CX_PAGAS
                                    _CX_PAGAS = New CX_PAGAS
                                    ' The cash-paid branch fills CX_PAGAS with the same origin,
                                    ' supplier and account as the cash movement above. Valor and
                                    ' Pago both equal the row value, so the entry is recorded as
                                    ' fully paid.
                                    _CX_PAGAS.Origem1 = aOrigem
                                    'Define Cliente
                                    _CX_PAGAS.CCliFor = oCClifor
                                    'Define Nome do Forncedor
                                    _CX_PAGAS.NCliFor = oNClifor
                                    'Define Scheme
                                    _CX_PAGAS.CConta = dtCOI.Rows(0).Item("CContaD1")
                                    'Define o Tipo de Documento DIN - Dinheiro
                                    _CX_PAGAS.TDoc = "DIN"
                                    'Define Conta manipulada
                                    _CX_PAGAS.Bco = ""
                                    'Define Data de Movimentação
                                    _CX_PAGAS.DMov = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))
                                    'Define Data de Emissão
                                    _CX_PAGAS.DEmis = CDate(FormatDateTime(mskDEmis.Text, DateFormat.ShortDate))
                                    'Define Data de Vencimento
                                    _CX_PAGAS.DVenc = CDate(FormatDateTime(.Rows(i).Cells("Vencimento").Value, DateFormat.ShortDate))
                                    'Define Número do Documento 
                                    _CX_PAGAS.Doc = txtDoc.Text.Trim
                                    'Define Valor da Nota
                                    _CX_PAGAS.Valor = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                                    'Define Valor 
                                    _CX_PAGAS.Pago = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                                    'Define Observação
                                    _CX_PAGAS.Obs1 = "Pagamos a parcela " & .Rows(i).Cells("Parcela").Value.ToString & " do Documento : " & txtDoc.Text.Trim
                                    'Importante menacher
                                    _CX_PAGAS.CVend = CType(usuario, IntCClifor).CCLifor
                                    'Importante Menacher
                                    _CX_PAGAS.Obs2 = ""
                                    'Define o custo
                                    _CX_PAGAS.CCusto = cctmp
                                    'Define o Pagamento a Vista
                                    _CX_PAGAS.TPgto = "AV"
                                    'Define a Forma do Dinheiro
                                    _CX_PAGAS.Forma = "160"

                                    'Chama o Método Adicionar

                                    retorno = AdicionoCX_PAGAS(_CX_PAGAS, _CX_PAGAS.Doc)

                                    'Testa o Retorno
                                    If retorno Then
                                        ' On success a second entry is logged here, in addition to
                                        ' the one AdicionoCX_PAGAS already wrote, with the trimmed
                                        ' txtDoc text as the document.
                                        _log = New KeyLog
                                        'String de Localizacao
                                        Dim txtLocal As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                        'Define Msg Log
                                        Dim msgLog As String = "Incluiu Contas Pagas pelo Documento : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                        'Faz o Log
                                        _log.Log(_pathApp & "\LOG\", msgLog, txtLocal)
                                        ' Releases the logger after the per-row success entry.
                                        _log = Nothing
                                    End If


                                Else

                                    ' The payable branch builds an Apagar whose Saldo starts equal
                                    ' to its Valor, leaving the whole installment open.
                                    _Apagar = New Apagar
                                    'Define o Banco 
                                    _Apagar.Bco = ""
                                    'Define o Código CLIFOR 
                                    _Apagar.CCliFor = oCClifor
                                    ' Supplier code and name come from the same oCClifor and
                                    ' oNClifor fields used by the cash branch.
                                    _Apagar.NCliFor = oNClifor
                                    'Define o CContas
                                    _Apagar.CConta = dtCOI.Rows(0).Item("CContaD1").ToString
                                    'Define Centro de Custos
                                    _Apagar.CCusto = cctmp
                                    'Define o Outro
                                    _Apagar.COutro = 0
                                    'Define o Documento
                                    _Apagar.Doc = txtDoc.Text.Trim & "-" & ZeroFill((i + 1).ToString, 3)
                                    'Cria o outro
                                    _Apagar.CMoeda = Nothing
                                    _Apagar.COutro = Nothing
                                    ' The seller is the logged-in user cast to IntCClifor, the
                                    ' same value used for CCx and CVend in the cash branch.
                                    _Apagar.CVend = CType(usuario, IntCClifor).CCLifor
                                    'Define a Data de Desconto
                                    _Apagar.DDesc = Nothing
                                    'Define Data de Emissão 
                                    _Apagar.DEmis = CDate(FormatDateTime(mskDEmis.Text, DateFormat.ShortDate))
                                    ' DMov is today's date, while DEmis comes from the mask box
                                    ' and DVenc from the row's Vencimento cell.
                                    _Apagar.DMov = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))
                                    'Define Data de Vencimento
                                    _Apagar.DVenc = CDate((FormatDateTime(.Rows(i).Cells("Vencimento").Value.ToString, DateFormat.ShortDate)))
                                    'Define Fomra de Pagamento
                                    _Apagar.Forma = "160"
                                    'Define Descontos Nulos
                                    _Apagar.iDesc = Nothing
                                    'Define Juros como nulo
                                    _Apagar.Juro = Nothing
                                    'Define Multa como nulo
                                    _Apagar.Multa = Nothing
                                    'Define Valor da Parcela
                                    _Apagar.Valor = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                                    'Define Se está Desabilitado como Falso
                                    _Apagar.Desab = False
                                    'Define o tipo de Documento para Contas Receber CAR
                                    _Apagar.TDoc = "CAR"
                                    'Define Saldo Positivo 
                                    _Apagar.Saldo = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                                    ' Both branches record aOrigem as Origem1, and Origem2 is left
                                    ' empty.
                                    _Apagar.Origem1 = aOrigem
                                    _Apagar.Origem2 = ""
                                    'Define Observação
                                    _Apagar.Obs1 = ""

                                    ' Each payable gets its own business object, and the record is
                                    ' handed over through the _APagar field before AdicionarAPagar
                                    ' runs.
                                    _AdicionarPagarBo = New AdicionarPagarBo
                                    _AdicionarPagarBo._APagar = _Apagar

                                    ' Doc above is the trimmed txtDoc text plus "-" plus ZeroFill
                                    ' applied to the 1-based row number with 3, so row i=0 passes
                                    ' "1" and i=4 passes "5". Each installment of one document
                                    ' therefore gets a different number.
                                    retorno = _AdicionarPagarBo.AdicionarAPagar

                                    'Testa o Retorno
                                    If retorno Then
                                        ' Success is logged per installment before the loop moves
                                        ' on.
                                        _log = New KeyLog
                                        'String de Localizacao
                                        Dim txtLocal As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                        'Define Msg Log
                                        Dim msgLog As String = "Incluiu Contas a Pagar pelo Documento : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                        'Faz o Log
                                        _log.Log(_pathApp & "\LOG\", msgLog, txtLocal)
                                        ' The logger is dropped after the per-row write.
                                        _log = Nothing
                                    End If

                                    ' A failed payable shows an error naming the grid's Documento
                                    ' and Parcela, and the loop continues with the next row
                                    ' instead of stopping.
                                    If retorno = False Then
                                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Pagar :  " & .Rows(i).Cells("Documento").Value.ToString & "-" & .Rows(i).Cells("Parcela").Value.ToString & " para esta operação.", MetroMessageBoxButtons.OK, MetroMessageBoxIcon.ErrorIcon, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                    End If


                                End If
                            Else
                                ' An empty Documento ends processing of the grid.
                                Exit For
                            End If
                        Next
                    End With
                End If

            End If

        Catch ex As AdicionarAReceberExceptions
            ' Only this exception type is caught here. It is written to the fixed error log "Erros
            ' View.Compra" with its stack trace, and then the message is shown. Other exceptions
            ' run the Finally block and reach the caller.
            _log = New KeyLog
            'Define Nome do Arquivo
            Dim arquivo = "Erros View.Compra"
            'Define Msg Log
            msgLog = "Erro Origem AdicionaApagar" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            'Faz o Log
            _log.Log(_pathApp & "\LOG\", msgLog, arquivo)

            ' The logger is released and a collection is forced before the blocking dialog.
            _log = Nothing

            GC.Collect()

            ' Shows the exception text to the user after the log entry is written.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxButtons.OK, MetroMessageBoxIcon.ErrorIcon, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' retorno holds only the result of the last row processed, so this summary entry
            ' depends on that row alone, not on all installments.
            If retorno Then
                _log = New KeyLog
                'String de Localizacao
                Dim txtLocal As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                'Define Msg Log
                msgLog = "Incluiu Contas à Pagar pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                'Faz o Log
                _log.Log(_pathApp & "\LOG\", msgLog, txtLocal)
                ' Releases the logger after the summary entry.
                _log = Nothing
            End If
            ' Clears every shared record field this method or its helpers may have left set, so
            ' the next operation starts without stale objects.
            _CX_CAIXA = Nothing
            _Apagar = Nothing
            _CX_PAGAS = Nothing
            ' Forces a final collection once the whole grid has been processed or the method has
            ' failed.
            GC.Collect()
        End Try
    End Sub

#End Region

End Class
#End Region
