Partial Class frmNFSe
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNFSe))
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnRepetir = New System.Windows.Forms.Button()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.nnTempo = New System.Windows.Forms.NumericUpDown()
        Me.txtCanceladas = New Solar.Core.SolarTextBox_()
        Me.txtTotalPeriodo = New Solar.Core.SolarTextBox_()
        Me.txtResultado = New Solar.Core.SolarTextBox_()
        Me.lstDados = New System.Windows.Forms.ListBox()
        Me.chkManterArquivoPastaRetorno = New System.Windows.Forms.CheckBox()
        Me.chkPergunta = New System.Windows.Forms.CheckBox()
        Me.txtCNAE = New Solar.Core.SolarTextBox_()
        Me.chkCofins = New System.Windows.Forms.CheckBox()
        Me.chkCalcPIS = New System.Windows.Forms.CheckBox()
        Me.txtTotalRetencoes = New Solar.Core.SolarTextBox_()
        Me.txtValorPis = New Solar.Core.SolarTextBox_()
        Me.txtValorCofins = New Solar.Core.SolarTextBox_()
        Me.txtValorInss = New Solar.Core.SolarTextBox_()
        Me.txtValorIr = New Solar.Core.SolarTextBox_()
        Me.txtValorCsll = New Solar.Core.SolarTextBox_()
        Me.txtAliquota = New Solar.Core.SolarTextBox_()
        Me.txtItemLei = New Solar.Core.SolarTextBox_()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.btnConverter = New System.Windows.Forms.Button()
        Me.txtNF = New Solar.Core.SolarTextBox_()
        Me.cboBeneficioProcesso = New Solar.Core.SolarComboBox_()
        Me.cboRegimeEspecialTributacao = New Solar.Core.SolarComboBox_()
        Me.txtDOC = New Solar.Core.SolarTextBox_()
        Me.cboISSRetido = New Solar.Core.SolarComboBox_()
        Me.cboExigibilidadeISS = New Solar.Core.SolarComboBox_()
        Me.btnParcelamento = New System.Windows.Forms.Button()
        Me.btnPbs = New System.Windows.Forms.Button()
        Me.SolarUIButtonRodape4 = New Solar.Core.SolarUIButtonRodape()
        Me.ChromeCheckbox1 = New System.Windows.Forms.CheckBox()
        Me.txtValorIss = New Solar.Core.SolarTextBox_()
        Me.txtDeducoes = New Solar.Core.SolarTextBox_()
        Me.txtVTotal = New Solar.Core.SolarTextBox_()
        Me.txtVTotProd = New Solar.Core.SolarTextBox_()
        Me.txtvDesc = New Solar.Core.SolarTextBox_()
        Me.txtQuant = New Solar.Core.SolarTextBox_()
        Me.txtValor = New Solar.Core.SolarTextBox_()
        Me.txtNProd = New Solar.Core.SolarTextBox_()
        Me.txtCProd = New Solar.Core.SolarTextBox_()
        Me.txtCVend = New Solar.Core.SolarTextBox_()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.cboCOi = New Solar.Core.SolarTextBox_()
        Me.txtRPS = New Solar.Core.SolarTextBox_()
        Me.chkProcessar = New System.Windows.Forms.CheckBox()
        Me.lblTipoEmissao = New System.Windows.Forms.Label()
        Me.txtSerie = New Solar.Core.SolarTextBox_()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.SolarUIButtonRodape5 = New Solar.Core.SolarUIButtonRodape()
        Me.tabNF = New System.Windows.Forms.TabControl()
        Me.tabProcessamento = New System.Windows.Forms.TabPage()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.chkCancel = New System.Windows.Forms.CheckBox()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.optRps = New System.Windows.Forms.RadioButton()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optNCli = New System.Windows.Forms.RadioButton()
        Me.optDoc = New System.Windows.Forms.RadioButton()
        Me.optCCli = New System.Windows.Forms.RadioButton()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ChromeSeparator2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.dgNFProcessos = New System.Windows.Forms.DataGridView()
        Me.Transmitir = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.StatusRemNFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusNFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CaminProt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocNFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabDados = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SolarTextBox4 = New Solar.Core.SolarTextBox_()
        Me.SolarTextBox1 = New Solar.Core.SolarTextBox_()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.SolarTextBox2 = New Solar.Core.SolarTextBox_()
        Me.SolarTextBox3 = New Solar.Core.SolarTextBox_()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.picCnae = New System.Windows.Forms.PictureBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.SolarSeparator6 = New Solar.Core.SolarSeparator()
        Me.btnCancelado = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SolarUIButtonRodape3 = New Solar.Core.SolarUIButtonRodape()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ChromeSeparator6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.cboCCusto = New Solar.Core.SolarComboBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.dtEmissao = New Solar.Core.SolarDataPicker_()
        Me.KachClazz1 = New System.Windows.Forms.Label()
        Me.dgvProdutos = New System.Windows.Forms.DataGridView()
        Me.CProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qCOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUnCom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescontoIncondicionado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.subTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorDeducoes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorPis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorInss = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorIr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorCsll = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OutrasRetencoes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorIss = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Aliquota = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Remover = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nsGroupPessoa = New System.Windows.Forms.GroupBox()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.picStatus = New System.Windows.Forms.PictureBox()
        Me.picFaturarAcima = New System.Windows.Forms.PictureBox()
        Me.picVIp = New System.Windows.Forms.PictureBox()
        Me.picObsdoCliente = New System.Windows.Forms.PictureBox()
        Me.picFazendaCliente = New System.Windows.Forms.PictureBox()
        Me.picEnderecoCobranca = New System.Windows.Forms.PictureBox()
        Me.ngGroupCOI = New System.Windows.Forms.GroupBox()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.picInfoCoi = New System.Windows.Forms.PictureBox()
        Me.nsGropuConfig = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblAmbiente = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.tm3 = New System.Windows.Forms.Timer(Me.components)
        Me.tm4 = New System.Windows.Forms.Timer(Me.components)
        Me.tm5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ChromeSeparator1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.BagkUninfe = New System.ComponentModel.BackgroundWorker()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nnTempo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNF.SuspendLayout()
        Me.tabProcessamento.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgNFProcessos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDados.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picCnae, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.nsGroupPessoa.SuspendLayout()
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFaturarAcima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVIp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picObsdoCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFazendaCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnderecoCobranca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ngGroupCOI.SuspendLayout()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.nsGropuConfig.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.AutoSize = True
        Me.btnImprimir.BackColor = System.Drawing.Color.LightGray
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.Enabled = False
        Me.btnImprimir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnImprimir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.Black
        Me.btnImprimir.Location = New System.Drawing.Point(386, 704)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(120, 30)
        Me.btnImprimir.TabIndex = 3
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'btnPesquisar
        '
        Me.btnPesquisar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPesquisar.AutoSize = True
        Me.btnPesquisar.BackColor = System.Drawing.Color.LightGray
        Me.btnPesquisar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPesquisar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnPesquisar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPesquisar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnPesquisar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnPesquisar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPesquisar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisar.ForeColor = System.Drawing.Color.Black
        Me.btnPesquisar.Location = New System.Drawing.Point(260, 704)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 2
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'btnExcluir
        '
        Me.btnExcluir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExcluir.AutoSize = True
        Me.btnExcluir.BackColor = System.Drawing.Color.LightGray
        Me.btnExcluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcluir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnExcluir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcluir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.ForeColor = System.Drawing.Color.Black
        Me.btnExcluir.Location = New System.Drawing.Point(134, 704)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 1
        Me.btnExcluir.Tag = "nao"
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'btnNovo
        '
        Me.btnNovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNovo.AutoSize = True
        Me.btnNovo.BackColor = System.Drawing.Color.LightGray
        Me.btnNovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNovo.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnNovo.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNovo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnNovo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnNovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNovo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.ForeColor = System.Drawing.Color.Black
        Me.btnNovo.Location = New System.Drawing.Point(8, 704)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 0
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'btnRepetir
        '
        Me.btnRepetir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRepetir.AutoSize = True
        Me.btnRepetir.BackColor = System.Drawing.Color.LightGray
        Me.btnRepetir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRepetir.Enabled = False
        Me.btnRepetir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnRepetir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnRepetir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnRepetir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnRepetir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRepetir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRepetir.ForeColor = System.Drawing.Color.Black
        Me.btnRepetir.Location = New System.Drawing.Point(512, 704)
        Me.btnRepetir.Name = "btnRepetir"
        Me.btnRepetir.Size = New System.Drawing.Size(120, 30)
        Me.btnRepetir.TabIndex = 4
        Me.btnRepetir.Text = "&Repetir"
        Me.btnRepetir.UseVisualStyleBackColor = False
        '
        'btnLimpar
        '
        Me.btnLimpar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLimpar.AutoSize = True
        Me.btnLimpar.BackColor = System.Drawing.Color.LightGray
        Me.btnLimpar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimpar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnLimpar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnLimpar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnLimpar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnLimpar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpar.ForeColor = System.Drawing.Color.Black
        Me.btnLimpar.Location = New System.Drawing.Point(990, 704)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 5
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.filtro128preto
        Me.PictureBox2.Location = New System.Drawing.Point(1070, 68)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(27, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 78172
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Desconectar do Usuário Logado")
        Me.PictureBox2.Visible = False
        '
        'nnTempo
        '
        Me.nnTempo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nnTempo.Location = New System.Drawing.Point(951, 704)
        Me.nnTempo.Name = "nnTempo"
        Me.nnTempo.Size = New System.Drawing.Size(34, 20)
        Me.nnTempo.TabIndex = 78170
        Me.ToolTip1.SetToolTip(Me.nnTempo, "Tempo de Espera para procesar a leitura dos retornos." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(tempo em segundos)")
        Me.nnTempo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtCanceladas
        '
        Me.txtCanceladas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCanceladas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCanceladas.ArrowPersonalized = False
        Me.txtCanceladas.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtCanceladas.BackColor = System.Drawing.SystemColors.Window
        Me.txtCanceladas.BorderColor = System.Drawing.Color.Red
        Me.txtCanceladas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCanceladas.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCanceladas.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCanceladas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCanceladas.Location = New System.Drawing.Point(785, 570)
        Me.txtCanceladas.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtCanceladas.MEUDecimais = 2
        Me.txtCanceladas.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCanceladas.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCanceladas.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCanceladas.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCanceladas.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCanceladas.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtCanceladas.Name = "txtCanceladas"
        Me.txtCanceladas.PassaFoco = Nothing
        Me.txtCanceladas.Size = New System.Drawing.Size(113, 27)
        Me.txtCanceladas.SizeHeight = 25
        Me.txtCanceladas.TabIndex = 78037
        Me.txtCanceladas.Text = "0,00"
        Me.txtCanceladas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCanceladas, "Soma TOTAL da coluna VALOR (CANCELADAS).")
        Me.txtCanceladas.UF = Nothing
        Me.txtCanceladas.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCanceladas.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtCanceladas.WaterMarkText = "0,00"
        '
        'txtTotalPeriodo
        '
        Me.txtTotalPeriodo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalPeriodo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotalPeriodo.ArrowPersonalized = False
        Me.txtTotalPeriodo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtTotalPeriodo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalPeriodo.BorderColor = System.Drawing.Color.MediumSeaGreen
        Me.txtTotalPeriodo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalPeriodo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtTotalPeriodo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtTotalPeriodo.ForeColor = System.Drawing.Color.Green
        Me.txtTotalPeriodo.Location = New System.Drawing.Point(989, 570)
        Me.txtTotalPeriodo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtTotalPeriodo.MEUDecimais = 2
        Me.txtTotalPeriodo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotalPeriodo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotalPeriodo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTotalPeriodo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtTotalPeriodo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtTotalPeriodo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtTotalPeriodo.Name = "txtTotalPeriodo"
        Me.txtTotalPeriodo.PassaFoco = Nothing
        Me.txtTotalPeriodo.Size = New System.Drawing.Size(113, 27)
        Me.txtTotalPeriodo.SizeHeight = 25
        Me.txtTotalPeriodo.TabIndex = 78035
        Me.txtTotalPeriodo.Text = "0,00"
        Me.txtTotalPeriodo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalPeriodo, "Soma TOTAL da coluna VALOR.")
        Me.txtTotalPeriodo.UF = Nothing
        Me.txtTotalPeriodo.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotalPeriodo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtTotalPeriodo.WaterMarkText = "0,00"
        '
        'txtResultado
        '
        Me.txtResultado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResultado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtResultado.ArrowPersonalized = False
        Me.txtResultado.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtResultado.BackColor = System.Drawing.SystemColors.Window
        Me.txtResultado.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtResultado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResultado.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtResultado.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtResultado.Location = New System.Drawing.Point(919, 64)
        Me.txtResultado.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtResultado.MEUDecimais = 2
        Me.txtResultado.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtResultado.MEULostFocusColor = System.Drawing.Color.White
        Me.txtResultado.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtResultado.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtResultado.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtResultado.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtResultado.Name = "txtResultado"
        Me.txtResultado.PassaFoco = Nothing
        Me.txtResultado.Size = New System.Drawing.Size(183, 27)
        Me.txtResultado.SizeHeight = 25
        Me.txtResultado.TabIndex = 78030
        Me.ToolTip1.SetToolTip(Me.txtResultado, "Aqui você inicia uma busca dentro da pesquisa já realizada." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apen" &
        "as busca pelo campo RPS e Documento")
        Me.txtResultado.UF = Nothing
        Me.txtResultado.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtResultado.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtResultado.WaterMarkText = "Buscar no Resultado"
        '
        'lstDados
        '
        Me.lstDados.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDados.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lstDados.FormattingEnabled = True
        Me.lstDados.ItemHeight = 18
        Me.lstDados.Location = New System.Drawing.Point(101, 163)
        Me.lstDados.Name = "lstDados"
        Me.lstDados.Size = New System.Drawing.Size(40, 22)
        Me.lstDados.TabIndex = 78143
        Me.ToolTip1.SetToolTip(Me.lstDados, resources.GetString("lstDados.ToolTip"))
        Me.lstDados.Visible = False
        '
        'chkManterArquivoPastaRetorno
        '
        Me.chkManterArquivoPastaRetorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkManterArquivoPastaRetorno.Checked = True
        Me.chkManterArquivoPastaRetorno.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkManterArquivoPastaRetorno.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkManterArquivoPastaRetorno.Location = New System.Drawing.Point(998, 166)
        Me.chkManterArquivoPastaRetorno.Name = "chkManterArquivoPastaRetorno"
        Me.chkManterArquivoPastaRetorno.Size = New System.Drawing.Size(19, 17)
        Me.chkManterArquivoPastaRetorno.TabIndex = 78169
        Me.ToolTip1.SetToolTip(Me.chkManterArquivoPastaRetorno, "Se marcado." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Manté" &
        "m os arquivos na pasta Retorno para análise")
        '
        'chkPergunta
        '
        Me.chkPergunta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPergunta.Checked = True
        Me.chkPergunta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPergunta.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkPergunta.Location = New System.Drawing.Point(1021, 166)
        Me.chkPergunta.Name = "chkPergunta"
        Me.chkPergunta.Size = New System.Drawing.Size(19, 17)
        Me.chkPergunta.TabIndex = 78168
        Me.ToolTip1.SetToolTip(Me.chkPergunta, "Em caso de Alteração de um valor da lista de Serviços" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "S" &
        "empre alterar o Valor da linha sem perguntar ao usuário.")
        '
        'txtCNAE
        '
        Me.txtCNAE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCNAE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCNAE.ArrowPersonalized = False
        Me.txtCNAE.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtCNAE.BackColor = System.Drawing.SystemColors.Window
        Me.txtCNAE.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCNAE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCNAE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCNAE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCNAE.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtCNAE.Location = New System.Drawing.Point(647, 107)
        Me.txtCNAE.MaxLength = 888888
        Me.txtCNAE.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtCNAE.MEUDecimais = 2
        Me.txtCNAE.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCNAE.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCNAE.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCNAE.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCNAE.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCNAE.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.AlfaNumerico
        Me.txtCNAE.Name = "txtCNAE"
        Me.txtCNAE.PassaFoco = Nothing
        Me.txtCNAE.Size = New System.Drawing.Size(66, 25)
        Me.txtCNAE.SizeHeight = 25
        Me.txtCNAE.TabIndex = 78165
        Me.txtCNAE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCNAE, "Usar este CNAE para emissão da Nota. ?")
        Me.txtCNAE.UF = Nothing
        Me.txtCNAE.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCNAE.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtCNAE.WaterMarkText = "CNAE"
        '
        'chkCofins
        '
        Me.chkCofins.Checked = True
        Me.chkCofins.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCofins.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCofins.Location = New System.Drawing.Point(517, 169)
        Me.chkCofins.Name = "chkCofins"
        Me.chkCofins.Size = New System.Drawing.Size(19, 17)
        Me.chkCofins.TabIndex = 78164
        Me.ToolTip1.SetToolTip(Me.chkCofins, "Calcular COFINS a partir da do valor da chave de configuração 1109")
        '
        'chkCalcPIS
        '
        Me.chkCalcPIS.Checked = True
        Me.chkCalcPIS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCalcPIS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCalcPIS.Location = New System.Drawing.Point(413, 169)
        Me.chkCalcPIS.Name = "chkCalcPIS"
        Me.chkCalcPIS.Size = New System.Drawing.Size(19, 17)
        Me.chkCalcPIS.TabIndex = 78163
        Me.ToolTip1.SetToolTip(Me.chkCalcPIS, "Calcular PIS a partir da do valor da chave de configuração 1107")
        '
        'txtTotalRetencoes
        '
        Me.txtTotalRetencoes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotalRetencoes.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotalRetencoes.ArrowPersonalized = False
        Me.txtTotalRetencoes.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtTotalRetencoes.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalRetencoes.BorderColor = System.Drawing.Color.Red
        Me.txtTotalRetencoes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalRetencoes.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotalRetencoes.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTotalRetencoes.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtTotalRetencoes.Location = New System.Drawing.Point(132, 573)
        Me.txtTotalRetencoes.MaxLength = 888888
        Me.txtTotalRetencoes.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtTotalRetencoes.MEUDecimais = 2
        Me.txtTotalRetencoes.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotalRetencoes.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotalRetencoes.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTotalRetencoes.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTotalRetencoes.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTotalRetencoes.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtTotalRetencoes.Name = "txtTotalRetencoes"
        Me.txtTotalRetencoes.PassaFoco = Me.txtValorPis
        Me.txtTotalRetencoes.Size = New System.Drawing.Size(95, 25)
        Me.txtTotalRetencoes.SizeHeight = 25
        Me.txtTotalRetencoes.TabIndex = 78161
        Me.txtTotalRetencoes.Text = "0,00"
        Me.txtTotalRetencoes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalRetencoes, "Valor Total de Todas as retenções")
        Me.txtTotalRetencoes.UF = Nothing
        Me.txtTotalRetencoes.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotalRetencoes.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtTotalRetencoes.WaterMarkText = "0,00"
        '
        'txtValorPis
        '
        Me.txtValorPis.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValorPis.ArrowPersonalized = False
        Me.txtValorPis.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtValorPis.BackColor = System.Drawing.SystemColors.Window
        Me.txtValorPis.BorderColor = System.Drawing.Color.Red
        Me.txtValorPis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValorPis.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValorPis.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtValorPis.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtValorPis.Location = New System.Drawing.Point(397, 189)
        Me.txtValorPis.MaxLength = 888888
        Me.txtValorPis.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtValorPis.MEUDecimais = 2
        Me.txtValorPis.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValorPis.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValorPis.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtValorPis.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtValorPis.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtValorPis.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtValorPis.Name = "txtValorPis"
        Me.txtValorPis.PassaFoco = Me.txtValorCofins
        Me.txtValorPis.Size = New System.Drawing.Size(70, 25)
        Me.txtValorPis.SizeHeight = 25
        Me.txtValorPis.TabIndex = 8
        Me.txtValorPis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtValorPis, "Valor do PIS em Reais")
        Me.txtValorPis.UF = Nothing
        Me.txtValorPis.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtValorPis.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtValorPis.WaterMarkText = "0,00"
        '
        'txtValorCofins
        '
        Me.txtValorCofins.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValorCofins.ArrowPersonalized = False
        Me.txtValorCofins.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtValorCofins.BackColor = System.Drawing.SystemColors.Window
        Me.txtValorCofins.BorderColor = System.Drawing.Color.Red
        Me.txtValorCofins.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValorCofins.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValorCofins.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtValorCofins.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtValorCofins.Location = New System.Drawing.Point(473, 189)
        Me.txtValorCofins.MaxLength = 888888
        Me.txtValorCofins.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtValorCofins.MEUDecimais = 2
        Me.txtValorCofins.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValorCofins.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValorCofins.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtValorCofins.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtValorCofins.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtValorCofins.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtValorCofins.Name = "txtValorCofins"
        Me.txtValorCofins.PassaFoco = Me.txtValorInss
        Me.txtValorCofins.Size = New System.Drawing.Size(70, 25)
        Me.txtValorCofins.SizeHeight = 25
        Me.txtValorCofins.TabIndex = 9
        Me.txtValorCofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtValorCofins, "Valor do Cofins em Reais")
        Me.txtValorCofins.UF = Nothing
        Me.txtValorCofins.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtValorCofins.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtValorCofins.WaterMarkText = "0,00"
        '
        'txtValorInss
        '
        Me.txtValorInss.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValorInss.ArrowPersonalized = False
        Me.txtValorInss.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtValorInss.BackColor = System.Drawing.SystemColors.Window
        Me.txtValorInss.BorderColor = System.Drawing.Color.Red
        Me.txtValorInss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValorInss.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValorInss.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtValorInss.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtValorInss.Location = New System.Drawing.Point(549, 189)
        Me.txtValorInss.MaxLength = 888888
        Me.txtValorInss.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtValorInss.MEUDecimais = 2
        Me.txtValorInss.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValorInss.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValorInss.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtValorInss.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtValorInss.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtValorInss.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtValorInss.Name = "txtValorInss"
        Me.txtValorInss.PassaFoco = Me.txtValorIr
        Me.txtValorInss.Size = New System.Drawing.Size(70, 25)
        Me.txtValorInss.SizeHeight = 25
        Me.txtValorInss.TabIndex = 10
        Me.txtValorInss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtValorInss, "Valor do INSS em Reais")
        Me.txtValorInss.UF = Nothing
        Me.txtValorInss.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtValorInss.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtValorInss.WaterMarkText = "0,00"
        '
        'txtValorIr
        '
        Me.txtValorIr.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValorIr.ArrowPersonalized = False
        Me.txtValorIr.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtValorIr.BackColor = System.Drawing.SystemColors.Window
        Me.txtValorIr.BorderColor = System.Drawing.Color.Red
        Me.txtValorIr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValorIr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValorIr.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtValorIr.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtValorIr.Location = New System.Drawing.Point(628, 189)
        Me.txtValorIr.MaxLength = 888888
        Me.txtValorIr.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtValorIr.MEUDecimais = 2
        Me.txtValorIr.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValorIr.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValorIr.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtValorIr.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtValorIr.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtValorIr.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtValorIr.Name = "txtValorIr"
        Me.txtValorIr.PassaFoco = Me.txtValorCsll
        Me.txtValorIr.Size = New System.Drawing.Size(70, 25)
        Me.txtValorIr.SizeHeight = 25
        Me.txtValorIr.TabIndex = 11
        Me.txtValorIr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtValorIr, "Valor do Imposto de Renda em Reais")
        Me.txtValorIr.UF = Nothing
        Me.txtValorIr.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtValorIr.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtValorIr.WaterMarkText = "0,00"
        '
        'txtValorCsll
        '
        Me.txtValorCsll.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValorCsll.ArrowPersonalized = False
        Me.txtValorCsll.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtValorCsll.BackColor = System.Drawing.SystemColors.Window
        Me.txtValorCsll.BorderColor = System.Drawing.Color.Red
        Me.txtValorCsll.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValorCsll.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValorCsll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtValorCsll.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtValorCsll.Location = New System.Drawing.Point(704, 189)
        Me.txtValorCsll.MaxLength = 888888
        Me.txtValorCsll.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtValorCsll.MEUDecimais = 2
        Me.txtValorCsll.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValorCsll.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValorCsll.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtValorCsll.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtValorCsll.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtValorCsll.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtValorCsll.Name = "txtValorCsll"
        Me.txtValorCsll.PassaFoco = Me.txtAliquota
        Me.txtValorCsll.Size = New System.Drawing.Size(70, 25)
        Me.txtValorCsll.SizeHeight = 25
        Me.txtValorCsll.TabIndex = 12
        Me.txtValorCsll.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtValorCsll, "Valor da Contribuição Social em Reais")
        Me.txtValorCsll.UF = Nothing
        Me.txtValorCsll.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtValorCsll.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtValorCsll.WaterMarkText = "0,00"
        '
        'txtAliquota
        '
        Me.txtAliquota.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAliquota.ArrowPersonalized = False
        Me.txtAliquota.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtAliquota.BackColor = System.Drawing.SystemColors.Window
        Me.txtAliquota.BorderColor = System.Drawing.Color.Red
        Me.txtAliquota.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAliquota.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAliquota.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAliquota.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAliquota.Location = New System.Drawing.Point(780, 189)
        Me.txtAliquota.MaxLength = 888888
        Me.txtAliquota.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtAliquota.MEUDecimais = 2
        Me.txtAliquota.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAliquota.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAliquota.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAliquota.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAliquota.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAliquota.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtAliquota.Name = "txtAliquota"
        Me.txtAliquota.PassaFoco = Me.txtItemLei
        Me.txtAliquota.Size = New System.Drawing.Size(70, 25)
        Me.txtAliquota.SizeHeight = 25
        Me.txtAliquota.TabIndex = 13
        Me.txtAliquota.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtAliquota, resources.GetString("txtAliquota.ToolTip"))
        Me.txtAliquota.UF = Nothing
        Me.txtAliquota.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtAliquota.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtAliquota.WaterMarkText = "0,00"
        '
        'txtItemLei
        '
        Me.txtItemLei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtItemLei.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtItemLei.ArrowPersonalized = False
        Me.txtItemLei.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtItemLei.BackColor = System.Drawing.Color.Snow
        Me.txtItemLei.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtItemLei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemLei.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtItemLei.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtItemLei.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtItemLei.Location = New System.Drawing.Point(932, 189)
        Me.txtItemLei.MaxLength = 888888
        Me.txtItemLei.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtItemLei.MEUDecimais = 2
        Me.txtItemLei.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtItemLei.MEULostFocusColor = System.Drawing.Color.White
        Me.txtItemLei.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtItemLei.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtItemLei.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtItemLei.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.AlfaNumerico
        Me.txtItemLei.Name = "txtItemLei"
        Me.txtItemLei.PassaFoco = Me.Button6
        Me.txtItemLei.Size = New System.Drawing.Size(164, 25)
        Me.txtItemLei.SizeHeight = 25
        Me.txtItemLei.TabIndex = 15
        Me.txtItemLei.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtItemLei, "Item Lei de acordo com a lei complementar n°116/03" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este deve ser " &
        "incluído no cadastro do Serviço, caso contrário aponta-lo aqui.")
        Me.txtItemLei.UF = Nothing
        Me.txtItemLei.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtItemLei.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtItemLei.WaterMarkText = "Item Lei"
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.BackColor = System.Drawing.Color.SteelBlue
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(1018, 540)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(82, 64)
        Me.Button6.TabIndex = 16
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button6, "Clique Aqui para Adicionar o serviço em sua relação " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de serviço" &
        "s da Nota Fiscal")
        Me.Button6.UseVisualStyleBackColor = False
        '
        'btnConverter
        '
        Me.btnConverter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConverter.BackColor = System.Drawing.Color.SteelBlue
        Me.btnConverter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConverter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConverter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConverter.ForeColor = System.Drawing.Color.White
        Me.btnConverter.Image = CType(resources.GetObject("btnConverter.Image"), System.Drawing.Image)
        Me.btnConverter.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnConverter.Location = New System.Drawing.Point(748, 539)
        Me.btnConverter.Name = "btnConverter"
        Me.btnConverter.Size = New System.Drawing.Size(87, 65)
        Me.btnConverter.TabIndex = 17
        Me.btnConverter.Text = "Converter"
        Me.btnConverter.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnConverter, "Converter Documentos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clique neste botão se sua intenção é a de tr" &
        "ansformar um documento " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "existente em um documento Fiscal." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F10-A" &
        "ciona este botão")
        Me.btnConverter.UseVisualStyleBackColor = False
        '
        'txtNF
        '
        Me.txtNF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNF.ArrowPersonalized = False
        Me.txtNF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtNF.BackColor = System.Drawing.Color.Snow
        Me.txtNF.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtNF.Location = New System.Drawing.Point(796, 108)
        Me.txtNF.MaxLength = 9
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
