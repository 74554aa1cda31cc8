' Lets the user pick a printer type and print model for an order, quote or service document, then
' builds the printable data and hands it to frmPrinter. The calling code fills the public fields
' (customer, salesperson, emission date, product and installment grids, payment amounts,
' configuration table) before the form loads. On load, frmEscolhaOS_Load reads configuration keys
' 630, 612, 613, 112, 113 and 63 through the shared DataView dv. It creates keys 612 and 613 when
' they are absent. btnGravar_Click and Timer2_Tick print through ImprimirDocumento2, which packs
' seven dtOSLimpo tables into ds. ImprimirDocumento feeds a PrinterOS object instead, and
' ImprimirOSDraft writes a fixed-width text file for a mapped draft printer.
Imports Cadastro.BLL
Imports Cadastro.BLL.Enums
Imports RPT.Vendas.Generic.XSolar.Printer
Imports Key.BLL.ObterValorChaveConfigBo
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Menu
Imports Key.Entidades
Imports System.IO
Imports System.Drawing
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Single form that both gathers print preferences and assembles the print data; most state lives
''' in form-level fields shared by the printing routines and the combo box handlers.
''' </summary>
Public Class frmEscolhaOS

#Region "Propriedades Globais"
    ''' <summary>
    ''' Form-level Documento instance; ImprimirDocumento declares its own local infDoc and uses that
    ''' instead.
    ''' </summary>
    Dim infDoc As New RPT.Vendas.Generic.XSolar.Printer.Documento()
    ''' <summary>
    ''' Reused for every message box the form shows; each use replaces it with a new MetroMessageBox
    ''' and reads its DialogResult right after ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Holds the last RowFilter expression, for both the configuration view dv and the product
    ''' lookup view dvProdutosTMP.
    ''' </summary>
    Dim filtro As String = String.Empty
    ''' <summary>
    ''' Result of the last attempt to insert a configuration key in frmEscolhaOS_Load.
    ''' </summary>
    Dim retorno As Boolean = False
    ''' <summary>
    ''' Value of configuration key 612; Nothing means the key was not found, which makes the load
    ''' routine create it with "0".
    ''' </summary>
    Dim tipoDeImpressora As Integer? = Nothing
    ''' <summary>
    ''' Value of configuration key 613; it stays Nothing until frmEscolhaOS_Load reads it, which
    ''' happens after the printer type combo has already been filled.
    ''' </summary>
    Dim modeloImpressao As Integer? = Nothing
    ''' <summary>
    ''' Extra line count read from configuration key 63 and passed on to frmPrinter and PrinterOS.
    ''' </summary>
    Dim _linhasPular As Integer = 0
    ''' <summary>
    ''' Value of configuration key 630, which decides which entry cboManterPadrao shows and whether
    ''' the form hides itself on load.
    ''' </summary>
    Dim manterPadrao As Integer? = Nothing
    ''' <summary>
    ''' View over dtConfigGeral used to look up one configuration key at a time by changing its
    ''' RowFilter; it is rebuilt whenever dtConfigGeral is reloaded.
    ''' </summary>
    Dim dv As New DataView
#End Region

#Region "Tabelas com Layout Novo"
    ''' <summary>
    ''' The seven tables below are recreated on every ImprimirDocumento2 call and then added to ds,
    ''' so each print starts from empty tables.
    ''' </summary>
    Dim dtCabecalhoX As dtOSLimpo.dtCabecalhoDataTable
    Dim dtEmitenteX As dtOSLimpo.dtEmitenteDataTable
    Dim dtDestinatarioX As dtOSLimpo.dtDestinatarioDataTable
    Dim dtRodapeX As dtOSLimpo.dtRodapeDataTable
    Dim dtParcelaX As dtOSLimpo.dtParcelaDataTable
    Dim dtProdutoX As dtOSLimpo.dtProdutoDataTable
    ''' <summary>
    ''' Product rows taken straight from the dgvProdutos data; they are filled before the reference
    ''' question is asked, so ocultarReferencia is still False for them.
    ''' </summary>
    Dim dtProdutoXX As dtOSLimpo.dtProdutoXDataTable
#End Region

#Region "Tabelas, BOs, DAO , Funções e outros / Rotinas de Apoio"
    ''' <summary>
    ''' Business objects are created just before use and set to Nothing afterwards; only the result
    ''' tables stay on the form.
    ''' </summary>
    Dim _ObterRelacaoPrinterDraft As ObterRelacaoPrinterDraftBo
    Dim _ObterRelacaoEmailsCliente As ObterRelacaoEmailsClienteBo
    Dim _ObterRelacaoFonesCliente As ObterRelacaoTelefonesClienteBo
    ''' <summary>
    ''' Phones found by RelacionaTelefonesPessoa; ImprimirDocumento2 reads the FONE column of its
    ''' first row when the customer has no phone.
    ''' </summary>
    Dim dtFones As New DataTable
    ''' <summary>
    ''' E-mails found by RelacionaEmailsPessoa; ImprimirDocumento2 reads the Email column of its
    ''' first row when the customer has no e-mail.
    ''' </summary>
    Dim dtemails As New DataTable
    Dim _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
#End Region

    ''' <summary>
    ''' View over dtProdutoTMP used to find a product's Tipo ("M" or another value) by code;
    ''' ImprimirDocumento points it at dtProdutoTMP, while ImprimirDocumento2 uses it as it stands.
    ''' </summary>
    Private dvProdutosTMP As New DataView
    Public dtProdutoTMP As New DataTable
    ''' <summary>
    ''' Messages from configuration keys 112 and 113, passed on to frmPrinter by ImprimirDocumento.
    ''' </summary>
    Public mensagemPadrao1 As String = String.Empty
    Public mensagemPadrao2 As String = String.Empty
    ''' <summary>
    ''' Payment amounts used only when the installment grid has no rows; each positive amount
    ''' becomes its own payment line.
    ''' </summary>
    Public txtOutros As Double = 0
    Public txtCDebito As Double = 0
    Public txtCCredito As Double = 0
    Public txtDinheiro As Double = 0
    ''' <summary>
    ''' Installment grid from the caller; ImprimirDocumento2 reads its Vencimento, Valor, Documento,
    ''' Parcela and tipo columns.
    ''' </summary>
    Public dgParcelas As New DataGridView
    ''' <summary>
    ''' Item grid from the caller; rows are read in order until the first row without a positive
    ''' CProd.
    ''' </summary>
    Public dgvProdutos As New DataGridView
    ''' <summary>
    ''' Rows for the customer's alternate location, read with column names prefixed by "CLI_LOCAL.";
    ''' only row 0 is used.
    ''' </summary>
    Public dtLocalCliente As New DataTable
    ''' <summary>
    ''' Only row 0 is read, for its OBSCOI observation text.
    ''' </summary>
    Public dtCoi As New DataTable
    ''' <summary>
    ''' When set to "a", the customer's billing address fields (EndCob, BairCob, CidCob, UFCob,
    ''' CEPCob) replace the main address on the printout.
    ''' </summary>
    Public picEnderecoCobranca As String = String.Empty
    ''' <summary>
    ''' When set to "a" and dtLocalCliente has rows, the location address replaces the printed
    ''' address; this check runs after the billing address swap, so it wins when both are set.
    ''' </summary>
    Public picFazendaCliente As String = String.Empty
    ''' <summary>
    ''' Emission date as text, parsed with CDate; a value that cannot be parsed makes the printing
    ''' routines fail into their error message.
    ''' </summary>
    Public dtEmissao As String = String.Empty
    Public txtObsDiversas As String = String.Empty
    ''' <summary>
    ''' Customer data; every routine reads only row 0, and most of them assume that row exists.
    ''' </summary>
    Public dtPessoa As DataTable
    ''' <summary>
    ''' Salesperson data; only the NClifor column of row 0 is read.
    ''' </summary>
    Public dFuncionario As DataTable
    ''' <summary>
    ''' Document number; its first two letters choose the document title in ImprimirOSDraft, and
    ''' containing "OR" triggers the reference question in ImprimirDocumento2.
    ''' </summary>
    Public txtDoc As String = String.Empty
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public executavelUninfe As String
    Public oVendedor As String
    Public _pathApp As String
    Public LinhaConexao As String   'a cada Form que possui impressão, é necessário para se abrir o CrystalReport
    Public pastaUninfedaEmpresaSelecionada As String       'caminho da pasta do uninfe da empresa
    Public usuario As Loguin.Entidades.Key_Usuario  'função p/ informar usuário de cada transação - campo CCF = OS / CPV = NOTA
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable 'Tabela que informa quais os Menus que o usuário Logado possui permissão
    Public dtConfigGeral As DataTable  'Tabela que informa quais as Chanves de Configuração que a Empresa possui 
    ''' <summary>
    ''' When not blank, printed above the general observations in the footer of ImprimirDocumento2.
    ''' </summary>
    Public valorTaxaEntrega As String = ""
    Public dtOutraTabelaProduto As DataTable
    ''' <summary>
    ''' Set while the mouse button is held on the picture, the title label or the menu bar, so the
    ''' borderless form can be dragged by those controls.
    ''' </summary>
    Private drag As Boolean = False
    ''' <summary>
    ''' Offset between the cursor and the form's top-left corner, taken when the button goes down.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer
    ''' <summary>
    ''' Dataset handed to frmPrinter; it is replaced with a new one at the start of every
    ''' ImprimirDocumento2 call.
    ''' </summary>
    Private ds As New DataSet
