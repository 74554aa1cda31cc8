' Shows or prints a sales report built with Crystal Reports, and can email it as a PDF. The
' constructor stores the caller's DataSet, labels and model number, then calls GerarRelatorio.
' GerarRelatorio picks Visualizar to show the report or Imprimir to print it. Both use modelorpt
' to choose one report class and bind the DataSet tables to it. When the viewer loads, a set of
' email and attachment controls is added to its toolbar, and the send button reaches EnviarEmail
' through DoWork. EnviarEmail exports the report object that Visualizar or Imprimir built, so one
' of them must already have run for the same modelorpt.
Imports Loguin.Entidades
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Solar.Core
Imports Key.Entidades
Imports System.IO
Imports System.Data.OleDb
Imports Wait.BLL
Imports Vendas.BLL
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports EmailUnidanfe.BLL
Imports Key.BLL
Imports System.Reflection
Imports Extencoes_Solar.Solar.Extencao

Public Class frmPrinterVD
    
    ''' <summary>
    ''' Each of these report fields stays Nothing until Visualizar or Imprimir builds the one that
    ''' matches modelorpt. EnviarEmail later exports that same instance, so only the field for the
    ''' current model is ever expected to hold a report.
    ''' </summary>
    Dim rptar1 As rptVendas1
    Dim rptar2 As rptVendas2rpt
    Dim rptar3 As rptVendas3
    Dim rptar4 As rptVendas4
    Dim rptar5 As rptVendas5
    Dim rptar6 As rptVendas6
    Dim rptar7 As rptVendas7
    Dim rptar8 As rptVendas8
    Dim rptar9 As rptVendas9
    Dim rptar10 As rptVendas10
    Dim rptar11 As rptVendas11
    Dim rptar12 As rptVendas12
    Dim rptar13 As rptVendas13
    Dim rptar14 As rptVendas14
    Dim rptar15 As rptVendas15
    Dim rptar16 As rptVendas16
    Dim rptar17 As rptVendas17
    Dim rptar18 As rptVendas18
    Dim rptar19 As rptVendas19
    Dim rptar20 As rptVendas20
    Dim rptar15r As rptVendas15r
    Dim rptPerson1 As rptVendas50
    Dim rptPerson2 As rptVendas51
    Dim rptPerson3 As rptVendas52
    Dim rptPerson4 As rptVendas53
    ''' <summary>
    ''' Unlike the other report fields, this one is created when it is declared. Visualizar and
    ''' Imprimir replace it with a new instance for models 28 and 29.
    ''' </summary>
    Dim rptSTec As New rptServicosTecnico
    ''' <summary>
    ''' One shared slot for every message box and dialog this form opens. Each use assigns a new
    ''' form to it and shows it modally, so only the latest dialog is referenced.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Holds the input boxes that obtbtnTrocar opens one after another. After each ShowDialog, the
    ''' typed value is read back from its Text property.
    ''' </summary>
    Dim frmModalGlobalImput As New Form
    Dim arquivoTemp As String
    Dim emailUD As emailExt
    ''' <summary>
    ''' Destination addresses that EnviarEmail hands to the email object. The constructor can supply
    ''' it, and obtnadd, obttnremove and the Enter key handler update it. Several methods recreate
    ''' it when it is Nothing.
    ''' </summary>
    Dim oListaEmailsdestino As New ToolStripComboBox
    ''' <summary>
    ''' Paths of the files attached to the email. EnviarEmail adds the exported report PDF here, and
    ''' the attachment buttons add or remove other files.
    ''' </summary>
    Dim oListaArquivosAnexo As New ToolStripComboBox
    ''' <summary>
    ''' The attachment combo shown on the viewer toolbar. CrystalReportViewer1_Load replaces it with
    ''' the instance that is actually placed there.
    ''' </summary>
    Dim txtAnexos As New ToolStripComboBox
    ''' <summary>
    ''' The address combo on the viewer toolbar. DoWork refuses to send while it has no items, even
    ''' though the addresses actually used come from oListaEmailsdestino.
    ''' </summary>
    Dim txtEmailpara As New ToolStripComboBox
    ''' <summary>
    ''' The four text boxes below hold the sender, subject, sender name and message. obtbtnTrocar
    ''' fills them, and EnviarEmail replaces each blank one with a configured or fixed default.
    ''' </summary>
    Dim txtRemetente As New ToolStripTextBox
    Dim txtAssunto As New ToolStripTextBox
    Dim txtNomeRemetente As New ToolStripTextBox
    Dim txtMensagem As New ToolStripTextBox
    ''' <summary>
    ''' The constructor replaces this empty DataSet with the caller's one. That DataSet must contain
    ''' dtParametros and dtEmpresa, plus dtVendas, dtProdutosVendas or dtServicosTecnico depending
    ''' on the model.
    ''' </summary>
    Dim ds As New DataSet
    Dim referenteA As String
    ''' <summary>
    ''' Chooses the path in GerarRelatorio: True shows the report, False sends it straight to print.
    ''' </summary>
    Dim Visualisar As Boolean
    ''' <summary>
    ''' The two halves of the window caption. The Load handler joins them with two spaces into
    ''' lblRotulo.
    ''' </summary>
    Dim lblRotuloValue1 As String
    Dim lblRotuloValue2 As String
    Dim rotuloRelatorio As String
    Public modelorpt As Byte 'Esta váriavel define o tipo de modelo do relatório de vendas que será impresso. (os números 1-7 são do recibo padrão do Solar)
    'no caso de ter um número diferente do padrão Solar, o sistema detecta qual é o cliente que está requerendo a impressão do relatório de vendas,
    'e aplica o relatório para aquele cliente especifico. (Estes relatórios, por sua vez, não podem ser usados pelos demais clientes do Solar,
    'caso algum desses relatório seja usado para um cliente Solar diferente, este relatório será igual ao de algum outro cliente e não será como
    'o requerido. Para adicionar um relatório padrão para um novo cliente, utiliza-se o número seguinte da ordem caso exista um novo cliente.)
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Shared, so every instance of this form sees the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
#Region "Acoes Mouse "
    '*******************************************************************************************
    'Função que cria o movimento do MouseDown e permite a movimentação da janela principal
    Dim drag As Boolean = False
    ''' <summary>
    ''' The offset of the cursor from the form's top-left corner, taken at mouse-down. The three
    ''' MouseDown handlers set it and all three MouseMove handlers read it. For example, with Left =
    ''' 100 and the cursor at X = 130, mousex = 30; moving the cursor to X = 200 then puts Left at
    ''' 170.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' PictureBox1, lblRotulo and SolarBarraMenu each have a down/move/up trio that shares drag,
    ''' mousex and mousey. Pressing on any of them lets the borderless window be dragged.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        'Solta o MouseDown
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        'Faz o movimento do Mouse  
        If drag Then
            ' Subtracting the offset keeps the grabbed point under the cursor, so the window does
            ' not jump to put its corner at the pointer.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        'Inicia o MouseDown

        drag = True
        ' Measured in screen coordinates, on both the cursor and the form position, so the offset
        ' stays correct whichever child control received the event.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Ends the drag so later mouse moves over the label no longer move the window.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseUp
        'Solta o MouseDown

        drag = False 'Fica falso e não realizar o movimento do Mouse
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseMove
        'Faz o movimento do Mouse            
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Begins a drag from the caption label, with the same offset arithmetic as the picture box
    ''' handler.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseDown
        'Inicia o MouseDown

        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ' *********************************************************************************************
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        'Solta o MouseDown

        drag = False 'Fica falso e não realizar o movimento do Mouse
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        'Faz o movimento do Mouse            
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Begins a drag from the menu bar panel. It shares the drag flag with the other two controls,
    ''' so releasing over any of them stops the drag.
    ''' </summary>
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        'Inicia o MouseDown

        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
