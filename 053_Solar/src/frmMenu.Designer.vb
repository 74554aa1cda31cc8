Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.bkgInternet = New System.ComponentModel.BackgroundWorker()
        Me.BkgPegaHoraInternet = New System.ComponentModel.BackgroundWorker()
        Me.bkgDolar = New System.ComponentModel.BackgroundWorker()
        Me.BkgChaves = New System.ComponentModel.BackgroundWorker()
        Me.BackVencimento = New System.ComponentModel.BackgroundWorker()
        Me.bkgStatusUsuario = New System.ComponentModel.BackgroundWorker()
        Me.tmComandos = New System.Windows.Forms.Timer(Me.components)
        Me.BkgVerComandos = New System.ComponentModel.BackgroundWorker()
        Me.BkgAtualizaComando = New System.ComponentModel.BackgroundWorker()
        Me.BkgAtualizaTemviewerCliente = New System.ComponentModel.BackgroundWorker()
        Me.BagkPrint = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblResolucao = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkAtualizar = New System.Windows.Forms.CheckBox()
        Me.lblAvisoBloqueio = New System.Windows.Forms.Label()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.btnConfig = New System.Windows.Forms.Button()
        Me.btnAtualizar = New System.Windows.Forms.Button()
        Me.btnCustoProducao = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnMmAPagar = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.btnMmAreceber = New System.Windows.Forms.Button()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.btnSpedContribuicoes = New System.Windows.Forms.Button()
        Me.btnSpedFiscal = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.btnPedidoDeVendas = New System.Windows.Forms.Button()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.picBusca = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.picAtualizar = New System.Windows.Forms.PictureBox()
        Me.picAdicionarConexao = New System.Windows.Forms.PictureBox()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.btnRelVendas = New System.Windows.Forms.Button()
        Me.btnRelFinanceiro = New System.Windows.Forms.Button()
        Me.btnRelCompras = New System.Windows.Forms.Button()
        Me.btnRelCad = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.btnEtiqP = New System.Windows.Forms.Button()
        Me.btnFichaInd = New System.Windows.Forms.Button()
        Me.btnRequisicao = New System.Windows.Forms.Button()
        Me.btnEntradaNF = New System.Windows.Forms.Button()
        Me.btnMDe = New System.Windows.Forms.Button()
        Me.btnLiberacao = New System.Windows.Forms.Button()
        Me.btnSeguranca = New System.Windows.Forms.Button()
        Me.btnPDV = New System.Windows.Forms.Button()
        Me.btnConfiguracao = New System.Windows.Forms.Button()
        Me.btnRelatorios = New System.Windows.Forms.Button()
        Me.btnOrcamento = New System.Windows.Forms.Button()
        Me.btnVendas = New System.Windows.Forms.Button()
        Me.bntCompras = New System.Windows.Forms.Button()
        Me.btnEstoque = New System.Windows.Forms.Button()
        Me.btnFaturamento = New System.Windows.Forms.Button()
        Me.btnFinanceiro = New System.Windows.Forms.Button()
        Me.btnCadastros = New System.Windows.Forms.Button()
        Me.picCheckUser = New System.Windows.Forms.PictureBox()
        Me.pcChaveRemota = New System.Windows.Forms.PictureBox()
        Me.picChaveLocal = New System.Windows.Forms.PictureBox()
        Me.picStatus = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.btnFolha = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.btnCadCheques = New System.Windows.Forms.Button()
        Me.btnBancos = New System.Windows.Forms.Button()
        Me.btnProdutos = New System.Windows.Forms.Button()
        Me.btnPlanoDeContasGerencial = New System.Windows.Forms.Button()
        Me.btnST = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.btnCOI = New System.Windows.Forms.Button()
        Me.btnVeiculoCliente = New System.Windows.Forms.Button()
        Me.btnLocalFazenda = New System.Windows.Forms.Button()
        Me.btnFormaDeParcelamento = New System.Windows.Forms.Button()
        Me.btnCentrodeCustos = New System.Windows.Forms.Button()
        Me.btnCalcularPreco = New System.Windows.Forms.Button()
        Me.btnPDV3 = New System.Windows.Forms.Button()
        Me.btnPDV2 = New System.Windows.Forms.Button()
        Me.btnMDfe = New System.Windows.Forms.Button()
        Me.btnCte = New System.Windows.Forms.Button()
        Me.btnDownloadXML = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.picAtualizaDolar2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.btnApagar = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.btnImportarXML = New System.Windows.Forms.Button()
        Me.btnPrecoVenda = New System.Windows.Forms.Button()
        Me.btnCest = New System.Windows.Forms.Button()
        Me.btnIsentos = New System.Windows.Forms.Button()
        Me.btnNCM = New System.Windows.Forms.Button()
        Me.btnGSS = New System.Windows.Forms.Button()
        Me.btnContasRecebidas = New System.Windows.Forms.Button()
        Me.btnAreceber = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnBuscaAreceber = New System.Windows.Forms.Button()
        Me.btnBoletoAvulso = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.btnComparativoEntraES = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.btnRelVendasML = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.btnRContasPagas = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.btnGerencial1 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.btnSenso = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.btnAnversariantes = New System.Windows.Forms.Button()
        Me.picLogoEmpresa = New System.Windows.Forms.PictureBox()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.lblValidadeCertificado = New System.Windows.Forms.Label()
        Me.lblAvisoAtualizacao = New System.Windows.Forms.Label()
        Me.tmAlertaUsuario = New System.Windows.Forms.Timer(Me.components)
        Me.BkVerSeAtualizadorTaAtivo = New System.ComponentModel.BackgroundWorker()
        Me.btnEntrar = New System.Windows.Forms.Button()
        Me.pnLoguin = New System.Windows.Forms.GroupBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.bntTrocar = New System.Windows.Forms.Button()
        Me.lblSenhaExpira = New System.Windows.Forms.Label()
        Me.pictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtSenha = New Solar.Core.SolarTextBox_()
        Me.metroLabel3 = New System.Windows.Forms.Label()
        Me.txtNomeUsuario = New Solar.Core.SolarTextBox_()
        Me.metroLabel2 = New System.Windows.Forms.Label()
        Me.cboConexoes = New Solar.Core.SolarComboBox_()
        Me.metroLabel1 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.BackAvisos = New System.ComponentModel.BackgroundWorker()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Chart4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.BackSaberUsuario = New System.ComponentModel.BackgroundWorker()
        Me.pnAtalhos = New System.Windows.Forms.TableLayoutPanel()
        Me.tmVencimento = New System.Windows.Forms.Timer(Me.components)
        Me.tmChavesRemota = New System.Windows.Forms.Timer(Me.components)
        Me.bkgInternetSOLAR = New System.ComponentModel.BackgroundWorker()
        Me.tmXMLContador = New System.Windows.Forms.Timer(Me.components)
        Me.pnConfig = New Solar.Core.SolarPanel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.pnVendas = New Solar.Core.SolarPanel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.pnapagar = New Solar.Core.SolarPanel()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.lblapagar = New System.Windows.Forms.Label()
        Me.pncareceber = New Solar.Core.SolarPanel()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.lblCAreceber = New System.Windows.Forms.Label()
        Me.pnRelatorios = New Solar.Core.SolarPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnSubRelCadastros = New Solar.Core.SolarPanel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.pnCompras = New Solar.Core.SolarPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.pnFinanceiro = New Solar.Core.SolarPanel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pnSeguranca = New Solar.Core.SolarPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtBusca = New Solar.Core.SolarTextBox_()
        Me.pnMenu = New Solar.Core.SolarPanel()
        Me.picMenu = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSistemaExpira = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblAtualizacao = New System.Windows.Forms.Label()
        Me.picFotoUser = New System.Windows.Forms.PictureBox()
        Me.pnControl = New Solar.Core.SolarPanel()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.lblTextoSuperior = New Solar.Core.SolarLabel()
        Me.lblNomeUsuario = New Solar.Core.SolarLabel()
        Me.lblDepartamento = New Solar.Core.SolarLabel()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnEstoque = New Solar.Core.SolarPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnFaturamento = New Solar.Core.SolarPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MetroPanel5 = New Solar.Core.SolarPanel()
        Me.lstBusca = New Solar.Core.SolarListBoxImagens()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.lblDolar2 = New System.Windows.Forms.Label()
        Me.PrevisaoDoTempo1x = New Solar.Core.PrevisaoDoTempo()
        Me.pnSubFinanceiroAP = New Solar.Core.SolarPanel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.pnSubProdutos = New Solar.Core.SolarPanel()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnSubFinanceiroAR = New Solar.Core.SolarPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnSubRelCompras = New Solar.Core.SolarPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pnSubRelVendas = New Solar.Core.SolarPanel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.pnSubRelFinanceiro = New Solar.Core.SolarPanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.MetroPanel3 = New Solar.Core.SolarPanel()
        Me.PrevisaoDoTempo1 = New System.Windows.Forms.WebBrowser()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBusca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAtualizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAdicionarConexao, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCheckUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcChaveRemota, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChaveLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAtualizaDolar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogoEmpresa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnLoguin.SuspendLayout()
        CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnAtalhos.SuspendLayout()
        Me.pnConfig.SuspendLayout()
        Me.pnVendas.SuspendLayout()
        Me.pnapagar.SuspendLayout()
        Me.pncareceber.SuspendLayout()
        Me.pnRelatorios.SuspendLayout()
        Me.pnSubRelCadastros.SuspendLayout()
        Me.pnCompras.SuspendLayout()
        Me.pnFinanceiro.SuspendLayout()
        Me.pnSeguranca.SuspendLayout()
        Me.pnMenu.SuspendLayout()
        CType(Me.picMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        CType(Me.picFotoUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnControl.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.pnEstoque.SuspendLayout()
        Me.pnFaturamento.SuspendLayout()
        Me.MetroPanel5.SuspendLayout()
        Me.pnSubFinanceiroAP.SuspendLayout()
        Me.pnSubProdutos.SuspendLayout()
        Me.pnSubFinanceiroAR.SuspendLayout()
        Me.pnSubRelCompras.SuspendLayout()
        Me.pnSubRelVendas.SuspendLayout()
        Me.pnSubRelFinanceiro.SuspendLayout()
        Me.MetroPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 4000
        '
        'bkgInternet
        '
        Me.bkgInternet.WorkerReportsProgress = True
        Me.bkgInternet.WorkerSupportsCancellation = True
        '
        'BkgPegaHoraInternet
        '
        Me.BkgPegaHoraInternet.WorkerReportsProgress = True
        Me.BkgPegaHoraInternet.WorkerSupportsCancellation = True
        '
        'bkgDolar
        '
        Me.bkgDolar.WorkerReportsProgress = True
        Me.bkgDolar.WorkerSupportsCancellation = True
        '
        'BkgChaves
        '
        Me.BkgChaves.WorkerReportsProgress = True
        Me.BkgChaves.WorkerSupportsCancellation = True
        '
        'BackVencimento
        '
        Me.BackVencimento.WorkerReportsProgress = True
        Me.BackVencimento.WorkerSupportsCancellation = True
        '
        'bkgStatusUsuario
        '
        Me.bkgStatusUsuario.WorkerReportsProgress = True
        Me.bkgStatusUsuario.WorkerSupportsCancellation = True
        '
        'tmComandos
        '
        Me.tmComandos.Interval = 60000
        '
        'BkgVerComandos
        '
        Me.BkgVerComandos.WorkerReportsProgress = True
        Me.BkgVerComandos.WorkerSupportsCancellation = True
        '
        'BkgAtualizaComando
        '
        Me.BkgAtualizaComando.WorkerReportsProgress = True
        Me.BkgAtualizaComando.WorkerSupportsCancellation = True
        '
        'BkgAtualizaTemviewerCliente
        '
        Me.BkgAtualizaTemviewerCliente.WorkerReportsProgress = True
        Me.BkgAtualizaTemviewerCliente.WorkerSupportsCancellation = True
        '
        'BagkPrint
        '
        Me.BagkPrint.WorkerReportsProgress = True
        Me.BagkPrint.WorkerSupportsCancellation = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Red
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label21.Location = New System.Drawing.Point(149, 161)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(4, 26)
        Me.Label21.TabIndex = 78301
        Me.ToolTip1.SetToolTip(Me.Label21, "Campo de preenchimento Obrigatório")
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Red
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label22.Location = New System.Drawing.Point(149, 213)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(4, 26)
        Me.Label22.TabIndex = 78302
        Me.ToolTip1.SetToolTip(Me.Label22, "Campo de preenchimento Obrigatório")
        '
        'lblResolucao
        '
        Me.lblResolucao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblResolucao.AutoSize = True
        Me.lblResolucao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblResolucao.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.lblResolucao.ForeColor = System.Drawing.Color.Green
        Me.lblResolucao.Location = New System.Drawing.Point(621, 11)
        Me.lblResolucao.Name = "lblResolucao"
        Me.lblResolucao.Size = New System.Drawing.Size(0, 12)
        Me.lblResolucao.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.lblResolucao, "Resolução do Monitor")
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(798, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 12)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "©Todos os Direitos Reservados"
        Me.ToolTip1.SetToolTip(Me.Label3, "Duplo clique aqui Desativa o UAC do Windows.")
        '
        'chkAtualizar
        '
        Me.chkAtualizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAtualizar.AutoSize = True
        Me.chkAtualizar.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.chkAtualizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAtualizar.ForeColor = System.Drawing.Color.White
        Me.chkAtualizar.Location = New System.Drawing.Point(753, 39)
        Me.chkAtualizar.Name = "chkAtualizar"
        Me.chkAtualizar.Size = New System.Drawing.Size(136, 17)
        Me.chkAtualizar.TabIndex = 30
        Me.chkAtualizar.Text = "Receber Atualizações ?"
        Me.ToolTip1.SetToolTip(Me.chkAtualizar, resources.GetString("chkAtualizar.ToolTip"))
        Me.chkAtualizar.UseVisualStyleBackColor = False
        Me.chkAtualizar.Visible = False
        '
        'lblAvisoBloqueio
        '
        Me.lblAvisoBloqueio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAvisoBloqueio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAvisoBloqueio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvisoBloqueio.ForeColor = System.Drawing.Color.Red
        Me.lblAvisoBloqueio.Location = New System.Drawing.Point(3, 2)
        Me.lblAvisoBloqueio.Name = "lblAvisoBloqueio"
        Me.lblAvisoBloqueio.Size = New System.Drawing.Size(449, 67)
        Me.lblAvisoBloqueio.TabIndex = 15
        Me.lblAvisoBloqueio.Text = "."
        Me.lblAvisoBloqueio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblAvisoBloqueio, "Caso a mensagem neste campo tenha relação com vencimento do sistema." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clique aqui para Regi" & _
        "strar seu Sistema")
        '
        'PictureBox16
        '
        Me.PictureBox16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(768, 587)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(115, 68)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox16.TabIndex = 78202
        Me.PictureBox16.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox16, "Clique aqui para Enviar o MOVIMENTO de XML do MÊS para o email de Seu contador.")
        '
        'PictureBox15
        '
        Me.PictureBox15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
        Me.PictureBox15.Location = New System.Drawing.Point(768, 505)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(115, 78)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox15.TabIndex = 78201
        Me.PictureBox15.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox15, resources.GetString("PictureBox15.ToolTip"))
        '
        'Button29
        '
        Me.Button29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button29.AutoSize = True
        Me.Button29.BackColor = System.Drawing.Color.White
        Me.Button29.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button29.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button29.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button29.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button29.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button29.ForeColor = System.Drawing.Color.White
        Me.Button29.ImageIndex = 0
        Me.Button29.ImageList = Me.ImageList1
        Me.Button29.Location = New System.Drawing.Point(890, 633)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(150, 48)
        Me.Button29.TabIndex = 78200
        Me.Button29.Text = "Sped Contribuições"
        Me.Button29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button29, "Clique para Abrir o Gerador de Arquivos Digital Sped Contribuições")
        Me.Button29.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "efd.jpg")
        Me.ImageList1.Images.SetKeyName(1, "icms-ipi.jpg")
        '
        'Button30
        '
        Me.Button30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button30.AutoSize = True
        Me.Button30.BackColor = System.Drawing.Color.White
        Me.Button30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button30.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button30.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button30.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button30.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button30.ForeColor = System.Drawing.Color.White
        Me.Button30.ImageIndex = 1
        Me.Button30.ImageList = Me.ImageList1
        Me.Button30.Location = New System.Drawing.Point(890, 584)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(150, 48)
        Me.Button30.TabIndex = 78199
        Me.Button30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button30, "Clique para Abrir o Gerador de Arquivos Digital Sped Fiscal")
        Me.Button30.UseVisualStyleBackColor = False
        '
        'Button43
        '
        Me.Button43.AutoSize = True
        Me.Button43.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button43.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button43.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button43.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button43.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button43.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button43.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button43.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button43.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button43.ForeColor = System.Drawing.Color.White
        Me.Button43.Image = CType(resources.GetObject("Button43.Image"), System.Drawing.Image)
        Me.Button43.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button43.Location = New System.Drawing.Point(3, 109)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(223, 47)
        Me.Button43.TabIndex = 17
        Me.Button43.Text = "Permissões de Usuários"
        Me.Button43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button43, "Permissões de Usuários")
        Me.Button43.UseVisualStyleBackColor = False
        '
        'btnConfig
        '
        Me.btnConfig.AutoSize = True
        Me.btnConfig.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnConfig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnConfig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConfig.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnConfig.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnConfig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnConfig.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfig.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnConfig.ForeColor = System.Drawing.Color.White
        Me.btnConfig.Image = CType(resources.GetObject("btnConfig.Image"), System.Drawing.Image)
        Me.btnConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfig.Location = New System.Drawing.Point(2, 55)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(223, 47)
        Me.btnConfig.TabIndex = 16
        Me.btnConfig.Text = "Configurações do Sistema"
        Me.btnConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnConfig, "Configurações do Sistema")
        Me.btnConfig.UseVisualStyleBackColor = False
        '
        'btnAtualizar
        '
        Me.btnAtualizar.AutoSize = True
        Me.btnAtualizar.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnAtualizar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAtualizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAtualizar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnAtualizar.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAtualizar.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnAtualizar.ForeColor = System.Drawing.Color.White
        Me.btnAtualizar.Image = Global.Solar.My.Resources.Resources.atualizacaoBranco32
        Me.btnAtualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAtualizar.Location = New System.Drawing.Point(2, 2)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.Size = New System.Drawing.Size(223, 47)
        Me.btnAtualizar.TabIndex = 15
        Me.btnAtualizar.Text = "Buscar por Atualizações"
        Me.btnAtualizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAtualizar, "Atualizador Solar Sistemas")
        Me.btnAtualizar.UseVisualStyleBackColor = False
        '
        'btnCustoProducao
        '
        Me.btnCustoProducao.AutoSize = True
        Me.btnCustoProducao.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCustoProducao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCustoProducao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCustoProducao.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCustoProducao.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCustoProducao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCustoProducao.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnCustoProducao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustoProducao.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnCustoProducao.ForeColor = System.Drawing.Color.White
        Me.btnCustoProducao.Image = CType(resources.GetObject("btnCustoProducao.Image"), System.Drawing.Image)
        Me.btnCustoProducao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustoProducao.Location = New System.Drawing.Point(4, 264)
        Me.btnCustoProducao.Name = "btnCustoProducao"
        Me.btnCustoProducao.Size = New System.Drawing.Size(213, 47)
        Me.btnCustoProducao.TabIndex = 20
        Me.btnCustoProducao.Text = "Custo de Produção"
        Me.btnCustoProducao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCustoProducao, "Gerenciar ordens de Pagamento")
        Me.btnCustoProducao.UseVisualStyleBackColor = False
        '
        'Button47
        '
        Me.Button47.AutoSize = True
        Me.Button47.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button47.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button47.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button47.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button47.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button47.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button47.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button47.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button47.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button47.ForeColor = System.Drawing.Color.White
        Me.Button47.Image = CType(resources.GetObject("Button47.Image"), System.Drawing.Image)
        Me.Button47.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button47.Location = New System.Drawing.Point(4, 212)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(213, 47)
        Me.Button47.TabIndex = 19
        Me.Button47.Text = "Ordem de Pagamento"
        Me.Button47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button47, "Gerenciar ordens de Pagamento")
        Me.Button47.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button3.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = Global.Solar.My.Resources.Resources.fluxoFinanceiro32Branco
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(4, 157)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(213, 47)
        Me.Button3.TabIndex = 18
        Me.Button3.Text = "Fluxo Financeiro"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button3, "Gerenciar e Consolidar informações de Recebimentos e Pagamentos")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'btnMmAPagar
        '
        Me.btnMmAPagar.AutoSize = True
        Me.btnMmAPagar.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnMmAPagar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnMmAPagar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMmAPagar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnMmAPagar.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnMmAPagar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnMmAPagar.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnMmAPagar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMmAPagar.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnMmAPagar.ForeColor = System.Drawing.Color.White
        Me.btnMmAPagar.Image = Global.Solar.My.Resources.Resources.contasApagarePagas32Branco
        Me.btnMmAPagar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMmAPagar.Location = New System.Drawing.Point(4, 56)
        Me.btnMmAPagar.Name = "btnMmAPagar"
        Me.btnMmAPagar.Size = New System.Drawing.Size(213, 47)
        Me.btnMmAPagar.TabIndex = 17
        Me.btnMmAPagar.Text = "Contas a Pagar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " e Contas Pagas"
        Me.btnMmAPagar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnMmAPagar, "Menu de Contas a Receber e Contas Recebidas")
        Me.btnMmAPagar.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.AutoSize = True
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button9.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Image = Global.Solar.My.Resources.Resources.Recibo32Branco
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(4, 104)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(213, 47)
        Me.Button9.TabIndex = 16
        Me.Button9.Text = "Recibos"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button9, "Impressão de Recibos de Pagamento e Recebimentos")
        Me.Button9.UseVisualStyleBackColor = False
        '
        'btnMmAreceber
        '
        Me.btnMmAreceber.AutoSize = True
        Me.btnMmAreceber.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnMmAreceber.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnMmAreceber.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMmAreceber.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnMmAreceber.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnMmAreceber.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnMmAreceber.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnMmAreceber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMmAreceber.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnMmAreceber.ForeColor = System.Drawing.Color.White
        Me.btnMmAreceber.Image = Global.Solar.My.Resources.Resources.ContasAReceberBranco32
        Me.btnMmAreceber.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMmAreceber.Location = New System.Drawing.Point(4, 3)
        Me.btnMmAreceber.Name = "btnMmAreceber"
        Me.btnMmAreceber.Size = New System.Drawing.Size(213, 47)
        Me.btnMmAreceber.TabIndex = 15
        Me.btnMmAreceber.Text = "Contas a Receber" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e Contas Recebidas"
        Me.btnMmAreceber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnMmAreceber, "Menu de Contas a Receber e Contas Recebidas")
        Me.btnMmAreceber.UseVisualStyleBackColor = False
        '
        'PictureBox14
        '
        Me.PictureBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(890, 482)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(150, 40)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox14.TabIndex = 78198
        Me.PictureBox14.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox14, "Clique aqui para Solicitar Suporte pelo AnyDesk")
        '
        'Button50
        '
        Me.Button50.AutoSize = True
        Me.Button50.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button50.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button50.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button50.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button50.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button50.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button50.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button50.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button50.ForeColor = System.Drawing.Color.White
        Me.Button50.Image = Global.Solar.My.Resources.Resources.pedidodeVendas32Branco
        Me.Button50.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button50.Location = New System.Drawing.Point(6, 272)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(213, 47)
        Me.Button50.TabIndex = 20
        Me.Button50.Text = "Pedido de Compras"
        Me.Button50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button50, "Pedido de Vendas")
        Me.Button50.UseVisualStyleBackColor = False
        '
        'Button40
        '
        Me.Button40.AutoSize = True
        Me.Button40.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button40.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button40.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button40.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button40.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button40.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button40.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button40.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button40.ForeColor = System.Drawing.Color.White
        Me.Button40.Image = Global.Solar.My.Resources.Resources.os32branco
        Me.Button40.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button40.Location = New System.Drawing.Point(6, 102)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(213, 47)
        Me.Button40.TabIndex = 19
        Me.Button40.Text = "Ordem de Serviço"
        Me.Button40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button40, "O.S")
        Me.Button40.UseVisualStyleBackColor = False
        '
        'btnSpedContribuicoes
        '
        Me.btnSpedContribuicoes.AutoSize = True
        Me.btnSpedContribuicoes.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnSpedContribuicoes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSpedContribuicoes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSpedContribuicoes.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnSpedContribuicoes.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnSpedContribuicoes.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnSpedContribuicoes.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnSpedContribuicoes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpedContribuicoes.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnSpedContribuicoes.ForeColor = System.Drawing.Color.White
        Me.btnSpedContribuicoes.Image = Global.Solar.My.Resources.Resources.efd32
        Me.btnSpedContribuicoes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpedContribuicoes.Location = New System.Drawing.Point(6, 216)
        Me.btnSpedContribuicoes.Name = "btnSpedContribuicoes"
        Me.btnSpedContribuicoes.Size = New System.Drawing.Size(213, 47)
        Me.btnSpedContribuicoes.TabIndex = 18
        Me.btnSpedContribuicoes.Text = "Sped Contribuições"
        Me.btnSpedContribuicoes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSpedContribuicoes, "Clique para Abrir o Gerador de Arquivos Digital Sped Contribuições")
        Me.btnSpedContribuicoes.UseVisualStyleBackColor = False
        '
        'btnSpedFiscal
        '
        Me.btnSpedFiscal.AutoSize = True
        Me.btnSpedFiscal.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnSpedFiscal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSpedFiscal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSpedFiscal.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnSpedFiscal.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnSpedFiscal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnSpedFiscal.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnSpedFiscal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpedFiscal.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnSpedFiscal.ForeColor = System.Drawing.Color.White
        Me.btnSpedFiscal.Image = Global.Solar.My.Resources.Resources.spedbranco42
        Me.btnSpedFiscal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpedFiscal.Location = New System.Drawing.Point(3, 158)
        Me.btnSpedFiscal.Name = "btnSpedFiscal"
        Me.btnSpedFiscal.Size = New System.Drawing.Size(216, 50)
        Me.btnSpedFiscal.TabIndex = 17
        Me.btnSpedFiscal.Text = "Sped Fiscal"
        Me.btnSpedFiscal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSpedFiscal, "Clique para Abrir o Gerador de Arquivos Digital Sped Fiscal")
        Me.btnSpedFiscal.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.AutoSize = True
        Me.Button18.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button18.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button18.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button18.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button18.ForeColor = System.Drawing.Color.White
        Me.Button18.Image = Global.Solar.My.Resources.Resources.orcamento32Branco
        Me.Button18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button18.Location = New System.Drawing.Point(6, 48)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(213, 47)
        Me.Button18.TabIndex = 16
        Me.Button18.Text = "Orçamento"
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button18, "Orçamento / Proposta")
        Me.Button18.UseVisualStyleBackColor = False
        '
        'btnPedidoDeVendas
        '
        Me.btnPedidoDeVendas.AutoSize = True
        Me.btnPedidoDeVendas.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPedidoDeVendas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnPedidoDeVendas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPedidoDeVendas.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPedidoDeVendas.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnPedidoDeVendas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnPedidoDeVendas.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnPedidoDeVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPedidoDeVendas.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnPedidoDeVendas.ForeColor = System.Drawing.Color.White
        Me.btnPedidoDeVendas.Image = Global.Solar.My.Resources.Resources.pedidodeVendas32Branco
        Me.btnPedidoDeVendas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPedidoDeVendas.Location = New System.Drawing.Point(6, 3)
        Me.btnPedidoDeVendas.Name = "btnPedidoDeVendas"
        Me.btnPedidoDeVendas.Size = New System.Drawing.Size(213, 47)
        Me.btnPedidoDeVendas.TabIndex = 15
        Me.btnPedidoDeVendas.Text = "Pedido de Vendas"
        Me.btnPedidoDeVendas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPedidoDeVendas, "Pedido de Vendas")
        Me.btnPedidoDeVendas.UseVisualStyleBackColor = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Image = Global.Solar.My.Resources.Resources.Atualizar32cinza
        Me.PictureBox8.Location = New System.Drawing.Point(798, 64)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 15)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 78188
        Me.PictureBox8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox8, "Atualizar Gráfico" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O uso contínuo deste recurso pode gerar uma exceção.")
        Me.PictureBox8.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(890, 441)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(150, 40)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 78186
        Me.PictureBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Clique aqui para Solicitar Suporte pelo TeamviewerQS")
        '
        'picBusca
        '
        Me.picBusca.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBusca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBusca.Image = Global.Solar.My.Resources.Resources.filtro128preto
        Me.picBusca.Location = New System.Drawing.Point(1008, 63)
        Me.picBusca.Name = "picBusca"
        Me.picBusca.Size = New System.Drawing.Size(31, 25)
        Me.picBusca.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBusca.TabIndex = 35
        Me.picBusca.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picBusca, "Desconectar do Usuário Logado")
        Me.picBusca.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(889, 523)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(150, 36)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 50
        Me.PictureBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox5, resources.GetString("PictureBox5.ToolTip"))
        '
        'picAtualizar
        '
        Me.picAtualizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAtualizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picAtualizar.Image = Global.Solar.My.Resources.Resources.atualizarEmpresas128
        Me.picAtualizar.Location = New System.Drawing.Point(598, 96)
        Me.picAtualizar.Name = "picAtualizar"
        Me.picAtualizar.Size = New System.Drawing.Size(37, 26)
        Me.picAtualizar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAtualizar.TabIndex = 31
        Me.picAtualizar.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAtualizar, "Clique aqui para atualizar relação de empresas no Sistema.")
        '
        'picAdicionarConexao
        '
        Me.picAdicionarConexao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAdicionarConexao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picAdicionarConexao.Image = Global.Solar.My.Resources.Resources.adicionarConexao64
        Me.picAdicionarConexao.Location = New System.Drawing.Point(555, 96)
        Me.picAdicionarConexao.Name = "picAdicionarConexao"
        Me.picAdicionarConexao.Size = New System.Drawing.Size(37, 25)
        Me.picAdicionarConexao.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAdicionarConexao.TabIndex = 30
        Me.picAdicionarConexao.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAdicionarConexao, "Clique aqui para incluir novas Empresas no Sistema.")
        '
        'Button49
        '
        Me.Button49.AutoSize = True
        Me.Button49.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button49.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button49.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button49.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button49.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button49.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button49.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button49.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button49.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button49.ForeColor = System.Drawing.Color.White
        Me.Button49.Image = Global.Solar.My.Resources.Resources.baseline_dashboard_customize_white_36dp1
        Me.Button49.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button49.Location = New System.Drawing.Point(4, 216)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(213, 47)
        Me.Button49.TabIndex = 19
        Me.Button49.Text = "Relatórios Customizados"
        Me.Button49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button49, "Relatórios")
        Me.Button49.UseVisualStyleBackColor = False
        '
        'btnRelVendas
        '
        Me.btnRelVendas.AutoSize = True
        Me.btnRelVendas.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub

End Class