#Region "Funções Antigas"
    ''' <summary>
    ''' Releasing the button ends the drag; the Move handlers check this flag.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' Keeps the cursor-to-corner offset fixed. For example, pressing 30 px right of the left
        ' edge keeps Left at cursor X minus 30.
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Stores how far the cursor is from the form's corner so that the Move handler does not
        ' jump the form to the cursor.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Loads the customer's e-mail list into dtemails; the result is only replaced when row 0 has a
    ''' positive CClifor, otherwise the previous contents stay.
    ''' </summary>
    Public Sub RelacionaEmailsPessoa()
        Try
            ' Val turns a non-numeric or empty code into 0, which skips the lookup instead of
            ' failing.
            If Val(dtPessoa.Rows(0)("CClifor")) > 0 Then
                dtemails = New DataTable
                _ObterRelacaoEmailsCliente = New ObterRelacaoEmailsClienteBo
                dtemails = _ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(CInt(Val(dtPessoa.Rows(0)("CClifor"))), "", "", "")
            End If
        Catch ex As ObterRelacaoEmailsClienteExceptions
            ' A lookup failure shows a message and returns normally, so callers go on with
            ' whatever dtemails holds.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & dtPessoa.Rows(0)("NClifor").ToString, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The business object is dropped and a collection is forced whether or not the lookup
            ' succeeded.
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the customer's phone list into dtFones; it follows the same rules as
    ''' RelacionaEmailsPessoa and leaves dtFones untouched when the code is not positive.
    ''' </summary>
    Public Sub RelacionaTelefonesPessoa()
        Try
            If Val(dtPessoa.Rows(0)("CClifor")) > 0 Then
                dtFones = New DataTable
                _ObterRelacaoFonesCliente = New ObterRelacaoTelefonesClienteBo
                dtFones = _ObterRelacaoFonesCliente.ObterRelacaoTelefonesCliente(CInt(Val(dtPessoa.Rows(0)("CClifor"))), "", "", "")
            End If
        Catch ex As ObterRelacaoEmailsClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Telefone(s) do Cadastro : " & dtPessoa.Rows(0)("NClifor").ToString, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFonesCliente = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Steps the opacity through 0, 0.5 and 1.0 (the next step, 1.5, passes the 1.1 limit),
    ''' refreshing between steps so each level is drawn.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double
        For i = 0 To 1.1 Step 0.5
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
        Next
    End Sub
    ''' <summary>
    ''' Centers the form on the primary screen; the Double result is rounded when it is assigned.
    ''' For example, a screen height of 1080 and a form height of 500 gives Top = 290.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Returns the next tab-stop column after iCh with stops every 8 columns, computed as 8 * ((iCh
    ''' - 1) \ 8 + 1) + 1. For example, 62 gives 8 * (7 + 1) + 1 = 65, and 137 gives 8 * 18 + 1 =
    ''' 145.
    ''' </summary>
    Private Function mTab(iCh As Integer) As Integer
        Return 8 * ((iCh - 1) \ 8 + 1) + 1
    End Function

    ''' <summary>
    ''' Writes the document header as a fixed-width text file and sends it to a draft printer
    ''' configured in the PRINT table. It only writes when the customer has a CPF or CNPJ.
    ''' </summary>
    Public Sub ImprimirOSDraft()
        Try
            ' The printer name is "LX" followed by the logged user's code, which lets each user
            ' have their own printer row.
            Dim _impressora As String = "LX" & usuario.CUsuario
            Dim _porta As String = ""
            Dim _caminhoImpressora As String = ""
            Dim dtPrint As New DataTable
            _ObterRelacaoPrinterDraft = New ObterRelacaoPrinterDraftBo
            dtPrint = _ObterRelacaoPrinterDraft.ObterRelacaoPrinterDraft(_impressora, False)
            If dtPrint.Rows.Count = 0 Then
                ' When the user has no printer row of their own, it falls back to the generic "LX"
                ' entry, passing True this time.
                dtPrint = _ObterRelacaoPrinterDraft.ObterRelacaoPrinterDraft("LX", True)
            End If
            If dtPrint.Rows.Count > 0 Then
                ' NPrint, pORTA and Obs come from the first row found; Obs holds the destination
                ' path that the file is copied to.
                _impressora = Trim(dtPrint.Rows(0)("NPrint").ToString)
                _porta = Trim(dtPrint.Rows(0)("pORTA").ToString)
                _caminhoImpressora = Trim(dtPrint.Rows(0)("Obs").ToString)
            Else
                ' Having no printer row is treated as a configuration error; the outer Catch shows
                ' this text to the user.
                Throw New Exception("Você precisa Configurar na tabela PRINT o nome da impressora mapeada, o caminho e a porta e MAPEAR a porta usando o comando NET USE para máquina Local, e não se esqueça de que o nome da impressora mapeada tem que iniciar com LX seguida do código do usuário LOGADO ex : LX1." & vbNewLine & "Ex: " & vbNewLine & "LX, LPT, \\CAMINHO\LX")
            End If
            Dim pathDir As String = _pathApp & "\Temp"
            ' The Temp folder under _pathApp holds both the text file and any fallback batch file.
            If Not Directory.Exists(pathDir) Then Directory.CreateDirectory(pathDir)
            ' The file name comes from the user's name passed through RemoveCe, so each user
            ' overwrites only their own previous file.
            Dim filenameWinChar As String = ExtencaoSolar.RemoveCe(usuario.NUsuario)
            Dim fullFileName As String = pathDir & "\" & filenameWinChar & ".txt"
            If File.Exists(fullFileName) Then File.Delete(fullFileName)
            Dim wordPlus As Boolean = False
            Dim aQDraft As New StreamWriter(fullFileName)
            Dim cpfCgc As String = ""
            Dim rgie As String = ""
            Dim fantasia As String = ""
            Dim mail As String = ""
            Dim hasCpfCgc As Boolean = False
            ' hasCpfCgc turns True only if all four columns can be read; if CPF is blank, CGC is
            ' used instead.
            If dtPessoa.Rows.Count > 0 Then
                Try
                    cpfCgc = dtPessoa.Rows(0)("CPF").ToString
                    rgie = dtPessoa.Rows(0)("IE").ToString
                    fantasia = dtPessoa.Rows(0)("NCLifor").ToString
                    mail = dtPessoa.Rows(0)("email").ToString
                    If cpfCgc.Trim = "" Then
                        cpfCgc = dtPessoa.Rows(0)("CGC").ToString
                    End If
                    hasCpfCgc = True
                Catch ex As Exception
                    ' If one of the first columns is missing, it still tries CGC, but hasCpfCgc
                    ' stays False.
                    Try
                        cpfCgc = dtPessoa.Rows(0)("CGC").ToString
                    Catch ex2 As Exception

                    End Try
                End Try
            End If
            ' A blank final document number turns the flag off even after the reads succeeded, and
            ' then nothing is printed.
            If cpfCgc.Trim = "" Then hasCpfCgc = False
            Dim _documento As String = txtDoc.Trim
            Dim tipoDoc As String = ""
            ' The first two characters of the document number choose the title; any other prefix
            ' leaves the title blank.
            Select Case ExtencaoSolar.Left(_documento.Trim, 2)
                Case "OS", "OA"
                    If ExtencaoSolar.Left(_documento.Trim, 2) = "OA" Then
                        tipoDoc = "Ordem de Serviço - ABERTA"
                    Else
                        tipoDoc = "Ordem de Serviço"
                    End If
                Case "OR"
                    tipoDoc = "Proposta / Orçamento de Venda"
                Case "PD"
                    tipoDoc = "Pedido de Vendas"
                Case "RQ"
                    tipoDoc = "Requisição de Compra"
            End Select
            Dim txtObs As String = dtCoi.Rows(0)("OBSCOI").ToString
            ' Joins the OBSCOI text with the extra observations, separated by a space, into one
            ' text that is split over at most two lines.
            Dim observacaoGeral As String = txtObs & " " & txtObsDiversas
            Dim cont As Integer = 0
            Dim _obs As String = ""
            If hasCpfCgc = True Then
                ' Printer control sequences sent before any text.
                aQDraft.WriteLine(Chr(27) & Chr(64) & Chr(27) & Chr(40) & Chr(116) & Chr(3) & Chr(0) & Chr(1) & Chr(3) & Chr(0) & Chr(27) & Chr(116) & Chr(1) & Chr(27) & Chr(120) & Chr(0) & Chr(27) & Chr(54) & Chr(15) & Chr(27) & Chr(48))
                ' Separator rule: one space, 135 dashes, one space, which is the 137-column width
                ' used by the other lines.
                aQDraft.WriteLine(Space(1) & ExtencaoSolar.mString("-", 135) & Space(1))
                aQDraft.WriteLine("|  DOCUMENTO N.: " & txtDoc.Trim & Space(55) & "EMISSAO: " & FormatDateTime(CDate(dtEmissao), DateFormat.ShortDate) & Space(5) & "HORA: " & FormatDateTime(Date.Now, DateFormat.ShortTime) & Space(19) & "|")
                aQDraft.WriteLine(Space(1) & ExtencaoSolar.mString("-", 135) & Space(1))
                aQDraft.WriteLine("|E  M  I  T  E  N  T  E" & mTab(62) & "|C  L  I  E  N  T  E" & mTab(137) & "|")
                ' The company's trade name and name are padded to fixed widths with AlinT and
                ' wrapped in escape sequences around the text.
                aQDraft.WriteLine("|" & Chr(27) & "W" & Chr(1) & ExtencaoSolar.AlinT(DadosEmpresaLogada.Fant, 30) & Chr(27) & "W" & Chr(0) & mTab(34) & "|" & Chr(27) & "W" & Chr(1) & ExtencaoSolar.AlinT(DadosEmpresaLogada.NEmpr, 35) & Chr(27) & "W" & Chr(0) & mTab(78) & " |")
                ' The customer's address is cut to 25 characters and the district to 10, so the
                ' right-hand column keeps its width.
                aQDraft.WriteLine("|" & DadosEmpresaLogada.End & " " & DadosEmpresaLogada.Bair & mTab(62) & "|" & ExtencaoSolar.Left(dtPessoa.Rows(0)("End").ToString, 25) & " " & ExtencaoSolar.Left(dtPessoa.Rows(0)("Bair").ToString, 10) & If(dtPessoa.Rows(0)("Fant").ToString <> "", " / " & dtPessoa.Rows(0)("End").ToString.Trim, "") & mTab(137) & "|")
                aQDraft.WriteLine("|" & DadosEmpresaLogada.Cep & "/" & DadosEmpresaLogada.Cid & " - " & DadosEmpresaLogada.UF & Space(2) & "FONE: " & DadosEmpresaLogada.Fone & mTab(62) & "|" & dtPessoa.Rows(0)("Cep").ToString & "/" & dtPessoa.Rows(0)("Cid").ToString & " - " & dtPessoa.Rows(0)("UF").ToString & Space(5) & "FONE: " & dtPessoa.Rows(0)("Fone1").ToString & mTab(137) & "|")
                ' Shows "RG/IE:" with IE when IE is filled; otherwise it shows the RG value with
                ' no label.
                aQDraft.WriteLine("|" & "CNPJ: " & DadosEmpresaLogada.CGC & " EMAIL : " & ExtencaoSolar.AlinT(DadosEmpresaLogada.email, 31) & "|" & "CPF/CNPJ: " & cpfCgc & Space(5) & If(dtPessoa.Rows(0)("IE").ToString <> "", "RG/IE: " & dtPessoa.Rows(0)("IE").ToString, dtPessoa.Rows(0)("RG").ToString) & mTab(136) & " |")
                aQDraft.WriteLine(Space(1) & ExtencaoSolar.mString("-", 135) & Space(1))
                aQDraft.WriteLine("|" & "TIPO: " & tipoDoc & mTab(50) & "VENDEDOR: " & dFuncionario.Rows(0)("NClifor").ToString.Trim & mTab(137) & "|")
                ' Observations longer than 135 characters are printed on two lines. For example,
                ' with 200 characters the first line holds characters 1–135, cont is 65, and the
                ' second line holds 135 characters starting at position 65.
                If Len(observacaoGeral) > 135 Then
                    _obs = Strings.Left(observacaoGeral, 135)
                    aQDraft.WriteLine("|" & _obs & "|")
                    _obs = ""
                    cont = Len(observacaoGeral) - 135
                    _obs = Mid(observacaoGeral, cont)
                    aQDraft.WriteLine("|" & Strings.Left(_obs, 135) & "|")
                Else
                    _obs = observacaoGeral
                    aQDraft.WriteLine("|" & Strings.Left(_obs, 135) & "|")
                End If
                aQDraft.WriteLine(Space(1) & ExtencaoSolar.mString("-", 135) & Space(1))
                aQDraft.WriteLine("|ITEM|INTERNO|FABRICANTE       |DESCRICAO DO PRODUTO                               |UN.| QUANTIDADE| UNITARIO  | DESCONTO | VALOR TOTAL" & mTab(137) & "|")
                aQDraft.WriteLine(Space(1) & ExtencaoSolar.mString("-", 135) & Space(1))
                ' The writer must be flushed and closed before the copy so that the printer
                ' receives the complete file.
                aQDraft.Flush()
                aQDraft.Close()
                Try
                    ' Copies the text file directly to the configured printer path, overwriting
                    ' it.
                    File.Copy(fullFileName, _caminhoImpressora, True)
                Catch ex As Exception
                    ' If the copy fails, a batch file is written that types the text file to the
                    ' default port and is then run; an older batch file is deleted first.
                    If File.Exists(_pathApp & "\Temp\" & filenameWinChar & ".bat") Then File.Delete(_pathApp & "\Temp\" & filenameWinChar & ".bat")
                    Dim fileBat As New StreamWriter(_pathApp & "\Temp\" & filenameWinChar & ".bat")
                    fileBat.Write("TYPE """ & _pathApp & "\Temp\" & filenameWinChar & ".txt" & """ >prn")
                    fileBat.Flush()
                    fileBat.Close()
                    Process.Start(_pathApp & "\Temp\" & filenameWinChar & ".bat")
                End Try
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & ex.StackTrace, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The wait indicator is closed whatever happened.
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Decodes an image byte array, saves it as img.bmp in the application folder and returns that
    ''' path; if decoding fails, the error is swallowed and the path is still returned.
    ''' </summary>
    Private Function ImagemdeByte(ByVal img() As Byte) As String
        Try
            Dim ms As New MemoryStream(img)
            Dim foto As Bitmap = Bitmap.FromStream(ms)
            foto.Save(AppDomain.CurrentDomain.BaseDirectory & "img.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
            foto.Dispose()
            ms.Dispose()
        Catch ex As Exception
        End Try
        Return AppDomain.CurrentDomain.BaseDirectory & "img.bmp"
    End Function
    ''' <summary>
    ''' Returns the bytes of an image file, preferring filePath when that file exists, then the
    ''' image bytes given, then the "sem" resource; it returns Nothing if the file cannot be read.
    ''' </summary>
    Private Function carregaImagem(Optional img() As Byte = Nothing, Optional ByVal filePath As String = "") As Byte()
        Dim carImg() As Byte = Nothing
        Dim controleFoto
        If File.Exists(filePath) Then
            controleFoto = filePath
        Else
            If img Is Nothing Then
                controleFoto = My.Resources.sem
            Else : controleFoto = ImagemdeByte(img)
            End If
        End If
        Dim fs As System.IO.FileStream = Nothing
        Try
            fs = New IO.FileStream(controleFoto, IO.FileMode.Open, IO.FileAccess.Read)
            Dim br As New IO.BinaryReader(fs)
            ' Reads the whole stream in one call; its length is converted to Int32, so files over
            ' 2 GB are out of range.
            carImg = br.ReadBytes(Convert.ToInt32((br.BaseStream.Length)))
            ' Jumps past the Catch to the single return point.
            GoTo Saida
        Catch ex As Exception
        Finally
            GC.Collect()
        End Try
Saida:  Return carImg
    End Function

#End Region

    ''' <summary>
    ''' Builds the dataset for frmPrinter: items, issuer, customer, header with installment text,
    ''' payments, item details and footer totals. The tables come from the current grid and field
    ''' values, and the call ends by creating frmPrinter with ds.
    ''' </summary>
    Public Sub ImprimirDocumento2()
        Try
            ' Clears the previous dataset and starts a new one, so tables from an earlier call are
            ' not added twice.
            Try 'Limpando DataSet
                ds.Clear()
                ds = New System.Data.DataSet
            Catch ex As Exception

            End Try
            dtCabecalhoX = New dtOSLimpo.dtCabecalhoDataTable
            dtEmitenteX = New dtOSLimpo.dtEmitenteDataTable
            dtDestinatarioX = New dtOSLimpo.dtDestinatarioDataTable
            dtParcelaX = New dtOSLimpo.dtParcelaDataTable
            dtProdutoX = New dtOSLimpo.dtProdutoDataTable
            dtRodapeX = New dtOSLimpo.dtRodapeDataTable
            Dim rowX As DataRow
            Dim ocultarReferencia As Boolean = False

            dtProdutoXX = New dtOSLimpo.dtProdutoXDataTable
            ' Turns the item grid into a DataTable so the first loop can read its columns by name.
            dtOutraTabelaProduto = ExtencaoSolar.GetDataTableFromDataGridView(dgvProdutos)


#Region "Carrega Itens"
            Dim _idx As Integer = 0
            For Each rItem As DataRow In dtOutraTabelaProduto.Rows
                ' Rows are read in order until the first row whose CProd is not a positive number;
                ' later rows are ignored.
                If ExtencaoSolar.isNumero(rItem("CProd").ToString) <= 0 Then
                    Exit For
                End If
                rowX = dtProdutoXX.NewRow
                rowX("cProd") = rItem("CProd").ToString
                If ocultarReferencia = True Then
                    rowX("ref") = ""
                Else
                    rowX("ref") = rItem("Ref").ToString
                End If
                rowX("xProd") = rItem("NProd").ToString
                ' Quantity keeps 6 decimals and unit price 10, while money values are formatted
                ' with 2.
                rowX("qCom") = FormatNumber(rItem("QCom").ToString, 6)
                rowX("uCom") = rItem("UN").ToString
                rowX("vUnCom") = FormatNumber(CDbl(rItem("vUnCom").ToString), 10)
                rowX("vDesc") = FormatNumber(CDbl(rItem("VDesc").ToString), 2)

                'definindo tabela de Produtos
                Dim dtTempProdutos As New DataTable
                ' Looks up the product's Tipo by code in dvProdutosTMP; a product that is not
                ' found, or a failed lookup, leaves _tipo empty.
                filtro = "CProd = " & CInt(rowX("cProd"))
                dvProdutosTMP.RowFilter = filtro
                If dvProdutosTMP.Count > 0 Then
                    dtTempProdutos = dvProdutosTMP.ToTable
                End If
                Dim _tipo As String = ""
                Try
                    If dtTempProdutos.Rows.Count > 0 Then
                        _tipo = dtTempProdutos.Rows(0)("Tipo").ToString
                    End If
                Catch ex As Exception
                End Try

                ' An empty type defaults to "M". Only "M" counts as product; every other value
                ' counts as service.
                If _tipo.Trim = "" Then _tipo = "M"
                If _tipo = "M" Then
                    ' Line total is unit price × quantity − discount. For example, 2 × 10,50 −
                    ' 1,00 gives 20,00 in TProd and "0,00" in TServ.
                    rowX("TProd") = FormatNumber((CDbl(rowX("vUnCom")) * CDbl(rowX("qCom"))) - CDbl(rowX("vDesc")), 2)
                    rowX("TServ") = "0,00"
                Else
                    rowX("TServ") = FormatNumber((CDbl(rowX("vUnCom")) * CDbl(rowX("qCom"))) - CDbl(rowX("vDesc")), 2)
                    rowX("TProd") = "0,00"
                End If
                dtProdutoXX.Rows.Add(rowX)
                dtProdutoXX.AcceptChanges()
            Next
#End Region
            rowX = dtEmitenteX.NewRow
            rowX("xNome") = DadosEmpresaLogada.NEmpr.ToString.Trim
            rowX("xFant") = DadosEmpresaLogada.Fant.ToString.Trim
            rowX("xLgr") = DadosEmpresaLogada.End.ToString.Trim
            rowX("xBairro") = (DadosEmpresaLogada.Bair.ToString.Trim)
            rowX("xMun") = DadosEmpresaLogada.Cid.ToString.Trim
            rowX("UF") = DadosEmpresaLogada.UF.ToString.Trim
            rowX("Cep") = ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            rowX("fone") = DadosEmpresaLogada.Fone.ToString.Trim
            rowX("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' A valid CNPJ gets CNPJ formatting; anything else is formatted as a CPF.
            If ExtencaoSolar.ValidaCNPJ(ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                rowX("CNPJ") = ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                rowX("CNPJ") = ExtencaoSolar.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            rowX("IE") = DadosEmpresaLogada.IE.ToString.Trim
            rowX("IM") = DadosEmpresaLogada.IM.ToString.Trim
            rowX("cMun") = DadosEmpresaLogada.CCid.ToString.Trim
            rowX("CPF") = ""
            rowX("nro") = ""
            rowX("xCpl") = ""
            dtEmitenteX.Rows.Add(rowX)
            dtEmitenteX.AcceptChanges()
            'pessoa
            rowX = dtDestinatarioX.NewRow
            ' The customer name is printed with the customer code in front, made by ZeroFill with
            ' a length of 5, and a hyphen.
            rowX("xNome") = ExtencaoSolar.ZeroFill(dtPessoa.Rows(0)("CCLifor").ToString, 5) & "-" & dtPessoa.Rows(0)("NCLifor").ToString
            rowX("xLgr") = dtPessoa.Rows(0)("End").ToString
            rowX("xBairro") = dtPessoa.Rows(0)("Bair").ToString
            rowX("xMun") = dtPessoa.Rows(0)("Cid").ToString
            rowX("UF") = dtPessoa.Rows(0)("UF").ToString
            rowX("Cep") = ExtencaoSolar.FormataCEP(dtPessoa.Rows(0)("CEP").ToString)
            rowX("fone") = dtPessoa.Rows(0)("FONE1").ToString
            rowX("Email") = dtPessoa.Rows(0)("email").ToString
            ' A blank phone or e-mail is filled from the first row of the customer's phone or
            ' e-mail list, if the lookup returns any rows.
            If rowX("fone").ToString.Trim = "" Then
                RelacionaTelefonesPessoa()
                If dtFones.Rows.Count > 0 Then
                    rowX("fone") = dtFones.Rows(0)("FONE").ToString
                End If
            End If
            If rowX("Email").ToString.Trim = "" Then
                RelacionaEmailsPessoa()
                If dtemails.Rows.Count > 0 Then
                    rowX("Email") = dtemails.Rows(0)("Email").ToString
                End If
            End If
            ' Billing address values replace the main address as they are, without CEP formatting.
            If picEnderecoCobranca = "a" Then
                rowX("xLgr") = dtPessoa.Rows(0)("EndCob").ToString
                rowX("xBairro") = dtPessoa.Rows(0)("BairCob").ToString
                rowX("xMun") = dtPessoa.Rows(0)("CidCob").ToString
                rowX("UF") = dtPessoa.Rows(0)("UFCob").ToString
                rowX("Cep") = dtPessoa.Rows(0)("CEPCob").ToString
            End If
            rowX("CNPJ") = ExtencaoSolar.FormataCPFCNPJ(dtPessoa.Rows(0)("CGC").ToString)
            rowX("IE") = dtPessoa.Rows(0)("ie").ToString
            rowX("IM") = ""
            rowX("cMun") = dtPessoa.Rows(0)("nCid").ToString
            rowX("CPF") = ExtencaoSolar.FormataCPFCNPJ(dtPessoa.Rows(0)("CPF").ToString)
            rowX("ISUF") = ""
            'Farm
            If picFazendaCliente = "a" Then
                If dtLocalCliente.Rows.Count > 0 Then
                    rowX("xLgr") = dtLocalCliente.Rows(0)("CLI_LOCAL.End").ToString
                    rowX("xBairro") = dtLocalCliente.Rows(0)("CLI_LOCAL.Bair").ToString
                    rowX("xMun") = dtLocalCliente.Rows(0)("CLI_LOCAL.Cid").ToString
                    rowX("UF") = dtLocalCliente.Rows(0)("CLI_LOCAL.UF").ToString
                    rowX("Cep") = dtLocalCliente.Rows(0)("CLI_LOCAL.CEP").ToString
                    rowX("IE") = dtLocalCliente.Rows(0)("CLI_LOCAL.IE").ToString
                End If
            End If
            dtDestinatarioX.Rows.Add(rowX)
            dtDestinatarioX.AcceptChanges()
            Dim _rowCabec As DataRow
            Dim rowPagto As DataRow
            _rowCabec = dtCabecalhoX.NewRow
            _rowCabec("Documento") = txtDoc.Trim()
            Dim pathImgs As String = _pathApp & "\Debug\Imagens\"
            ' The logo is looked up as <CGC>.bmp under Debug\Imagens, then minhaLogo.bmp; if
            ' neither exists, the Logomarca column is left unset.
            Dim pathImg1 As String = pathImgs & DadosEmpresaLogada.CGC & ".bmp"
            If Not File.Exists(pathImg1) Then pathImg1 = pathImgs & "minhaLogo.bmp"
            If Not File.Exists(pathImg1) Then pathImg1 = ""
            'carregando Imagem
            If pathImg1.Trim <> "" Then
                _rowCabec("Logomarca") = carregaImagem(Nothing, pathImg1)
            End If
            _rowCabec("ParcelaLiteral") = ""
            _rowCabec("Vendedor") = (oVendedor)
            _rowCabec("Emissao") = FormatDateTime(CDate(dtEmissao), DateFormat.ShortDate)
            ' Validade is given the same value as the emission date.
            _rowCabec("Validade") = FormatDateTime(CDate(dtEmissao), DateFormat.ShortDate)
            ' Without an installment grid, the header is added with no payment rows and an empty
            ' installment text.
            If dgParcelas Is Nothing Then 'pessoa faz pagamento direto no caixa
                'dinheiro
                dtParcelaX = New dtOSLimpo.dtParcelaDataTable
                dtCabecalhoX.Rows.Add(_rowCabec)
                dtCabecalhoX.AcceptChanges()
                'fim pessoa faz pagamento direto no caixa
            Else
                Dim _Val As String = ""
                If dgParcelas.Rows.Count > 0 Then 'Pessoa Pagando por Cartão ou Na Prazo
                    Dim _itemDG As DataGridView = dgParcelas
                    Dim _ndx As Integer = 0
                    Dim vlrP As Double = 0
                    ' Each grid row becomes a payment row; _Val builds one text line per
                    ' installment in the form "nDup - date | value".
                    For _ndx = 0 To _itemDG.RowCount - 1 Step 1
                        rowPagto = dtParcelaX.NewRow
                        rowPagto("dVenc") = FormatDateTime(CDate(_itemDG.Rows(_ndx).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                        rowPagto("vDoc") = FormatNumber(CDbl(_itemDG.Rows(_ndx).Cells("Valor").Value.ToString), 2)
                        rowPagto("nDup") = _itemDG.Rows(_ndx).Cells("Documento").Value.ToString & "-" & _itemDG.Rows(_ndx).Cells("Parcela").Value.ToString
                        Try
                            ' The tipo cell is optional; if the grid has no such column, the row
                            ' just has no type.
                            rowPagto("tipo") = dgParcelas.Rows(_ndx).Cells("tipo").Value.ToString
                        Catch ex As Exception
                        End Try
                        If _Val.Trim = "" Then
                            _Val = rowPagto("nDup").ToString & " - " & FormatDateTime(CDate(rowPagto("dVenc").ToString), DateFormat.ShortDate) & " | " & rowPagto("vDoc").ToString
                        Else
                            _Val = _Val & vbNewLine & rowPagto("nDup").ToString & " - " & FormatDateTime(CDate(rowPagto("dVenc").ToString), DateFormat.ShortDate) & " | " & rowPagto("vDoc").ToString
                        End If
                        ' vlrP is overwritten on each pass, so after the loop it holds the value
                        ' of the last row processed.
                        vlrP = FormatNumber(ExtencaoSolar.isNumero(rowPagto("vDoc").ToString), 2)
                        dtParcelaX.Rows.Add(rowPagto)
                        dtParcelaX.AcceptChanges()
                    Next
                    Dim parcelaDaEntrada As String = ""
                    Dim temParcelaEntrada As Boolean = False
                    If dtParcelaX IsNot Nothing Then
                        If dtParcelaX.Rows.Count > 0 Then
                            ' The first installment counts as a down payment when its due date
                            ' equals the emission date, comparing dates only.
                            If DateValue(CDate(dtParcelaX.Rows(0)("dvenc"))) = DateValue(dtEmissao) Then
                                temParcelaEntrada = True
                                parcelaDaEntrada = dtParcelaX.Rows(0)("nDup").ToString & " - " & FormatDateTime(CDate(dtParcelaX.Rows(0)("dVenc").ToString), DateFormat.ShortDate) & " | " & dtParcelaX.Rows(0)("vDoc").ToString
                            End If
                        End If
                    End If
                    If temParcelaEntrada Then
                        _rowCabec("ParcelaLiteral") = "ENTRADA de " & vlrP
                        ' The down-payment line is removed from the installment text, which is
                        ' then appended after the "ENTRADA de" prefix.
                        _Val = _Val.Replace(parcelaDaEntrada, "")
                        _rowCabec("ParcelaLiteral") += _Val
                    Else
                        _rowCabec("ParcelaLiteral") = _Val
                    End If
                    dtCabecalhoX.Rows.Add(_rowCabec)
                    dtCabecalhoX.AcceptChanges()
                    _itemDG = Nothing
                Else
                    If txtDinheiro > 0 Then 'pessoa não tem parcela - está pagando tudo no dinheiro
                        rowPagto = dtParcelaX.NewRow
                        rowPagto("dVenc") = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        rowPagto("vDoc") = FormatNumber(txtDinheiro, 2)
                        rowPagto("nDup") = txtDoc.Trim & "-00"
                        Try
                            rowPagto("tipo") = "Dinheiro"
                        Catch ex As Exception
                        End Try
                        dtParcelaX.Rows.Add(rowPagto)
                        dtParcelaX.AcceptChanges()
                    End If
                    ' txtCCredito is labelled "Crediário", txtCDebito "C.Débito" and txtOutros
                    ' "C.Crédito".
                    If txtCCredito > 0 Then
                        rowPagto = dtParcelaX.NewRow
                        rowPagto("dVenc") = FormatDateTime(DateAdd("m", 1, Date.Now), DateFormat.ShortDate)
                        rowPagto("vDoc") = FormatNumber(txtCCredito, 2)
                        rowPagto("nDup") = txtDoc.Trim & "-00"
                        Try
                            rowPagto("tipo") = "Crediário"
                        Catch ex As Exception
                        End Try
                        dtParcelaX.Rows.Add(rowPagto)
                        dtParcelaX.AcceptChanges()
                    End If
                    If txtCDebito > 0 Then
                        rowPagto = dtParcelaX.NewRow
                        rowPagto("dVenc") = FormatDateTime(DateAdd("m", 1, Date.Now), DateFormat.ShortDate)
                        rowPagto("vDoc") = FormatNumber(txtCDebito, 2)
                        rowPagto("nDup") = txtDoc.Trim & "-00"
                        Try
                            rowPagto("tipo") = "C.Débito"
                        Catch ex As Exception
                        End Try
                        dtParcelaX.Rows.Add(rowPagto)
                        dtParcelaX.AcceptChanges()
                    End If
                    If txtOutros > 0 Then
                        rowPagto = dtParcelaX.NewRow
                        rowPagto("dVenc") = FormatDateTime(DateAdd("m", 1, Date.Now), DateFormat.ShortDate)
                        rowPagto("vDoc") = FormatNumber(txtOutros, 2)
                        rowPagto("nDup") = txtDoc.Trim & "-00"
                        Try
                            rowPagto("tipo") = "C.Crédito"
                        Catch ex As Exception
                        End Try
                        dtParcelaX.Rows.Add(rowPagto)
                        dtParcelaX.AcceptChanges()
                    End If
                    ' The header is added only if no earlier branch added it, so the table never
                    ' holds two header rows.
                    If dtCabecalhoX.Count = 0 Then
                        dtCabecalhoX.Rows.Add(_rowCabec)
                        dtCabecalhoX.AcceptChanges()
                    End If
                    'fim pessoa faz pagamento direto no caixa
                End If
            End If
            ' Any document number containing "OR" asks whether to hide the reference. The answer
            ' only affects the dtProdutoX rows built below, since dtProdutoXX is already filled.
            If txtDoc.Trim.Contains("OR") Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja OMITIR CAMPO REFERÊNCIA na impressão deste Orçamento ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.Yes
                        ocultarReferencia = True
                End Select
            End If
            ' Running totals for the footer: gross products, gross services, discounts, surcharges
            ' and the document total.
            Dim totProdutos As Double = 0
            Dim produto As Double = 0
            Dim servico As Double = 0
            Dim vDesconto As Double = 0
            Dim vAcrecimo As Double = 0
            For _ndx As Integer = 0 To dgvProdutos.RowCount - 1 Step 1
                ' Stops at the first row whose CProd cell is empty or not positive, such as the
                ' grid's blank new row.
                If dgvProdutos.Rows(_ndx).Cells("CProd").Value Is Nothing Then Exit For
                If Val(dgvProdutos.Rows(_ndx).Cells("CProd").Value.ToString) > 0 Then
                    rowX = dtProdutoX.NewRow
                    ' nItem is the zero-based grid row index.
                    rowX("nItem") = _ndx
                    rowX("cProd") = CInt(dgvProdutos.Rows(_ndx).Cells("CProd").Value.ToString)
                    If ocultarReferencia = True Then
                        rowX("ref") = ""
                    Else
                        rowX("ref") = dgvProdutos.Rows(_ndx).Cells("Ref").Value.ToString
                    End If
                    rowX("xProd") = dgvProdutos.Rows(_ndx).Cells("NProd").Value.ToString
                    rowX("qCom") = FormatNumber(dgvProdutos.Rows(_ndx).Cells("qCom").Value.ToString, 6)
                    rowX("uCom") = dgvProdutos.Rows(_ndx).Cells("UN").Value.ToString
                    rowX("vUnCom") = FormatNumber(CDbl(dgvProdutos.Rows(_ndx).Cells("vUnCom").Value.ToString.Trim), 10)
                    rowX("vDesc") = FormatNumber(CDbl(dgvProdutos.Rows(_ndx).Cells("vDesc").Value.ToString.Trim), 2)
                    rowX("vAcres") = FormatNumber(CDbl(dgvProdutos.Rows(_ndx).Cells("vOutro").Value.ToString.Trim), 2)
                    'definindo tabela de Produtos
                    Dim dtTempProdutos As New DataTable
                    filtro = "CProd = " & CInt(dgvProdutos.Rows(_ndx).Cells("CProd").Value.ToString)
                    dvProdutosTMP.RowFilter = filtro
                    If dvProdutosTMP.Count > 0 Then
                        dtTempProdutos = dvProdutosTMP.ToTable
                    End If
                    ' Tipo comes from the product lookup first and from the grid's own Tipo cell
                    ' otherwise; a missing column leaves it empty, which then defaults to "M".
                    Dim _tipo As String = ""
                    Try
                        If dtTempProdutos.Rows.Count > 0 Then
                            _tipo = dtTempProdutos.Rows(0)("Tipo").ToString
                        Else
                            _tipo = dgvProdutos.Rows(_ndx).Cells("Tipo").Value.ToString.Trim
                        End If
                    Catch ex As Exception
                    End Try
                    If _tipo.Trim = "" Then _tipo = "M"
                    If _tipo = "M" Then
                        rowX("vServ") = "0,00"
                        rowX("tipo") = "M"
                        produto += CDbl(rowX("vUnCom")) * CDbl(rowX("qCom"))
                        rowX("vProd") = FormatNumber(CDbl(rowX("vUnCom")) * CDbl(rowX("qCom")), 2)
                        rowX("TProd") = FormatNumber((CDbl(rowX("vUnCom")) * CDbl(rowX("qCom"))) - CDbl(rowX("vDesc")), 2)
                        rowX("TServ") = "0,00"
                    Else
                        rowX("tipo") = "S"
                        rowX("vProd") = "0,00"
                        servico += CDbl(rowX("vUnCom")) * CDbl(rowX("qCom"))
                        rowX("vServ") = FormatNumber(CDbl(rowX("vUnCom")) * CDbl(rowX("qCom")), 2)
                        rowX("TServ") = FormatNumber((CDbl(rowX("vUnCom")) * CDbl(rowX("qCom"))) - CDbl(rowX("vDesc")), 2)
                        rowX("TProd") = "0,00"
                    End If
                    vDesconto += CDbl(rowX("vDesc"))
                    vAcrecimo += CDbl(rowX("vAcres"))
                    ' Each row adds vProd + vServ + vAcres − vDesc. For example, a product 2 ×
                    ' 10,00 with 1,00 discount and 0,50 surcharge adds 19,50, while vProd shows
                    ' 20,00 and TProd 19,00.
                    totProdutos += CDbl(rowX("vProd")) + CDbl(rowX("vServ")) + CDbl(rowX("vAcres")) - CDbl(rowX("vDesc"))
                    dtProdutoX.Rows.Add(rowX)
                    dtProdutoX.AcceptChanges()
                Else
                    Exit For
                End If
            Next
            rowX = dtRodapeX.NewRow
            Try
                ' Uses the salesperson text when it is filled; if it is blank or Nothing, the
                ' logged user's name is used.
                rowX("vendedor") = If(oVendedor.Trim <> "", oVendedor.Trim, usuario.NUsuario.Trim)
            Catch ex As Exception
                rowX("vendedor") = usuario.NUsuario.Trim
            End Try
            If valorTaxaEntrega.Trim = "" Then
                rowX("observacao") = txtObsDiversas.Trim
            Else
                rowX("observacao") = valorTaxaEntrega & vbNewLine & txtObsDiversas.Trim
            End If
            rowX("vDoc") = FormatNumber(totProdutos, 2)
            rowX("vProd") = FormatNumber(produto, 2)
            rowX("VServ") = FormatNumber(servico, 2)
            rowX("vDesc") = FormatNumber(vDesconto, 2)
            rowX("vAcres") = FormatNumber(vAcrecimo, 2)
            dtRodapeX.Rows.Add(rowX)
            dtRodapeX.AcceptChanges()

            ' The tables are added in a fixed order; frmPrinter receives them only through ds.
            ds.Tables.Add(dtCabecalhoX)
            ds.Tables.Add(dtEmitenteX)
            ds.Tables.Add(dtDestinatarioX)
            ds.Tables.Add(dtParcelaX)
            ds.Tables.Add(dtProdutoX)
            ds.Tables.Add(dtRodapeX)
            ds.Tables.Add(dtProdutoXX)

            Dim tipoEscolhidoItem As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao
            ' The combo index maps 0 to Lazer, 1 to Matricial and 2 to Termica, the same order as
            ' key 612.
            Select Case cboTipoImpressora.SelectedIndex
                Case 0
                    tipoEscolhidoItem = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao.Lazer
                Case 1
                    tipoEscolhidoItem = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao.Matricial
                Case 2
                    tipoEscolhidoItem = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao.Termica
            End Select
            'Carregando Modelo de Impressão
            Dim impressoraModelo As New Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer
            ' The model enum is set from the model combo index plus one, and only for the printer
            ' type whose name appears in the combo text.
            If cboTipoImpressora.Text.Trim.Contains("Lazer") Then impressoraModelo = cboImprimir.SelectedIndex + 1
            Dim impressoraModeloDraft As New Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft
            If cboTipoImpressora.Text.Trim.Contains("Matricial") Then impressoraModeloDraft = cboImprimir.SelectedIndex + 1
            Dim frmG As New frmPrinter
            frmG.usuario = usuario
            frmG.executavelUninfe = executavelUninfe

            ' The new frmPrinter created with the full parameter list replaces the one created
            ' just above, along with the two fields set on it.
            frmG = New frmPrinter(_pathApp, "Impressão ", "Não Fiscal. ", "Impressão Não Fiscal", If(optSim.Checked = True, True, False), " DOC : " & txtDoc.Trim, Nothing, dtConfigGeral, tipoEscolhidoItem, impressoraModelo, impressoraModeloDraft, _
                executavelUninfe, _linhasPular, ds, usuario, DadosEmpresaLogada)
        Catch ex As Exception
            ' Any failure shows message, stack trace and inner exception in one message box;
            ' nothing is printed.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & ex.StackTrace & vbNewLine & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Fills a PrinterOS object field by field, calling GetDuplicata for each payment and
    ''' GetDetalhe for each item. It then takes the finished Documento from it and passes that to
    ''' frmPrinter.
    ''' </summary>
    Public Sub ImprimirDocumento()
        Try
            Dim impressao As New PrinterOS
            impressao.oDocumento = txtDoc.Trim
            Dim __cpfcgcCli As String = ""
            Dim __ieRgCli As String = ""
            Dim __fantasiaCli As String = ""
            Dim __emailCli As String = ""
            ' hasCPF follows the same rules as in ImprimirOSDraft: all four columns must be
            ' readable and the final document number not blank.
            Dim hasCPF As Boolean = False
            If dtPessoa.Rows.Count > 0 Then
                Try
                    __cpfcgcCli = dtPessoa.Rows(0)("CPF").ToString
                    __ieRgCli = dtPessoa.Rows(0)("IE").ToString
                    __fantasiaCli = dtPessoa.Rows(0)("NCLifor").ToString
                    __emailCli = dtPessoa.Rows(0)("email").ToString
                    If __cpfcgcCli.Trim = "" Then
                        __cpfcgcCli = dtPessoa.Rows(0)("CGC").ToString
                    End If
                    hasCPF = True
                Catch ex As Exception
                    Try
                        __cpfcgcCli = dtPessoa.Rows(0)("CGC").ToString
                    Catch ex2 As Exception

                    End Try
                End Try
            End If
            If __cpfcgcCli.Trim = "" Then hasCPF = False
            If hasCPF = True Then
                impressao.CPFDestinatario = __cpfcgcCli
                impressao.IEDestinatario = __ieRgCli
                ' Name printed as customer code, a hyphen and the upper-cased name.
                impressao.xNomeDestinatario = dtPessoa.Rows(0)("CCLifor").ToString & "-" & __fantasiaCli.ToString.Trim.ToUpper
                impressao.emailDest = __emailCli
                impressao.xLgrDest = dtPessoa.Rows(0)("End").ToString
                impressao.nroDest = ""
                impressao.xBairroDest = dtPessoa.Rows(0)("Bair").ToString
                impressao.cMunDest = ""
                impressao.xMunDest = dtPessoa.Rows(0)("Cid").ToString
                impressao.UFDestinatario = dtPessoa.Rows(0)("UF").ToString
                impressao.CEPDest = dtPessoa.Rows(0)("CEP").ToString
                impressao.xCplDest = ""
                If picEnderecoCobranca = "a" Then
                    impressao.xLgrDest = dtPessoa.Rows(0)("EndCob").ToString
                    impressao.nroDest = ""
                    impressao.xBairroDest = dtPessoa.Rows(0)("BairCob").ToString
                    impressao.cMunDest = ""
                    impressao.xMunDest = dtPessoa.Rows(0)("CidCob").ToString
                    impressao.UFDestinatario = dtPessoa.Rows(0)("UFCob").ToString
                    impressao.CEPDest = dtPessoa.Rows(0)("CEPCob").ToString
                    impressao.xCplDest = ""
                End If
                ' The location override here reads the CLI_LOCAL columns from dtPessoa, while
                ' checking dtLocalCliente only for rows.
                If picFazendaCliente = "a" Then
                    If dtLocalCliente.Rows.Count > 0 Then
                        impressao.xLgrDest = dtPessoa.Rows(0)("CLI_LOCAL.End").ToString
                        impressao.nroDest = ""
                        impressao.xBairroDest = dtPessoa.Rows(0)("CLI_LOCAL.Bair").ToString
                        impressao.cMunDest = ""
                        impressao.xMunDest = dtPessoa.Rows(0)("CLI_LOCAL.Cid").ToString
                        impressao.UFDestinatario = dtPessoa.Rows(0)("CLI_LOCAL.Cid").ToString
                        impressao.CEPDest = dtPessoa.Rows(0)("CLI_LOCAL.Cep").ToString
                        impressao.xCplDest = ""
                    End If
                End If
            Else
                ' A customer without a document number is printed as an unidentified consumer with
                ' all address fields blank.
                impressao.CPFDestinatario = ""
                impressao.IEDestinatario = ""
                impressao.xNomeDestinatario = "CONSUMIDOR NÃO IDENTIFICADO"
                impressao.emailDest = ""
                impressao.xLgrDest = ""
                impressao.nroDest = ""
                impressao.xBairroDest = ""
                impressao.cMunDest = ""
                impressao.xMunDest = ""
                impressao.UFDestinatario = ""
                impressao.CEPDest = ""
                impressao.xCplDest = ""
            End If
            'Os dados da fatura / duplicada . . .
            If dgParcelas.Rows.Count > 0 Then
                Dim _itemDG As DataGridView = dgParcelas
                ' Each installment is passed by setting dVenc, vDup and nDup and then calling
                ' GetDuplicata, so the values must be set before each call.
                For _ndx As Integer = 0 To _itemDG.RowCount - 1 Step 1
                    impressao.dVenc = FormatDateTime(CDate(_itemDG.Rows(_ndx).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                    impressao.vDup = FormatNumber(CDbl(_itemDG.Rows(_ndx).Cells("Valor").Value.ToString), 2)
                    impressao.nDup = _itemDG.Rows(_ndx).Cells("Documento").Value.ToString & "-" & _itemDG.Rows(_ndx).Cells("Parcela").Value.ToString
                    impressao.GetDuplicata()
                Next
                _itemDG = Nothing
            Else
                If txtDinheiro > 0 Then
                    impressao.dVenc = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    impressao.vDup = FormatNumber(txtDinheiro, 2)
                    impressao.nDup = txtDoc.Trim & "-00"
                    impressao.GetDuplicata()
                End If
                If txtCCredito > 0 Then
                    impressao.dVenc = FormatDateTime(DateAdd("m", 1, Date.Now), DateFormat.ShortDate)
                    impressao.vDup = FormatNumber(txtCCredito, 2)
                    impressao.nDup = txtDoc.Trim & "-00"
                    impressao.GetDuplicata()
                End If
                If txtCDebito > 0 Then
                    impressao.dVenc = FormatDateTime(DateAdd("m", 1, Date.Now), DateFormat.ShortDate)
                    impressao.vDup = FormatNumber(txtCDebito, 2)
                    impressao.nDup = txtDoc.Trim & "-00"
                    impressao.GetDuplicata()
                End If
                If txtOutros > 0 Then
                    impressao.dVenc = FormatDateTime(DateAdd("m", 1, Date.Now), DateFormat.ShortDate)
                    impressao.vDup = FormatNumber(txtOutros, 2)
                    impressao.nDup = txtDoc.Trim & "-00"
                    impressao.GetDuplicata()
                End If
            End If
            Dim txtObs As String = dtCoi.Rows(0)("OBSCOI").ToString
            impressao.emissao = FormatDateTime(CDate(dtEmissao), DateFormat.ShortDate)
            impressao.validade = FormatDateTime(CDate(dtEmissao), DateFormat.ShortDate)
            impressao.observacao = txtObs & vbNewLine & txtObsDiversas
            impressao.vendedor = dFuncionario.Rows(0)("NClifor").ToString.Trim
            impressao.ParcelaLiteral = ""
            ' The product lookup view is pointed at dtProdutoTMP here, before the item loop uses
            ' it.
            dvProdutosTMP = New DataView(dtProdutoTMP)
            Dim ocultarReferencia As Boolean = False
            ' The reference question depends on the nDup value left over from the last duplicate
            ' sent.
            If impressao.nDup.Trim.Contains("OR") Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja OMITIR CAMPO REFERÊNCIA na impressão deste Orçamento ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.Yes
                        ocultarReferencia = True
                End Select
            End If
            ' Declared once before the loop, so when the filter finds no match the table from the
            ' previous item is still used.
            Dim dtTempProdutos As New DataTable
            For _ndx As Integer = 0 To dgvProdutos.RowCount - 1 Step 1
                ' Lets the window process messages during a long loop.
                Application.DoEvents()
                If Val(dgvProdutos.Rows(_ndx).Cells("CProd").Value.ToString) > 0 Then
                    impressao.item = _ndx
                    impressao.cProd = CInt(dgvProdutos.Rows(_ndx).Cells("CProd").Value.ToString)
                    If ocultarReferencia = True Then
                        impressao.ref = ""
                    Else
                        impressao.ref = dgvProdutos.Rows(_ndx).Cells("Ref").Value.ToString
                    End If
                    impressao.xProd = dgvProdutos.Rows(_ndx).Cells("NProd").Value.ToString
                    impressao.NCM = ""
                    impressao.uCom = dgvProdutos.Rows(_ndx).Cells("UN").Value.ToString
                    impressao.qCom = FormatNumber(dgvProdutos.Rows(_ndx).Cells("qCom").Value.ToString, 6)
                    impressao.vUnCom = FormatNumber(CDbl(dgvProdutos.Rows(_ndx).Cells("vUnCom").Value.ToString.Trim), 10)
                    impressao.vDesc = FormatNumber(CDbl(dgvProdutos.Rows(_ndx).Cells("vDesc").Value.ToString.Trim), 2)
                    impressao.vAcres = FormatNumber(CDbl(dgvProdutos.Rows(_ndx).Cells("vOutro").Value.ToString.Trim), 2)
                    filtro = "CProd = " & CInt(dgvProdutos.Rows(_ndx).Cells("CProd").Value.ToString)
                    dvProdutosTMP.RowFilter = filtro
                    If dvProdutosTMP.Count > 0 Then
                        dtTempProdutos = dvProdutosTMP.ToTable
                    End If
                    If dtTempProdutos.Rows.Count > 0 Then
                        ' For "M" the product values are set and the service values zeroed, and
                        ' for any other type the reverse; both use quantity × unit price, without
                        ' the discount.
                        If dtTempProdutos.Rows(0)("Tipo").ToString = "M" Then
                            impressao.tipo = "M"
                            impressao.tServ = 0
                            impressao.vServ = 0
                            impressao.vProd = FormatNumber(CDbl(impressao.qCom) * CDbl(dgvProdutos.Rows(_ndx).Cells("vUnCom").Value.ToString.Trim), 2)
                            impressao.tProd = FormatNumber(CDbl(impressao.qCom) * CDbl(dgvProdutos.Rows(_ndx).Cells("vUnCom").Value.ToString.Trim), 2)
                        Else
                            impressao.tipo = "S"
                            impressao.tProd = 0
                            impressao.vProd = 0
                            impressao.vServ = FormatNumber(CDbl(impressao.qCom) * CDbl(dgvProdutos.Rows(_ndx).Cells("vUnCom").Value.ToString.Trim), 2)
                            impressao.tServ = FormatNumber(CDbl(impressao.qCom) * CDbl(dgvProdutos.Rows(_ndx).Cells("vUnCom").Value.ToString.Trim), 2)
                        End If
                    Else
                        ' When no Tipo could be found at all, the surcharge is reset to "0,00".
                        impressao.vAcres = "0,00"
                    End If
                    impressao.vFrete = "0,00"
                    impressao.vSeg = "0,00"
                    impressao.vOutro = "0,00"
                    ' Sends the current field values as one item; these fields are reused for the
                    ' next item, so each must be set again each pass.
                    impressao.GetDetalhe(impressao.item)
                    Application.DoEvents()
                Else
                    Exit For
                End If
                Application.DoEvents()
            Next

            ' The company's uninfe table is copied onto the shared PrinterOS field before the
            ' document is built.
            PrinterOS.dt_uninfeEmpresaSelecionada = (dt_uninfeEmpresaSelecionada)
            impressao.dtConfigGeral = dtConfigGeral
            impressao._pathApp = _pathApp
            impressao.executavelUninfe = executavelUninfe
            impressao.permissaoUsuario = permissaoUsuario
            impressao.usuario = usuario
            impressao.DadosEmpresaLogada = DadosEmpresaLogada
            impressao.LinhaConexao = LinhaConexao
            impressao._linhasPular = _linhasPular

            Dim infDoc As New Documento
            ' Documento() assembles everything passed in so far, so it must come after all
            ' GetDuplicata and GetDetalhe calls.
            infDoc = impressao.Documento()
            Dim frmG As New frmPrinter

            frmG.executavelUninfe = executavelUninfe
            Dim tipoEscolhidoItem As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao
            Select Case cboTipoImpressora.SelectedIndex
                Case 0
                    tipoEscolhidoItem = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao.Lazer
                Case 1
                    tipoEscolhidoItem = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao.Matricial
                Case 2
                    tipoEscolhidoItem = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao.Termica
            End Select
            'Carregando Modelo de Impressão
            Dim impressoraModelo As New Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer
            If cboTipoImpressora.Text.Trim.Contains("Lazer") Then impressoraModelo = cboImprimir.SelectedIndex + 1
            Dim impressoraModeloDraft As New Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft
            If cboTipoImpressora.Text.Trim.Contains("Matricial") Then impressoraModeloDraft = cboImprimir.SelectedIndex + 1
            frmG = New frmPrinter(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Impressão ", "Não Fiscal. ", "Impressão Não Fiscal", If(optSim.Checked = True, True, False), " DOC : " & infDoc.Doc.Documento, Nothing, dtConfigGeral, tipoEscolhidoItem, infDoc, impressoraModelo, impressoraModeloDraft, _
           mensagemPadrao1, mensagemPadrao2, _linhasPular, Nothing, executavelUninfe)
        Catch ex As Exception
            ' Shows the error with the method that failed; the wait indicator is closed in Finally
            ' whatever happened.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & ex.StackTrace & vbNewLine & ex.TargetSite.ToString, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the printing preferences from dtConfigGeral and sets the combos. The order matters:
    ''' setting cboTipoImpressora fills cboImprimir, and that must happen before
    ''' cboImprimir.SelectedIndex is set.
    ''' </summary>
    Private Sub frmEscolhaOS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim ver As Version = My.Application.Info.Version
            ' If the company data is unavailable, the label shows only the version.
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            ver = Nothing
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        ' Fades in before the configuration is read, so the form shows up even if a later step
        ' fails.
        fade_in()
        dv = New DataView(dtConfigGeral)
        filtro = "CHAVE = 630"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 630: value 1 sets combo index 1 and hides the form, and value 2 sets index 2.
            ' Other values leave the combo as it is, and a missing key sets index 0.
            manterPadrao = CInt(Val(dv.Item(0).Row("Dados").ToString))
            If Val(manterPadrao) = 1 Then
                cboManterPadrao.SelectedIndex = 1
                Me.Hide()
            ElseIf Val(manterPadrao) = 2 Then
                cboManterPadrao.SelectedIndex = 2
            End If
        Else
            cboManterPadrao.SelectedIndex = 0
        End If
        filtro = "CHAVE = 612"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            tipoDeImpressora = CInt(dv.Item(0).Row("Dados").ToString)
        End If
        ' A missing key 612 is created with "0" (laser); if the insert fails, the user is told to
        ' add it by hand and 0 is still used.
        If tipoDeImpressora Is Nothing Then
            _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
            retorno = _IncluirKey_SysBo.IncluirKey_SysBo(612, "TIPO DE IMPRESSAO DE PREFERENCIAL - 0 - LAZER   1 - MATRICIAL   2 - GENERIC", "0", False)
            tipoDeImpressora = 0
            If Not retorno Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 612", "TIPO DE IMPRESSAO DE PREFERENCIAL - 0 - LAZER   1 - MATRICIAL   2 - GENERIC" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
        ' Raises cboTipoImpressora_SelectedIndexChanged, which fills cboImprimir. modeloImpressao
        ' is still Nothing at this point, so no model is picked there.
        cboTipoImpressora.SelectedIndex = tipoDeImpressora.Value

        filtro = "CHAVE = 613"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            modeloImpressao = CInt(dv.Item(0).Row("Dados").ToString)
        End If
        ' A missing key 613 is created with "0". Its value must be lower than the number of models
        ' the chosen printer type lists (11, 6 or 1), or setting SelectedIndex throws.
        If modeloImpressao Is Nothing Then
            _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
            retorno = _IncluirKey_SysBo.IncluirKey_SysBo(613, "MODELO DE IMPRESSAO DE PREFERENCIAL", "0", False)
            modeloImpressao = 0
            If Not retorno Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 613", "MODELO DE IMPRESSAO DE PREFERENCIAL" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
        cboImprimir.SelectedIndex = modeloImpressao.Value

        filtro = "CHAVE = 112"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            mensagemPadrao1 = dv.Item(0).Row("Dados").ToString
        End If
        filtro = "CHAVE = 113"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            mensagemPadrao2 = dv.Item(0).Row("Dados").ToString
        End If

        filtro = "CHAVE = 63"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 63 must hold a whole number; CInt throws on any other text.
            _linhasPular = CInt(dv.Item(0).Row("Dados").ToString)
        End If

        ' The timer moves focus to the print button after loading ends.
        tm1.Enabled = True
    End Sub
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        ' One-shot: the timer turns itself off before moving focus.
        tm1.Enabled = False
        btnGravar.Focus()
    End Sub
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints through ImprimirDocumento2, once or twice, and then hides the form; any exception is
    ''' swallowed.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        Try
            Dim deseja As Boolean = False
            ' Only the "OS 1" model, which is listed only for thermal printers, asks whether to
            ' print two copies.
            If cboImprimir.Text.Trim.Contains("OS 1") = True Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Imprimir mais Vias.", "Gostaria de imprimir 2 vias para o documento ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.Yes
                        deseja = True
                End Select
            End If
            If deseja = False Then
                ImprimirDocumento2()
            Else
                For i = 1 To 2
                    ImprimirDocumento2()
                Next
            End If
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Refills the model combo for the chosen printer type (11 laser models, 6 dot-matrix models, 1
    ''' thermal model). For laser and dot-matrix it selects the entry for modeloImpressao, where 0
    ''' means "Modelo 1".
    ''' </summary>
    Private Sub cboTipoImpressora_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoImpressora.SelectedIndexChanged
        cboImprimir.Items.Clear()
        Select Case cboTipoImpressora.Text.Trim
            Case "Lazer"
                cboImprimir.Items.Add("Modelo 1")
                cboImprimir.Items.Add("Modelo 2")
                cboImprimir.Items.Add("Modelo 3")
                cboImprimir.Items.Add("Modelo 4")
                cboImprimir.Items.Add("Modelo 5")
                cboImprimir.Items.Add("Modelo 6")
                cboImprimir.Items.Add("Modelo 7")
                cboImprimir.Items.Add("Modelo 8")
                cboImprimir.Items.Add("Modelo 9")
                cboImprimir.Items.Add("Modelo 10")
                cboImprimir.Items.Add("Modelo 11")
                ' When modeloImpressao is Nothing or outside the listed range, no entry is
                ' selected.
                If modeloImpressao = 0 Then
                    cboImprimir.Text = "Modelo 1"
                ElseIf modeloImpressao = 1 Then
                    cboImprimir.Text = "Modelo 2"
                ElseIf modeloImpressao = 2 Then
                    cboImprimir.Text = "Modelo 3"
                ElseIf modeloImpressao = 3 Then
                    cboImprimir.Text = "Modelo 4"
                ElseIf modeloImpressao = 4 Then
                    cboImprimir.Text = "Modelo 5"
                ElseIf modeloImpressao = 5 Then
                    cboImprimir.Text = "Modelo 6"
                ElseIf modeloImpressao = 6 Then
                    cboImprimir.Text = "Modelo 7"
                ElseIf modeloImpressao = 7 Then
                    cboImprimir.Text = "Modelo 8"
                ElseIf modeloImpressao = 8 Then
                    cboImprimir.Text = "Modelo 9"
                ElseIf modeloImpressao = 9 Then
                    cboImprimir.Text = "Modelo 10"
                ElseIf modeloImpressao = 10 Then
                    cboImprimir.Text = "Modelo 11"
                End If
            Case "Matricial"
                cboImprimir.Items.Add("Modelo 1")
                cboImprimir.Items.Add("Modelo 2")
                cboImprimir.Items.Add("Modelo 3")
                cboImprimir.Items.Add("Modelo 4")
                cboImprimir.Items.Add("Modelo 5")
                cboImprimir.Items.Add("Modelo 6")
                If modeloImpressao = 0 Then
                    cboImprimir.Text = "Modelo 1"
                ElseIf modeloImpressao = 1 Then
                    cboImprimir.Text = "Modelo 2"
                ElseIf modeloImpressao = 2 Then
                    cboImprimir.Text = "Modelo 3"
                ElseIf modeloImpressao = 3 Then
                    cboImprimir.Text = "Modelo 4"
                ElseIf modeloImpressao = 4 Then
                    cboImprimir.Text = "Modelo 5"
                ElseIf modeloImpressao = 5 Then
                    cboImprimir.Text = "Modelo 6"
                End If
            Case "Termica"
                cboImprimir.Items.Add("OS 1")
                cboImprimir.Text = "OS 1"
        End Select
    End Sub
    ''' <summary>
    ''' When RadioButton2 is checked, saves the model index in key 613, then reloads all
    ''' configuration keys and rebuilds dv so later lookups see the new value.
    ''' </summary>
    Private Sub cboImprimir_Leave(sender As Object, e As EventArgs) Handles cboImprimir.Leave
        If RadioButton2.Checked = True Then
            Dim klass As New Key.BLL.AlterarValorKey_SysBo
            Dim _bol As Boolean = klass.AlterarValorKey_Sys(cboImprimir.SelectedIndex, 613)
            ' A failed save throws out of the event handler instead of showing a message box.
            If _bol = False Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")

            Dim _obter_ As New Key.BLL.ObterValorChaveConfigBo
            dtConfigGeral = New DataTable
            dtConfigGeral = _obter_.ObterDadosChave("", "")
            _obter_ = Nothing
            klass = Nothing
            GC.Collect()
            dv = New DataView(dtConfigGeral)
            klass = Nothing
            GC.Collect()
        End If
    End Sub
    ''' <summary>
    ''' Same as cboImprimir_Leave, but saves the printer type index in key 612.
    ''' </summary>
    Private Sub cboTipoImpressora_Leave(sender As Object, e As EventArgs) Handles cboTipoImpressora.Leave
        If RadioButton2.Checked = True Then
            Dim klass As New Key.BLL.AlterarValorKey_SysBo
            Dim _bol As Boolean = klass.AlterarValorKey_Sys(cboTipoImpressora.SelectedIndex, 612)
            If _bol = False Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")

            Dim _obter_ As New Key.BLL.ObterValorChaveConfigBo
            dtConfigGeral = New DataTable
            dtConfigGeral = _obter_.ObterDadosChave("", "")
            _obter_ = Nothing
            klass = Nothing
            GC.Collect()
            dv = New DataView(dtConfigGeral)
            klass = Nothing
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Disables itself so it fires once per enable, then hides the form and prints with
    ''' ImprimirDocumento2.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        Me.Hide()
        ImprimirDocumento2()
    End Sub

    ''' <summary>
    ''' Saves the "keep default" choice in key 630. Index 1 or 2 inserts the key with that value if
    ''' it is missing and updates it otherwise; index 0 changes nothing.
    ''' </summary>
    Private Sub cboManterPadrao_Leave(sender As Object, e As EventArgs) Handles cboManterPadrao.Leave
        filtro = "CHAVE = 630"
        dv.RowFilter = filtro
        Dim existeChave As Boolean = False
        If dv.Count > 0 Then
            existeChave = True
        End If
        Dim BOLX As Boolean
        ' existeChave is checked against dv before any change, so it reflects the configuration
        ' loaded most recently.
        If cboManterPadrao.SelectedIndex = 1 Then
            If existeChave = False Then
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                BOLX = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "1", False)
                If Not BOLX Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    ' After a successful insert, the field, dtConfigGeral and dv are all
                    ' refreshed.
                    manterPadrao = 1
                    Dim _obter_ As New Key.BLL.ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _obter_.ObterDadosChave("", "")
                    _obter_ = Nothing
                    GC.Collect()
                    dv = New DataView(dtConfigGeral)
                End If
            Else
                Dim klass As New Key.BLL.AlterarValorKey_SysBo
                ' When the key already exists, its value is updated and dtConfigGeral reloaded; a
                ' failed update throws.
                Dim _bol As Boolean = klass.AlterarValorKey_Sys(1, 630)
                If _bol = False Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")

                Dim _obter_ As New Key.BLL.ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = _obter_.ObterDadosChave("", "")
                _obter_ = Nothing
                klass = Nothing
                GC.Collect()
            End If
        ElseIf cboManterPadrao.SelectedIndex = 2 Then
            If existeChave = False Then
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                BOLX = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "2", False)
                If Not BOLX Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    manterPadrao = 2
                    Dim _obter_ As New Key.BLL.ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _obter_.ObterDadosChave("", "")
                    _obter_ = Nothing
                    GC.Collect()
                    dv = New DataView(dtConfigGeral)
                End If
            Else
                Dim klass As New Key.BLL.AlterarValorKey_SysBo
                Dim _bol As Boolean = klass.AlterarValorKey_Sys(2, 630)
                If _bol = False Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")

                Dim _obter_ As New Key.BLL.ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = _obter_.ObterDadosChave("", "")
                _obter_ = Nothing
                klass = Nothing
                GC.Collect()
            End If
        End If
    End Sub

    Private Sub cboImprimir_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboImprimir.SelectedIndexChanged

    End Sub

    Private Sub btnGravar_CausesValidationChanged(sender As Object, e As EventArgs) Handles btnGravar.CausesValidationChanged

    End Sub
End Class