#End Region


    ''' <summary>
    ''' Parameterless constructor, used by the designer. It neither builds nor shows a report.
    ''' </summary>
    Sub New()

        ' Esta chamada é exigida pelo designer.
        InitializeComponent()

        ' Adicione qualquer inicialização após a chamada InitializeComponent().

    End Sub
    ''' <summary>
    ''' Main entry point. The caller passes the data, labels and model, and construction itself
    ''' shows or prints the report. Optional arguments left out stay Nothing or 0: a missing _ds
    ''' makes report binding fail inside GerarRelatorio's error box, and modeloReport 0 selects
    ''' rptVendas1. _pathApp, LinhaConexao, _dini and _dtfim are accepted but not stored by the code
    ''' shown.
    ''' </summary>
    Public Sub New(ByVal _pathApp As String, ByVal _usuario As Loguin.Entidades.Key_Usuario, ByVal _DadosEmpresaLogada As Key.Entidades.Key_Empresa, ByVal LinhaConexao As String, _
                   ByVal _lblRotuloValue1 As String, ByVal _lblRotuloValue2 As String, ByVal _rotuloRelatorio As String, _
                   ByVal _Visualisar As Boolean, ByVal _referenteA As String, Optional ByVal _oListaEmailsdestino As ToolStripComboBox = Nothing, Optional ByVal _dtConfigGeral As DataTable = Nothing, Optional ByVal _dini As Date? = Nothing, Optional ByVal _dtfim As Date? = Nothing, Optional ByVal _ds As DataSet = Nothing, Optional ByVal modeloReport As Byte = 0)
        ' Every field GerarRelatorio reads is assigned before InitializeComponent and the report
        ' call, so the report code sees the caller's values.
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Visualisar = _Visualisar
        referenteA = _referenteA
        ' Replaces the default empty DataSet with the caller's, which may be Nothing when the
        ' argument is left out.
        ds = _ds
        Me.modelorpt = modeloReport
        Me.usuario = _usuario
        Me.DadosEmpresaLogada = _DadosEmpresaLogada
        ' The same combo box object is stored both as the destination list and as the address box.
        ' Until CrystalReportViewer1_Load swaps txtEmailpara for a toolbar combo, the two names
        ' point at one instance.
        Me.oListaEmailsdestino = _oListaEmailsdestino
        Me.txtEmailpara = _oListaEmailsdestino
        Me.dtConfigGeral = _dtConfigGeral
        ' Esta chamada é exigida pelo designer.
        InitializeComponent()
        ' Runs after InitializeComponent because it assigns CrystalReportViewer1, which the
        ' designer creates. In view mode the form ends up shown from inside its own constructor.
        GerarRelatorio()
    End Sub
    ''' <summary>
    ''' Chooses view or print from Visualisar. Any exception from report loading or binding, such as
    ''' a missing table in ds, is caught here and shown in an error box instead of reaching the
    ''' caller.
    ''' </summary>
    Sub GerarRelatorio()
        Try
            If Visualisar = True Then
                Visualizar()
            Else
                Imprimir()
            End If
        Catch ex As Exception
            ' Shows the exception message in a modal error box. The form then stays in whatever
            ' state binding reached.
            frmModalGlobal = New MetroMessageBox(Titulo:="Erro Inesperado", mensagem:=ex.Message, botao:=MetroMessageBox.botoes.OK, icone:=MetroMessageBox.ImageIcon.Error_Icon)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Builds and sends the email for the current report. It first resolves the sender, name,
    ''' subject and message: typed values come first, then configuration rows from dtConfigGeral,
    ''' then fixed text. It then makes sure the report PDF is in the attachment list and calls
    ''' CriarEmailUnidanfe. A success box appears only when that call returns True. Any exception
    ''' shows an error box instead.
    ''' </summary>
    Sub EnviarEmail()

        'Usando a Classe de emails :
        Dim enviouemail As Boolean = False
        Try

            Dim Email_rementente As String = ""
            Dim oFiltroconfig As New DataView
            ' One DataView over dtConfigGeral is reused for every lookup by changing RowFilter.
            ' Each lookup reads only the first matching row's Dados column.
            oFiltroconfig = New DataView(dtConfigGeral)
            ' Key 49 holds the default sender address.
            Dim oFilterString As String = "CHAVE = 49"
            oFiltroconfig.RowFilter = oFilterString
            If oFiltroconfig.Count > 0 Then
                Email_rementente = oFiltroconfig(0).Row("Dados").ToString
            End If

            Dim nomerementente As String = ""
            oFilterString = "CHAVE = 50"
            oFiltroconfig.RowFilter = oFilterString
            If oFiltroconfig.Count > 0 Then
                nomerementente = oFiltroconfig(0).Row("Dados").ToString
            End If
            ' A configured sender address is used only when the sender name under key 50 is also
            ' filled. For example, key 49 set with key 50 blank clears the address, and the fixed
            ' fallback below applies.
            If nomerementente.Trim = "" Then
                Email_rementente = ""
            End If

            ' An address already typed through obtbtnTrocar takes priority over configuration.
            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = Email_rementente.Trim
            End If
            ' Last step of the fallback chain, reached when neither typed input nor configuration
            ' gives an address.
            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = "arquivos@exemplo.example" 'Conta de email para quando todas as situações falharem. (mas é uma boa prática que o usuário mantenha seu próprio email em configurações, para que neste passe não seja necessário a interação com o cliente no envio do email)
            End If
            'Pego o emai do campo identificador
            Dim EmailUsado As String = ""
            ' Key 54 supplies the sender name used when none was typed. obtbtnTrocar reads the
            ' same key for the same purpose.
            oFilterString = "CHAVE = 54"
            oFiltroconfig.RowFilter = oFilterString
            If oFiltroconfig.Count > 0 Then
                EmailUsado = oFiltroconfig(0).Row("Dados").ToString
            End If

            ' A new email object is made on every send. Company data and the external executable
            ' path are passed straight from this form's public fields, which the caller sets.
            emailUD = New emailExt
            emailUD.DadosEmpresaLogada = Me.DadosEmpresaLogada
            emailUD.executavelUninfe = Me.executavelUninfe
            emailUD.EmailRemetente = Me.txtRemetente.Text
            ' A typed name wins. Otherwise key 54 is used, which may itself be blank.
            If txtNomeRemetente.Text.Trim = "" Then
                emailUD.NomeRemetente = EmailUsado
            Else
                emailUD.NomeRemetente = txtNomeRemetente.Text.Trim
            End If

            ' The object is assigned by reference, so the email object works on the same list the
            ' toolbar buttons edit.
            Me.emailUD.Destinatarios = oListaEmailsdestino
            ' Default subject is the processed report label plus ".pdf". It is processed with
            ' flags (True, False), while the file name below uses (True, True).
            If txtAssunto.Text.Trim = "" Then
                emailUD.Assunto = "Email do Documento : " & ExtencaoSolar.PreparaStringNFe(Me.rotuloRelatorio, True, False) & ".pdf"
            Else
                emailUD.Assunto = txtAssunto.Text.Trim
            End If
            ' Default body text, replaced by any message typed through obtbtnTrocar.
            Dim mensagem As String = "Este email foi enviado com conteúdo em anexo." & vbCrLf & "Favor Conferir o(s) anexo(s) e confirmar o recebimento deste email para que o mesmo sirva de protocolo para esta conversa."
            If txtMensagem.Text.Trim <> "" Then
                mensagem = txtMensagem.Text.Trim
            End If

            'processo de salvar em PDF
            Dim path As String = System.IO.Path.GetTempPath()
            ' The PDF goes to the user's temp folder and is named from rotuloRelatorio. Two
            ' reports with the same label therefore share one file path.
            Dim arquivoTemp As String = path & ExtencaoSolar.PreparaStringNFe(rotuloRelatorio, True, True) & ".pdf"


            ' The list can be Nothing only if it was cleared from outside. Recreating it keeps the
            ' Items accesses below from failing.
            If oListaArquivosAnexo Is Nothing Then
                oListaArquivosAnexo = New ToolStripComboBox
            End If
            ' With no attachments yet, any old file at the path is deleted first so ExportToDisk
            ' writes a fresh PDF. The path is then added as the first attachment.
            If Me.oListaArquivosAnexo.Items.Count = 0 Then
                If File.Exists(arquivoTemp) = True Then
                    File.Delete(arquivoTemp)
                End If

                ' These checks are not chained with ElseIf, but each model value matches at most
                ' one report, so at most one export runs. The pairings mirror Visualizar, for
                ' example 0 and 16 both export rptar1.
                If modelorpt = 0 Or modelorpt = 16 Then
                    rptar1.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 1 Then
                    rptar2.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                ' Model 18 shares rptVendas3 with model 2, matching the pairing used when the
                ' report was built.
                If modelorpt = 2 Or modelorpt = 18 Then
                    rptar3.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 3 Then
                    rptar4.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 4 Or modelorpt = 19 Then
                    rptar5.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 5 Then
                    rptar6.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 6 Then
                    rptar7.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 7 Then
                    rptar8.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 8 Or modelorpt = 21 Then
                    rptar9.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 9 Then
                    rptar10.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 10 Or modelorpt = 17 Then
                    rptar11.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 11 Then
                    rptar12.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 12 Then
                    rptar13.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 13 Then
                    rptar14.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 14 Or modelorpt = 15 Then
                    rptar15.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                ' Models 30 and 31 use the rptVendas15r variant, not rptVendas15.
                If modelorpt = 30 Or modelorpt = 31 Then
                    rptar15r.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                ' Models 50 to 53 each have their own report class, held in rptPerson1 to
                ' rptPerson4.
                If modelorpt = 50 Then
                    rptPerson1.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 51 Then
                    rptPerson2.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 52 Then
                    rptPerson3.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 53 Then
                    rptPerson4.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 20 Or modelorpt = 22 Then
                    rptar16.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 23 Then
                    rptar17.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 24 Or modelorpt = 26 Then
                    rptar18.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 25 Then
                    rptar19.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 27 Then
                    rptar20.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If
                If modelorpt = 28 Or modelorpt = 29 Then
                    rptSTec.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                End If

                ' The path is added even when no model branch above matched, in which case no
                ' export ran.
                Me.oListaArquivosAnexo.Items.Add(arquivoTemp)
            Else
                ' When other files are already attached, the report PDF is exported and added only
                ' if its path is not yet in the list. A second send with the same label reuses the
                ' file already on disk.
                If Me.oListaArquivosAnexo.Items.Contains(arquivoTemp) = False Then
                    ' In this branch the path is added before the export runs, and the existing
                    ' file is not deleted first.
                    Me.oListaArquivosAnexo.Items.Add(arquivoTemp)

                    If modelorpt = 0 Or modelorpt = 16 Then
                        rptar1.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 1 Then
                        rptar2.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 2 Or modelorpt = 18 Then
                        rptar3.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 3 Then
                        rptar4.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 4 Or modelorpt = 19 Then
                        rptar5.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 5 Then
                        rptar6.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 50 Then
                        rptPerson1.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 51 Then
                        rptPerson2.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 52 Then
                        rptPerson3.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 53 Then
                        rptPerson4.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 6 Then
                        rptar7.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 7 Then
                        rptar8.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 8 Or modelorpt = 21 Then
                        rptar9.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 9 Then
                        rptar10.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 10 Or modelorpt = 17 Then
                        rptar11.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 11 Then
                        rptar12.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 12 Then
                        rptar13.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 13 Then
                        rptar14.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 14 Or modelorpt = 15 Then
                        rptar15.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 30 Or modelorpt = 31 Then
                        rptar15r.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 20 Or modelorpt = 22 Then
                        rptar16.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 23 Then
                        rptar17.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 24 Or modelorpt = 26 Then
                        rptar18.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 25 Then
                        rptar19.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 27 Then
                        rptar20.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If
                    If modelorpt = 28 Or modelorpt = 29 Then
                        rptSTec.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                    End If

                End If
            End If
            'Pronto!!! esta preparado para registrar os anexos do email.
            emailUD.Anexo = Me.oListaArquivosAnexo
            ' Passes the configuration table, attachments and recipients, with a fixed description
            ' and the report file name. The Boolean result decides whether the success box appears
            ' in Finally.
            enviouemail = emailUD.CriarEmailUnidanfe(dtConfigGeral, oListaArquivosAnexo, oListaEmailsdestino, "Relatório de Vendas .", rotuloRelatorio & ".pdf", ".pdf", False, True)
        Catch ex As Exception
            ' Errors from export or sending land here. enviouemail stays False, so Finally shows
            ' no success message after this error box.
            frmModalGlobal = New MetroMessageBox(Titulo:="Erro ao processar o email.", mensagem:=ex.Message, botao:=MetroMessageBox.botoes.OK, icone:=MetroMessageBox.ImageIcon.Error_Icon)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs after both success and failure, but shows the confirmation only when
            ' CriarEmailUnidanfe returned True.
            If enviouemail = True Then
                frmModalGlobal = New MetroMessageBox(Titulo:="Tudo parece estar OK.", mensagem:="Seu email parece ter sido enviado com Sucesso.", botao:=MetroMessageBox.botoes.OK, icone:=MetroMessageBox.ImageIcon.Ok_Icon)
                frmModalGlobal.ShowDialog()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Fades the form in by stepping Opacity. i takes 0, 0.5 and 1.0, then 1.5 ends the loop
    ''' because it exceeds 1.1. That makes three steps with 2 ms sleeps on the UI thread, and
    ''' Refresh forces a repaint between them.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double = 0
        While i <= 1.1
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i += 0.5
        End While
    End Sub

    ''' <summary>
    ''' Centres the form on the primary screen. For example, a 1920x1080 screen and an 800x600 form
    ''' give Top = (1080-600)/2 = 240 and Left = (1920-800)/2 = 560. The division gives a Double,
    ''' which VB converts to Integer when it is assigned.
    ''' </summary>
    Public Sub CentralizaForm()
        ' centraliza o meu formulario na tela 
        Me.Top = (Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Fills the working area of the screen that holds the form's top-left corner. It is called
    ''' once from tm1_Tick after the fade-in.
    ''' </summary>
    Private Sub Maximizar()
        ' FromPoint picks the monitor containing Location. WorkingArea leaves out the taskbar, so
        ' the form does not cover it.
        Dim s As Screen = Screen.FromPoint(Me.Location)

        ' Only size and position change. WindowState stays Normal, so the form can still be
        ' dragged by the handlers above.
        Me.Size = s.WorkingArea.Size
        ' Point.Empty is (0,0) in desktop coordinates.
        Me.Location = Point.Empty
    End Sub
    ''' <summary>
    ''' Builds the report for modelorpt, binds the DataSet tables, puts it in the viewer and shows
    ''' the form. Models 0–6, 12, 13, 16, 18 and 19 read dtVendas. Models 7–11, 14, 15, 17, 20–27,
    ''' 30, 31 and 50–53 read dtProdutosVendas into the report's dtVendas table. Models 28 and 29
    ''' use dtServicosTecnico. Any other value matches no branch, and the viewer is refreshed with
    ''' no report source.
    ''' </summary>
    Private Sub Visualizar()
        'definir os parametros
        If modelorpt = 0 Or modelorpt = 16 Then
            ' A new report instance is made on every call, and the field keeps it so EnviarEmail
            ' can export the same object later.
            rptar1 = New rptVendas1
            ' Loads the report definition before its Database tables are touched, so the table
            ' names below resolve.
            rptar1.Load()
            ' SetDataSource binds by table name, so the report table and ds.Tables entry must both
            ' exist. A missing ds table gives Nothing here, and the exception lands in
            ' GerarRelatorio's error box.
            rptar1.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            ' These early models take the summary table dtVendas. From model 7 onward, the same
            ' report table is fed from dtProdutosVendas instead.
            rptar1.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar1.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            ' Setting ReportSource lets the viewer render this instance. Only one branch runs, so
            ' the viewer ends up with this report.
            CrystalReportViewer1.ReportSource = rptar1
        End If
        ' Model 1 uses the class named rptVendas2rpt, held in rptar2.
        If modelorpt = 1 Then
            rptar2 = New rptVendas2rpt
            rptar2.Load()
            rptar2.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar2.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar2.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar2
        End If
        If modelorpt = 2 Or modelorpt = 18 Then
            rptar3 = New rptVendas3
            rptar3.Load()
            rptar3.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar3.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar3.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar3
        End If
        If modelorpt = 3 Then
            rptar4 = New rptVendas4
            rptar4.Load()
            rptar4.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar4.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar4.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar4
        End If

        If modelorpt = 4 Or modelorpt = 19 Then
            rptar5 = New rptVendas5
            rptar5.Load()
            rptar5.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar5.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar5.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar5
        End If
        If modelorpt = 5 Then
            rptar6 = New rptVendas6
            rptar6.Load()
            rptar6.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar6.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar6.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar6
        End If
        If modelorpt = 6 Then
            rptar7 = New rptVendas7
            rptar7.Load()
            rptar7.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar7.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar7.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar7
        End If
        If modelorpt = 7 Then
            rptar8 = New rptVendas8
            rptar8.Load()
            rptar8.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            ' The report's table is still named dtVendas, but its rows come from the dataset's
            ' dtProdutosVendas. The report's table name and the DataSet table name need not match.
            rptar8.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar8.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar8
        End If
        If modelorpt = 8 Or modelorpt = 21 Then
            rptar9 = New rptVendas9
            rptar9.Load()
            rptar9.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar9.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar9.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar9
        End If
        If modelorpt = 9 Then
            rptar10 = New rptVendas10
            rptar10.Load()
            rptar10.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar10.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar10.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar10
        End If
        If modelorpt = 10 Or modelorpt = 17 Then
            rptar11 = New rptVendas11
            rptar11.Load()
            rptar11.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar11.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar11.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar11
        End If
        If modelorpt = 11 Then
            rptar12 = New rptVendas12
            rptar12.Load()
            rptar12.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar12.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar12.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar12
        End If
        If modelorpt = 12 Then
            rptar13 = New rptVendas13
            rptar13.Load()
            rptar13.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar13.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar13.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar13
        End If
        If modelorpt = 13 Then
            rptar14 = New rptVendas14
            rptar14.Load()
            rptar14.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar14.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar14.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar14
        End If
        If modelorpt = 14 Or modelorpt = 15 Then
            rptar15 = New rptVendas15
            rptar15.Load()
            rptar15.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar15.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar15.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar15
        End If
        If modelorpt = 30 Or modelorpt = 31 Then
            rptar15r = New rptVendas15r
            rptar15r.Load()
            rptar15r.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar15r.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar15r.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar15r
        End If
        If modelorpt = 20 Or modelorpt = 22 Then
            rptar16 = New rptVendas16
            rptar16.Load()
            rptar16.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar16.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar16.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar16
        End If

        If modelorpt = 23 Then
            rptar17 = New rptVendas17
            rptar17.Load()
            rptar17.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar17.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar17.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar17
        End If
        If modelorpt = 24 Or modelorpt = 26 Then
            rptar18 = New rptVendas18
            rptar18.Load()
            rptar18.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar18.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar18.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar18
        End If

        If modelorpt = 25 Then
            rptar19 = New rptVendas19
            rptar19.Load()
            rptar19.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar19.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar19.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar19
        End If
        If modelorpt = 27 Then
            rptar20 = New rptVendas20
            rptar20.Load()
            rptar20.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar20.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar20.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar20
        End If

        If modelorpt = 28 Or modelorpt = 29 Then
            Me.rptSTec = New rptServicosTecnico
            rptSTec.Load()
            rptSTec.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            ' The technical-services report has its own dtServicosTecnico table in place of
            ' dtVendas, so its DataSet must contain that table.
            rptSTec.Database.Tables("dtServicosTecnico").SetDataSource(ds.Tables("dtServicosTecnico"))

            rptSTec.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptSTec
        End If

        If modelorpt = 50 Then
            rptPerson1 = New rptVendas50
            rptPerson1.Load()
            rptPerson1.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptPerson1.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptPerson1.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptPerson1
        End If
        If modelorpt = 51 Then
            rptPerson2 = New rptVendas51
            rptPerson2.Load()
            rptPerson2.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptPerson2.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptPerson2.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptPerson2
        End If

        If modelorpt = 52 Then
            rptPerson3 = New rptVendas52
            rptPerson3.Load()
            rptPerson3.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptPerson3.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptPerson3.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptPerson3
        End If

        If modelorpt = 53 Then
            rptPerson4 = New rptVendas53
            rptPerson4.Load()
            rptPerson4.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptPerson4.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptPerson4.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptPerson4
        End If
     

        ' Refresh makes the viewer render the newly assigned source.
        CrystalReportViewer1.Refresh()

        ' Show is called from inside the constructor path. The caller gets an already visible form
        ' in view mode.
        Me.Show()

    End Sub

    ''' <summary>
    ''' Same model selection and table binding as Visualizar, but it ends by printing through the
    ''' viewer instead of showing the form. The report object is still kept in its field, and the
    ''' form is not shown by this method.
    ''' </summary>
    Private Sub Imprimir()
        'definir os parametros
        If modelorpt = 0 Or modelorpt = 16 Then
            rptar1 = New rptVendas1
            rptar1.Load()
            rptar1.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar1.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar1.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar1
        End If
        If modelorpt = 1 Then
            rptar2 = New rptVendas2rpt
            rptar2.Load()
            rptar2.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar2.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar2.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar2
        End If
        If modelorpt = 2 Or modelorpt = 18 Then
            rptar3 = New rptVendas3
            rptar3.Load()
            rptar3.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar3.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar3.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar3
        End If
        If modelorpt = 3 Then
            rptar4 = New rptVendas4
            rptar4.Load()
            rptar4.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar4.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar4.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar4
        End If

        If modelorpt = 4 Or modelorpt = 19 Then
            rptar5 = New rptVendas5
            rptar5.Load()
            rptar5.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar5.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar5.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar5
        End If
        If modelorpt = 5 Then
            rptar6 = New rptVendas6
            rptar6.Load()
            rptar6.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar6.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar6.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar6
        End If
        If modelorpt = 6 Then
            rptar7 = New rptVendas7
            rptar7.Load()
            rptar7.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar7.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar7.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar7
        End If
        If modelorpt = 7 Then
            rptar8 = New rptVendas8
            rptar8.Load()
            rptar8.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar8.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar8.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar8
        End If
        If modelorpt = 8 Or modelorpt = 21 Then
            rptar9 = New rptVendas9
            rptar9.Load()
            rptar9.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar9.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar9.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar9
        End If
        If modelorpt = 9 Then
            rptar10 = New rptVendas10
            rptar10.Load()
            rptar10.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar10.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar10.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar10
        End If
        If modelorpt = 10 Or modelorpt = 17 Then
            rptar11 = New rptVendas11
            rptar11.Load()
            rptar11.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar11.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar11.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar11
        End If
        If modelorpt = 11 Then
            rptar12 = New rptVendas12
            rptar12.Load()
            rptar12.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar12.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar12.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar12
        End If
        If modelorpt = 12 Then
            rptar13 = New rptVendas13
            rptar13.Load()
            rptar13.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar13.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar13.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar13
        End If
        If modelorpt = 13 Then
            rptar14 = New rptVendas14
            rptar14.Load()
            rptar14.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar14.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtVendas"))

            rptar14.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar14
        End If
        If modelorpt = 14 Or modelorpt = 15 Then
            rptar15 = New rptVendas15
            rptar15.Load()
            rptar15.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar15.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar15.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar15
        End If
        If modelorpt = 30 Or modelorpt = 31 Then
            rptar15r = New rptVendas15r
            rptar15r.Load()
            rptar15r.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar15r.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar15r.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar15r
        End If
        If modelorpt = 20 Or modelorpt = 22 Then
            rptar16 = New rptVendas16
            rptar16.Load()
            rptar16.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar16.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar16.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar16
        End If

        If modelorpt = 23 Then
            rptar17 = New rptVendas17
            rptar17.Load()
            rptar17.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar17.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar17.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar17
        End If
        If modelorpt = 24 Or modelorpt = 26 Then
            rptar18 = New rptVendas18
            rptar18.Load()
            rptar18.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar18.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar18.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar18
        End If

        If modelorpt = 25 Then
            rptar19 = New rptVendas19
            rptar19.Load()
            rptar19.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar19.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar19.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar19
        End If
        If modelorpt = 27 Then
            rptar20 = New rptVendas20
            rptar20.Load()
            rptar20.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptar20.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptar20.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptar20
        End If

        If modelorpt = 28 Or modelorpt = 29 Then
            Me.rptSTec = New rptServicosTecnico
            rptSTec.Load()
            rptSTec.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptSTec.Database.Tables("dtServicosTecnico").SetDataSource(ds.Tables("dtServicosTecnico"))

            rptSTec.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptSTec
        End If

        If modelorpt = 50 Then
            rptPerson1 = New rptVendas50
            rptPerson1.Load()
            rptPerson1.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptPerson1.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptPerson1.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptPerson1
        End If
        If modelorpt = 51 Then
            rptPerson2 = New rptVendas51
            rptPerson2.Load()
            rptPerson2.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptPerson2.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptPerson2.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptPerson2
        End If

        If modelorpt = 52 Then
            rptPerson3 = New rptVendas52
            rptPerson3.Load()
            rptPerson3.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptPerson3.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptPerson3.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptPerson3
        End If

        If modelorpt = 53 Then
            rptPerson4 = New rptVendas53
            rptPerson4.Load()
            rptPerson4.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            rptPerson4.Database.Tables("dtVendas").SetDataSource(ds.Tables("dtProdutosVendas"))

            rptPerson4.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = rptPerson4
        End If
      
        ' Refresh runs before printing so the viewer uses the newly assigned report source.
        CrystalReportViewer1.Refresh()

        ' Prints the bound report through the viewer's own print routine.
        CrystalReportViewer1.PrintReport()
    End Sub
    ''' <summary>
    ''' Fills the labels and starts the timer that fades in and maximizes the form. Runs when the
    ''' form is first shown: at the end of Visualizar in view mode, or whenever the caller shows the
    ''' form after printing.
    ''' </summary>
    Private Sub frmPrinterAR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Turns off the WinForms check for controls touched from other threads.
        CheckForIllegalCrossThreadCalls = False


        ' Appends the user number to the label's designer text. A Nothing usuario throws here,
        ' before the version label is set.
        lblUsuario.Text += Me.usuario.NUsuario.ToString

        ' The company part is read inside Try. If DadosEmpresaLogada is Nothing, the Catch writes
        ' the version alone.
        Try
            Dim ver As System.Version
            ver = My.Application.Info.Version
            ' Version comes from the executing assembly, followed by the company's CGC and Fant
            ' fields.
            lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly.GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            ' Fallback text without company data.
            lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly.GetName().Version.ToString
        End Try

        ' Caption is the two constructor labels joined by two spaces.
        lblRotulo.Text = lblRotuloValue1 & "  " & lblRotuloValue2


        ' The fade-in and maximize run from the timer's first tick, not here.
        tm1.Enabled = True ' timer para iniciar o fade in.

    End Sub
    'Carrega a barra de ferramentas para emails.
    Private Sub obtbtnTrocar(sender As System.Object, e As System.EventArgs)

        ' Asks the user for sender, name, subject and message through four input boxes, filling
        ' the fields EnviarEmail reads. Name, subject and message fall back to configuration keys
        ' 54, 55 and 56 when left blank. An invalid sender address stops the sequence before the
        ' other prompts appear.
        Dim oFiltroconfig As New DataView
        oFiltroconfig = New DataView(dtConfigGeral)
        Dim oFilterString As String
        'Pego o emai do campo identificador
        Dim EmailUsado As String
        ' Each lookup reuses the DataView with a new RowFilter. A variable whose key is missing
        ' stays Nothing, and the messages and assignments below then use Nothing.
        oFilterString = "CHAVE = 54"
        oFiltroconfig.RowFilter = oFilterString
        If oFiltroconfig.Count > 0 Then
            EmailUsado = oFiltroconfig(0).Row("Dados").ToString
        End If
        'Pego o ASSUNTO
        Dim ASSUNTO As String
        ' Key 55 supplies the default subject.
        oFilterString = "CHAVE = 55"
        oFiltroconfig.RowFilter = oFilterString
        If oFiltroconfig.Count > 0 Then
            ASSUNTO = oFiltroconfig(0).Row("Dados").ToString
        End If
        'Pego a MSG
        Dim MSG As String
        ' Key 56 supplies the default message body.
        oFilterString = "CHAVE = 56"
        oFiltroconfig.RowFilter = oFilterString
        If oFiltroconfig.Count > 0 Then
            MSG = oFiltroconfig(0).Row("Dados").ToString
        End If

        'Carrega o email rementente: 
        frmModalGlobalImput = New MetroImputBox(Titulo:="Informe o Email do ", tituloBold:=" REMETENTE.")
        ' The typed value is read back from the input form's Text after it closes.
        frmModalGlobalImput.ShowDialog()
        ' A blank answer leaves any earlier sender untouched. EnviarEmail then applies its own
        ' configured or fixed fallback.
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtRemetente.Text = frmModalGlobalImput.Text.Trim
            ' The address is stored before it is validated, so an invalid one stays in
            ' txtRemetente after the error box.
            If ExtencaoSolar.ValidaEmail(txtRemetente.Text.ToString.Trim) = False Then
                frmModalGlobal = New MetroMessageBox(Titulo:="Dados incorretos !!!.", mensagem:="Este não é um email Válido.", botao:=MetroMessageBox.botoes.OK, icone:=MetroMessageBox.ImageIcon.Error_Icon)
                frmModalGlobal.ShowDialog()
                ' Stops here, so name, subject and message are not asked after an invalid address.
                Exit Sub
            End If
        End If

        'Carrega o nome do remetente: 
        frmModalGlobalImput = New MetroImputBox(Titulo:="Informe o NOME de ", tituloBold:=" QUEM ESTÁ ENVIANDO.")
        ' A blank answer keeps any name already set, and only an empty field gets the key 54
        ' value.
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtNomeRemetente.Text = frmModalGlobalImput.Text.Trim
        Else
            ' The user is told which value replaces the blank name before it is written.
            If txtNomeRemetente.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox(Titulo:="O sistema decidirá por você !!!.", mensagem:="Você poderia ter digitado neste campo SEU NOME." & vbCrLf & "O sistema atribuirá o nome : " & EmailUsado, botao:=MetroMessageBox.botoes.OK, icone:=MetroMessageBox.ImageIcon.Info_Icon)
                frmModalGlobal.ShowDialog()
                txtNomeRemetente.Text = EmailUsado
            End If
        End If

        'Carrega o assunto do email: 
        frmModalGlobalImput = New MetroImputBox(Titulo:="Informe o ASSUNTO do ", tituloBold:=" EMAIL.")
        ' Subject follows the same rule: typed text, then any existing subject, then key 55.
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtAssunto.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtAssunto.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox(Titulo:="O sistema decidirá por você !!!.", mensagem:="Você poderia ter digitado neste campo UM ASSUNTO." & vbCrLf & "O sistema atribuirá o valor : " & ASSUNTO, botao:=MetroMessageBox.botoes.OK, icone:=MetroMessageBox.ImageIcon.Info_Icon)
                frmModalGlobal.ShowDialog()
                txtAssunto.Text = ASSUNTO
            End If
        End If

        'Carrega a mensagem do email: 
        frmModalGlobalImput = New MetroImputBox(Titulo:="Diga do que se trata este ", tituloBold:=" EMAIL.")
        ' Message follows the same rule, with key 56 as the default.
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtMensagem.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtMensagem.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox(Titulo:="O sistema decidirá por você !!!.", mensagem:="Você poderia ter digitado neste campo UMA MENSAGEM para quem vai receber o email." & vbCrLf & "O sistema atribuirá o valor : " & MSG, botao:=MetroMessageBox.botoes.OK, icone:=MetroMessageBox.ImageIcon.Info_Icon)
                frmModalGlobal.ShowDialog()
                txtMensagem.Text = MSG
            End If
        End If

    End Sub
    ''' <summary>
    ''' Handler for the add-address button. It adds the typed address to the toolbar combo and to
    ''' the destination list when ValidaEmail accepts it.
    ''' </summary>
    Private Sub obtnadd(sender As System.Object, e As System.EventArgs)
        ' Recreates the destination list if the constructor received none, so Items can be used
        ' below.
        If Me.oListaEmailsdestino Is Nothing Then
            Me.oListaEmailsdestino = New ToolStripComboBox
        End If
        'Verifica se um email válido foi informado:
        If ExtencaoSolar.ValidaEmail(txtEmailpara.Text.Trim) = True Then
            ' The combo gets the text with no duplicate check, so pressing add twice lists the
            ' address twice there.
            Me.txtEmailpara.Items.Add(txtEmailpara.Text)
            If Me.oListaEmailsdestino.Items.Contains(txtEmailpara.Text.Trim) = False Then
                Me.oListaEmailsdestino.Items.Add(txtEmailpara.Text.Trim)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handler for the browse button. The chosen file becomes the current attachment text and is
    ''' added to both the attachment list and the combo if not already listed.
    ''' </summary>
    Private Sub obtnFindAnexos(sender As System.Object, e As System.EventArgs)
        With New OpenFileDialog
            .Title = "Selecione qualquer documento."

            ' Any result except Cancel counts as a choice.
            If .ShowDialog() <> DialogResult.Cancel Then
                Me.txtAnexos.Text = .FileName

                ' Duplicate check against the full path already in the attachment list.
                If Me.oListaArquivosAnexo.Items.Contains(txtAnexos.Text) = False Then
                    'Aqui deve-se preencher, primeiro a itemCombobox:

                    Me.oListaArquivosAnexo.Items.Add(txtAnexos.Text)

                    ' The combo gets the same path, keeping the two lists in step for
                    ' obtnremoveAN.
                    Me.txtAnexos.Items.Add(.FileName)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Removes the address shown in the combo from both lists. If the combo ends up empty, the
    ''' destination list is cleared as well, so the two do not drift apart. Errors are swallowed.
    ''' </summary>
    Private Sub obttnremove(sender As System.Object, e As System.EventArgs)
        Try
            Me.txtEmailpara.Items.Remove(txtEmailpara.Text)
            Me.oListaEmailsdestino.Items.Remove(txtEmailpara.Text)
            ' Clears the destination list when the combo is empty, including entries that reached
            ' it under a slightly different text (for example a trimmed copy).
            If txtEmailpara.Items.Count = 0 Then
                Me.oListaEmailsdestino.Items.Clear()
            End If
        Catch ex As Exception

        End Try
    End Sub
   
    ''' <summary>
    ''' Handles the form's own KeyDown. On Enter it adds a valid typed address to both lists, with
    ''' no duplicate check on either list, unlike obtnadd.
    ''' </summary>
    Private Sub txtEmailpara_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ExtencaoSolar.ValidaEmail(txtEmailpara.Text.Trim) = True Then
                If Me.oListaEmailsdestino Is Nothing Then
                    Me.oListaEmailsdestino = New ToolStripComboBox
                End If
                ' This adds the untrimmed text to both lists, while obtnadd adds the trimmed one
                ' to the destination list.
                txtEmailpara.Items.Add(txtEmailpara.Text)
                Me.oListaEmailsdestino.Items.Add(txtEmailpara.Text)
            End If
        End If
    End Sub
 
    ''' <summary>
    ''' Handler for the add-attachment button. It adds the path typed in the combo to both lists,
    ''' only when the untrimmed text is not already in the attachment list.
    ''' </summary>
    Private Sub obttnaddAN(sender As System.Object, e As System.EventArgs)
        If Me.oListaArquivosAnexo Is Nothing Then
            Me.oListaArquivosAnexo = New ToolStripComboBox
        End If
        ' The check uses the untrimmed text while the list stores the trimmed one. For example,
        ' "x.pdf " passes the check even when "x.pdf" is already stored.
        If Me.oListaArquivosAnexo.Items.Contains(txtAnexos.Text) = False Then
            txtAnexos.Items.Add(txtAnexos.Text)
            Me.oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
        End If
    End Sub
    ''' <summary>
    ''' Removes the current attachment text from both lists. Errors are ignored.
    ''' </summary>
    Private Sub obtnremoveAN(sender As System.Object, e As System.EventArgs)
        Try
            txtAnexos.Items.Remove(txtAnexos.Text)
            Me.oListaArquivosAnexo.Items.Remove(txtAnexos.Text)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Also attached to the form's KeyDown. One Enter therefore runs both this handler and
    ''' txtEmailpara_KeyDown, and each checks its own combo text.
    ''' </summary>
    Private Sub txtAnexos_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtAnexos.Text.Trim <> "" Then
                If Me.oListaArquivosAnexo Is Nothing Then
                    Me.oListaArquivosAnexo = New ToolStripComboBox
                End If
                ' Same duplicate rule as obttnaddAN: untrimmed text for the check, trimmed text
                ' stored.
                If Me.oListaArquivosAnexo.Items.Contains(txtAnexos.Text) = False Then
                    txtAnexos.Items.Add(txtAnexos.Text)
                    Me.oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared click handler that branches on the type of the item clicked. The send button (a
    ''' ToolStripButton) leads to EnviarEmail, and the link label opens its address.
    ''' </summary>
    Private Sub DoWork(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ToolStripButton Then
            ' The guard counts items in the address combo, not in oListaEmailsdestino, so at least
            ' one address must be in the combo before sending.
            If txtEmailpara.Items.Count = 0 Then
                frmModalGlobal = New MetroMessageBox(Titulo:="Temos um problema.", mensagem:="Não existem destinatários de email nesta solicitação, logo não será possível prosseguir.", botao:=MetroMessageBox.botoes.OK, icone:=MetroMessageBox.ImageIcon.Error_Icon)
                frmModalGlobal.ShowDialog()
            Else
                EnviarEmail()
            End If
        ElseIf TypeOf sender Is ToolStripLabel Then
            ' Process.Start hands the address to the shell, which opens it in the default browser.
            System.Diagnostics.Process.Start("https://www.exemplo.example")
        End If
    End Sub

    ''' <summary>
    ''' When the viewer loads, adds the email and attachment controls to its toolbar and wires their
    ''' handlers. It then copies any addresses passed to the constructor into the new address combo.
    ''' </summary>
    Private Sub CrystalReportViewer1_Load(sender As System.Object, e As System.EventArgs) Handles CrystalReportViewer1.Load
        Dim ctrl As Control
        ' Looks through the viewer's child controls for its toolbar. Nothing is added if no
        ' ToolStrip is found.
        For Each ctrl In CrystalReportViewer1.Controls
            ' Only the first ToolStrip found is extended, and Exit For ends the search.
            If TypeOf ctrl Is ToolStrip Then
                Dim ts As ToolStrip = DirectCast(ctrl, ToolStrip)

                Dim mail_send As New ToolStripButton
                mail_send.Image = My.Resources.mail_send
                mail_send.ImageAlign = ContentAlignment.MiddleLeft
                mail_send.TextAlign = ContentAlignment.MiddleRight
                mail_send.Text = "Enviar Email"
                ts.Items.Add(mail_send)

                ' Replaces the txtEmailpara field with a new combo placed on the toolbar. From
                ' here on it no longer points at the list passed to the constructor.
                txtEmailpara = New ToolStripComboBox
                txtEmailpara.Size = New Drawing.Size(198, 20)
                ts.Items.Add(txtEmailpara)

                Dim addEmail As New ToolStripButton
                addEmail.Image = My.Resources.add16Preto
                addEmail.ImageAlign = ContentAlignment.MiddleLeft
                addEmail.TextAlign = ContentAlignment.MiddleRight
                addEmail.ToolTipText = "Adicionar Email"
                ts.Items.Add(addEmail)

                Dim removeEmail As New ToolStripButton
                removeEmail.Image = My.Resources.lixeira16Preto
                removeEmail.ImageAlign = ContentAlignment.MiddleLeft
                removeEmail.TextAlign = ContentAlignment.MiddleRight
                removeEmail.ToolTipText = "Remover Email"
                ts.Items.Add(removeEmail)


                'Item comboBox
                txtAnexos = New ToolStripComboBox
                ' The attachment combo is likewise recreated and placed on the toolbar, replacing
                ' the field's earlier instance.
                txtAnexos.Size = New Drawing.Size(198, 20)
                ts.Items.Add(txtAnexos)

                Dim adicionarAnexo As New ToolStripButton
                adicionarAnexo.Image = My.Resources.buscarAnexosPastaPreto16
                adicionarAnexo.ImageAlign = ContentAlignment.MiddleLeft
                adicionarAnexo.TextAlign = ContentAlignment.MiddleRight
                adicionarAnexo.ToolTipText = "Adicionar mais Anexos"
                ts.Items.Add(adicionarAnexo)

                Dim addAnexo As New ToolStripButton
                addAnexo.Image = My.Resources.anexopreto16
                addAnexo.ImageAlign = ContentAlignment.MiddleLeft
                addAnexo.TextAlign = ContentAlignment.MiddleRight
                addAnexo.ToolTipText = "Adicionar Anexos"
                ts.Items.Add(addAnexo)
                'removerAnexo
                Dim removerAnexo As New ToolStripButton
                removerAnexo.Image = My.Resources.lixeira16Preto
                removerAnexo.ImageAlign = ContentAlignment.MiddleLeft
                removerAnexo.TextAlign = ContentAlignment.MiddleRight
                removerAnexo.ToolTipText = "Remover Anexos"
                ts.Items.Add(removerAnexo)

                'Link:

                Dim oSolarLink As New ToolStripLabel
                oSolarLink.Text = "https://www.exemplo.example"
                oSolarLink.IsLink = True
                oSolarLink.Alignment = ToolStripItemAlignment.Right
                ts.Items.Add(oSolarLink)

                ' Handlers are attached in code because these items are created at run time and do
                ' not exist for the designer's Handles clauses.
                AddHandler addEmail.Click, AddressOf Me.obtnadd
                AddHandler addAnexo.Click, AddressOf Me.obttnaddAN
                AddHandler removerAnexo.Click, AddressOf Me.obtnremoveAN
                AddHandler removeEmail.Click, AddressOf Me.obttnremove

                ' The send button and the link label share DoWork, which tells them apart by the
                ' sender's type.
                AddHandler mail_send.Click, AddressOf Me.DoWork
                AddHandler oSolarLink.Click, AddressOf Me.DoWork

                AddHandler adicionarAnexo.Click, AddressOf Me.obtnFindAnexos
                ' Stops after the first toolbar, so the items are added only once.
                Exit For
            End If
        Next

        ' Copies the constructor's addresses into the new combo so DoWork's non-empty check passes
        ' without re-entry.
        If oListaEmailsdestino IsNot Nothing Then
            If oListaEmailsdestino.Items.Count <> 0 Then
                For i As Integer = 0 To oListaEmailsdestino.Items.Count - 1
                    ' Only the entry at index 1 becomes the visible text. For example, [a, b, c]
                    ' shows b, and a single-entry list leaves the text empty.
                    If i = 1 Then
                        txtEmailpara.Text = CStr(oListaEmailsdestino.Items(i))
                    End If
                    txtEmailpara.Items.Add(oListaEmailsdestino.Items(i))

                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Disposes the form and forces a garbage collection.
    ''' </summary>
    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs)
        Me.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Close button. It closes the form through the normal closing path.
    ''' </summary>
    Private Sub NsControlButton1_Click_1(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Minimizes the window. It does not undo the size set by Maximizar.
    ''' </summary>
    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Second close button, same effect as NsControlButton1.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Second minimize button, same effect as NsControlButton2.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Runs once after Load enables the timer. It fades the form in and then sizes it to the
    ''' screen's working area.
    ''' </summary>
    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        ' Disables the timer first so later ticks do not repeat the fade and resize.
        tm1.Enabled = False
        ' Fade runs before Maximizar, so the opacity steps happen at the designer size and
        ' position.
        fade_in()
        Maximizar()
    End Sub
End Class
