Partial Class frmConsultaProdutos
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaProdutos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.NsGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtSTICMS_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel17 = New Solar.Core.SolarLabel()
        Me.txtSTCOFINS_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel16 = New Solar.Core.SolarLabel()
        Me.txtSTPIS_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel15 = New Solar.Core.SolarLabel()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.lstSimilar = New System.Windows.Forms.ListBox()
        Me.lstAgrupados = New System.Windows.Forms.ListBox()
        Me.txtUltimoFornecedor = New Solar.Core.SolarTextBox_()
        Me.optTotos = New System.Windows.Forms.RadioButton()
        Me.optSem = New System.Windows.Forms.RadioButton()
        Me.optCom = New System.Windows.Forms.RadioButton()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.optEnterN = New System.Windows.Forms.RadioButton()
        Me.optEnterS = New System.Windows.Forms.RadioButton()
        Me.chkRefinaN = New System.Windows.Forms.RadioButton()
        Me.chkRefinaS = New System.Windows.Forms.RadioButton()
        Me.optpessoa = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lstResultadoCK = New System.Windows.Forms.CheckedListBox()
        Me.dgProdutos = New System.Windows.Forms.DataGridView()
        Me.SolarLabel69 = New Solar.Core.SolarLabel()
        Me.txtUltReajuste = New Solar.Core.SolarTextBox_()
        Me.SolarLabel68 = New Solar.Core.SolarLabel()
        Me.SolarLabel67 = New Solar.Core.SolarLabel()
        Me.txtObs_ = New Solar.Core.SolarTextBox_()
        Me.txtFabrica = New Solar.Core.SolarTextBox_()
        Me.SolarLabel62 = New Solar.Core.SolarLabel()
        Me.SolarLabel60 = New Solar.Core.SolarLabel()
        Me.txtCMC = New Solar.Core.SolarTextBox_()
        Me.SolarPanel4 = New Solar.Core.SolarPanel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.SolarLabel56 = New Solar.Core.SolarLabel()
        Me.txtReserva = New Solar.Core.SolarTextBox_()
        Me.SolarLabel23 = New Solar.Core.SolarLabel()
        Me.txtDeposito = New Solar.Core.SolarTextBox_()
        Me.SolarLabel21 = New Solar.Core.SolarLabel()
        Me.txtEmprestado = New Solar.Core.SolarTextBox_()
        Me.SolarLabel22 = New Solar.Core.SolarLabel()
        Me.txtConsignado = New Solar.Core.SolarTextBox_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.txtUN_ = New Solar.Core.SolarTextBox_()
        Me.MetroLabel5 = New Solar.Core.SolarLabel()
        Me.txtOriginal_ = New Solar.Core.SolarTextBox_()
        Me.txtRef_ = New Solar.Core.SolarTextBox_()
        Me.txtCProd_ = New Solar.Core.SolarTextBox_()
        Me.txtNCM_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel14 = New Solar.Core.SolarLabel()
        Me.txtVencimento_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel13 = New Solar.Core.SolarLabel()
        Me.txtVPrazo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel12 = New Solar.Core.SolarLabel()
        Me.txtVVista_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel11 = New Solar.Core.SolarLabel()
        Me.txtVMinimo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel10 = New Solar.Core.SolarLabel()
        Me.txtVPromo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel9 = New Solar.Core.SolarLabel()
        Me.txtFisico_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.txtFiscal_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.txtMaximo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.txtMinimo_ = New Solar.Core.SolarTextBox_()
        Me.txtLocal_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.txtSecao_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.txtSubGrupo = New Solar.Core.SolarTextBox_()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.txtGrupo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.SolarPanel6 = New Solar.Core.SolarPanel()
        Me.SolarLabel24 = New Solar.Core.SolarLabel()
        Me.SolarSeparator2 = New Solar.Core.SolarSeparator()
        Me.txtFiltroLista = New Solar.Core.SolarTextBox_()
        Me.pnEnterRefina = New Solar.Core.SolarPanel()
        Me.SolarPanel5 = New Solar.Core.SolarPanel()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.chkDesab = New System.Windows.Forms.RadioButton()
        Me.chkTodos = New System.Windows.Forms.RadioButton()
        Me.txtParametro2 = New Solar.Core.SolarTextBox_()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkNao = New System.Windows.Forms.RadioButton()
        Me.optObs = New System.Windows.Forms.RadioButton()
        Me.optLocal = New System.Windows.Forms.RadioButton()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optMarca = New System.Windows.Forms.RadioButton()
        Me.optOriginal = New System.Windows.Forms.RadioButton()
        Me.optRef = New System.Windows.Forms.RadioButton()
        Me.optNProd = New System.Windows.Forms.RadioButton()
        Me.optCProd = New System.Windows.Forms.RadioButton()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.SolarLabel18 = New Solar.Core.SolarLabel()
        Me.SolarLabel19 = New Solar.Core.SolarLabel()
        Me.SolarLabel20 = New Solar.Core.SolarLabel()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.lblTempo = New Solar.Core.SolarLabel()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblAguarde = New System.Windows.Forms.Label()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.mCprod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Original = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mNProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Venda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cgru = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSub = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Local = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QMinimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QMaximo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fisico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Peso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empres = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Consig = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reserva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Depos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTCOFINS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VVista = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VMinimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VPromo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUReaj = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fabrica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NGru = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NSub = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NSec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NsGroupBox3.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel4.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        Me.SolarPanel6.SuspendLayout()
        Me.pnEnterRefina.SuspendLayout()
        Me.SolarPanel5.SuspendLayout()
        Me.SolarPanel3.SuspendLayout()
        Me.NsGroupBox2.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMensagem
        '
        Me.lblMensagem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem.BackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderSize = 0
        Me.lblMensagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem.Image = CType(resources.GetObject("lblMensagem.Image"), System.Drawing.Image)
        Me.lblMensagem.Location = New System.Drawing.Point(137, 166)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(884, 176)
        Me.lblMensagem.TabIndex = 78011
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'lstResultado
        '
        Me.lstResultado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstResultado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstResultado.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultado.FormattingEnabled = True
        Me.lstResultado.ItemHeight = 18
        Me.lstResultado.Location = New System.Drawing.Point(3, 135)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(1144, 234)
        Me.lstResultado.TabIndex = 78010
        '
        'NsGroupBox3
        '
        Me.NsGroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox3.Controls.Add(Me.txtSTICMS_)
        Me.NsGroupBox3.Controls.Add(Me.SolarLabel17)
        Me.NsGroupBox3.Controls.Add(Me.txtSTCOFINS_)
        Me.NsGroupBox3.Controls.Add(Me.SolarLabel16)
        Me.NsGroupBox3.Controls.Add(Me.txtSTPIS_)
        Me.NsGroupBox3.Controls.Add(Me.SolarLabel15)
        Me.NsGroupBox3.Enabled = False
        Me.NsGroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox3.Location = New System.Drawing.Point(455, 554)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(198, 78)
        Me.NsGroupBox3.TabIndex = 78042
        Me.NsGroupBox3.TabStop = False
        Me.NsGroupBox3.Text = "Situação Tributária"
        '
        'txtSTICMS_
        '
        Me.txtSTICMS_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSTICMS_.ArrowPersonalized = False
        Me.txtSTICMS_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtSTICMS_.BackColor = System.Drawing.SystemColors.Window
        Me.txtSTICMS_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSTICMS_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSTICMS_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSTICMS_.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSTICMS_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtSTICMS_.Location = New System.Drawing.Point(130, 43)
        Me.txtSTICMS_.MaxLength = 8
        Me.txtSTICMS_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtSTICMS_.MEUDecimais = 2
        Me.txtSTICMS_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSTICMS_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSTICMS_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSTICMS_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtSTICMS_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtSTICMS_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtSTICMS_.Name = "txtSTICMS_"
        Me.txtSTICMS_.PassaFoco = Nothing
        Me.txtSTICMS_.Size = New System.Drawing.Size(55, 23)
        Me.txtSTICMS_.SizeHeight = 25
        Me.txtSTICMS_.TabIndex = 78008
        Me.txtSTICMS_.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSTICMS_.UF = Nothing
        Me.txtSTICMS_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSTICMS_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtSTICMS_.WaterMarkText = ""
        '
        'SolarLabel17
        '
        Me.SolarLabel17.AutoSize = True
        Me.SolarLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel17.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel17.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel17.Location = New System.Drawing.Point(127, 19)
        Me.SolarLabel17.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel17.Name = "SolarLabel17"
        Me.SolarLabel17.Size = New System.Drawing.Size(42, 19)
        Me.SolarLabel17.TabIndex = 78007
        Me.SolarLabel17.Text = "ICMS"
        '
        'txtSTCOFINS_
        '
        Me.txtSTCOFINS_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSTCOFINS_.ArrowPersonalized = False
        Me.txtSTCOFINS_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtSTCOFINS_.BackColor = System.Drawing.SystemColors.Window
        Me.txtSTCOFINS_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSTCOFINS_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSTCOFINS_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSTCOFINS_.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSTCOFINS_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtSTCOFINS_.Location = New System.Drawing.Point(70, 43)
        Me.txtSTCOFINS_.MaxLength = 8
        Me.txtSTCOFINS_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtSTCOFINS_.MEUDecimais = 2
        Me.txtSTCOFINS_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSTCOFINS_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSTCOFINS_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSTCOFINS_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtSTCOFINS_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtSTCOFINS_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtSTCOFINS_.Name = "txtSTCOFINS_"
        Me.txtSTCOFINS_.PassaFoco = Nothing
        Me.txtSTCOFINS_.Size = New System.Drawing.Size(55, 23)
        Me.txtSTCOFINS_.SizeHeight = 25
        Me.txtSTCOFINS_.TabIndex = 78006
        Me.txtSTCOFINS_.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSTCOFINS_.UF = Nothing
        Me.txtSTCOFINS_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSTCOFINS_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtSTCOFINS_.WaterMarkText = ""
        '
        'SolarLabel16
        '
        Me.SolarLabel16.AutoSize = True
        Me.SolarLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel16.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel16.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel16.Location = New System.Drawing.Point(67, 19)
        Me.SolarLabel16.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel16.Name = "SolarLabel16"
        Me.SolarLabel16.Size = New System.Drawing.Size(57, 19)
        Me.SolarLabel16.TabIndex = 78005
        Me.SolarLabel16.Text = "COFINS"
        '
        'txtSTPIS_
        '
        Me.txtSTPIS_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSTPIS_.ArrowPersonalized = False
        Me.txtSTPIS_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtSTPIS_.BackColor = System.Drawing.SystemColors.Window
        Me.txtSTPIS_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSTPIS_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSTPIS_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSTPIS_.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSTPIS_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtSTPIS_.Location = New System.Drawing.Point(9, 43)
        Me.txtSTPIS_.MaxLength = 8
        Me.txtSTPIS_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtSTPIS_.MEUDecimais = 2
        Me.txtSTPIS_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSTPIS_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSTPIS_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSTPIS_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtSTPIS_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtSTPIS_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtSTPIS_.Name = "txtSTPIS_"
        Me.txtSTPIS_.PassaFoco = Nothing
        Me.txtSTPIS_.Size = New System.Drawing.Size(55, 23)
        Me.txtSTPIS_.SizeHeight = 25
        Me.txtSTPIS_.TabIndex = 78004
        Me.txtSTPIS_.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSTPIS_.UF = Nothing
        Me.txtSTPIS_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSTPIS_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtSTPIS_.WaterMarkText = ""
        '
        'SolarLabel15
        '
        Me.SolarLabel15.AutoSize = True
        Me.SolarLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel15.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel15.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel15.Location = New System.Drawing.Point(6, 20)
        Me.SolarLabel15.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel15.Name = "SolarLabel15"
        Me.SolarLabel15.Size = New System.Drawing.Size(28, 19)
        Me.SolarLabel15.TabIndex = 78003
        Me.SolarLabel15.Text = "PIS"
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 627)
        Me.lblLeft.TabIndex = 78178
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1146, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 627)
        Me.lblRight.TabIndex = 78179
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.Image = My.Resources.Resources.similares128Preto
        Me.PictureBox6.Location = New System.Drawing.Point(6, 374)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(50, 56)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 78329
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Tag = "p"
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Se tiver algum resultado à direita, trata-se de produtos SIMILARES ao produto sel" &
        "ecionado acima.")
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = My.Resources.Resources.agrupados128Preto
        Me.PictureBox3.Location = New System.Drawing.Point(574, 374)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(50, 56)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 78330
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Tag = "p"
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Se tiver algum resultado à direita, trata-se de produtos AGRUPADOS ao produto sel" &
        "ecionado acima.")
        '
        'lstSimilar
        '
        Me.lstSimilar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstSimilar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstSimilar.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSimilar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstSimilar.FormattingEnabled = True
        Me.lstSimilar.ItemHeight = 18
        Me.lstSimilar.Location = New System.Drawing.Point(59, 377)
        Me.lstSimilar.Name = "lstSimilar"
        Me.lstSimilar.Size = New System.Drawing.Size(512, 54)
        Me.lstSimilar.TabIndex = 78328
        Me.ToolTip1.SetToolTip(Me.lstSimilar, "Produtos Similares")
        '
        'lstAgrupados
        '
        Me.lstAgrupados.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAgrupados.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstAgrupados.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAgrupados.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstAgrupados.FormattingEnabled = True
        Me.lstAgrupados.ItemHeight = 18
        Me.lstAgrupados.Location = New System.Drawing.Point(629, 377)
        Me.lstAgrupados.Name = "lstAgrupados"
        Me.lstAgrupados.Size = New System.Drawing.Size(516, 54)
        Me.lstAgrupados.TabIndex = 78331
        Me.ToolTip1.SetToolTip(Me.lstAgrupados, "Produtos Agrupados")
        '
        'txtUltimoFornecedor
        '
        Me.txtUltimoFornecedor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtUltimoFornecedor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUltimoFornecedor.ArrowPersonalized = False
        Me.txtUltimoFornecedor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtUltimoFornecedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtUltimoFornecedor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUltimoFornecedor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUltimoFornecedor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUltimoFornecedor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUltimoFornecedor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtUltimoFornecedor.Location = New System.Drawing.Point(542, 459)
        Me.txtUltimoFornecedor.MaxLength = 88888
        Me.txtUltimoFornecedor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtUltimoFornecedor.MEUDecimais = 2
        Me.txtUltimoFornecedor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUltimoFornecedor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUltimoFornecedor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUltimoFornecedor.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtUltimoFornecedor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtUltimoFornecedor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Cpf
        Me.txtUltimoFornecedor.Name = "txtUltimoFornecedor"
        Me.txtUltimoFornecedor.PassaFoco = Nothing
        Me.txtUltimoFornecedor.Size = New System.Drawing.Size(330, 25)
        Me.txtUltimoFornecedor.SizeHeight = 25
        Me.txtUltimoFornecedor.TabIndex = 78336
        Me.txtUltimoFornecedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtUltimoFornecedor, "Ultimo Fornecedor")
        Me.txtUltimoFornecedor.UF = Nothing
        Me.txtUltimoFornecedor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUltimoFornecedor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtUltimoFornecedor.WaterMarkText = "Ultimo Fornecedor"
        '
        'optTotos
        '
        Me.optTotos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optTotos.Checked = True
        Me.optTotos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optTotos.ForeColor = System.Drawing.Color.Navy
        Me.optTotos.Location = New System.Drawing.Point(202, 0)
        Me.optTotos.Name = "optTotos"
        Me.optTotos.Size = New System.Drawing.Size(58, 16)
        Me.optTotos.TabIndex = 77982
        Me.optTotos.TabStop = True
        Me.optTotos.Text = "Todos"
        Me.ToolTip1.SetToolTip(Me.optTotos, "Todos os Produtos independente do Estoque" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Valor manipulado pela Chave de Co" &
        "nfiguração 632 ")
        '
        'optSem
        '
        Me.optSem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optSem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optSem.ForeColor = System.Drawing.Color.Red
        Me.optSem.Location = New System.Drawing.Point(155, 0)
        Me.optSem.Name = "optSem"
        Me.optSem.Size = New System.Drawing.Size(48, 16)
        Me.optSem.TabIndex = 77980
        Me.optSem.Text = "Sem"
        Me.ToolTip1.SetToolTip(Me.optSem, "Produtos SEM ESTOQUE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Valor manipulado pela Chave de Configu" &
        "ração 632 ")
        '
        'optCom
        '
        Me.optCom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optCom.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.optCom.Location = New System.Drawing.Point(107, 0)
        Me.optCom.Name = "optCom"
        Me.optCom.Size = New System.Drawing.Size(59, 16)
        Me.optCom.TabIndex = 77981
        Me.optCom.Text = "Com"
        Me.ToolTip1.SetToolTip(Me.optCom, "Produtos COM ESTOQUE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Valor manipulado pela Chave de Configu" &
        "ração 632 ")
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(1105, 54)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(37, 29)
        Me.Button2.TabIndex = 78308
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "Voltar ao Modo de Seleção Padrão do Sistema.")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.Green
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(1069, 54)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(37, 29)
        Me.Button1.TabIndex = 78307
        Me.Button1.Tag = ""
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Confirmar e Sair levando produtos Selecionados" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este recurso só poderá ser utilizado em novos Documentos.")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button13.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.White
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(1033, 54)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(37, 29)
        Me.Button13.TabIndex = 78306
        Me.Button13.Tag = "n"
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button13, "Carregar Totos Produtos Cadastrados para Seleção." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este recurso só poderá ser util" &
        "izado em novos Documentos.")
        Me.Button13.UseVisualStyleBackColor = False
        '
        'optEnterN
        '
        Me.optEnterN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optEnterN.ForeColor = System.Drawing.Color.Red
        Me.optEnterN.Location = New System.Drawing.Point(3, 23)
        Me.optEnterN.Name = "optEnterN"
        Me.optEnterN.Size = New System.Drawing.Size(49, 16)
        Me.optEnterN.TabIndex = 77980
        Me.optEnterN.Text = "Não"
        Me.ToolTip1.SetToolTip(Me.optEnterN, "Buscar por Caracter quando a opção Refinar estiver marcada como (Não Refinar)")
        '
        'optEnterS
        '
        Me.optEnterS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optEnterS.ForeColor = System.Drawing.Color.Red
        Me.optEnterS.Location = New System.Drawing.Point(3, 1)
        Me.optEnterS.Name = "optEnterS"
        Me.optEnterS.Size = New System.Drawing.Size(49, 16)
        Me.optEnterS.TabIndex = 77981
        Me.optEnterS.Text = "Sim"
        Me.ToolTip1.SetToolTip(Me.optEnterS, "Usar ENTER quando a opção Refinar estiver como (Não Refinar)")
        '
        'chkRefinaN
        '
        Me.chkRefinaN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkRefinaN.ForeColor = System.Drawing.Color.Red
        Me.chkRefinaN.Location = New System.Drawing.Point(3, 23)
        Me.chkRefinaN.Name = "chkRefinaN"
        Me.chkRefinaN.Size = New System.Drawing.Size(98, 16)
        Me.chkRefinaN.TabIndex = 77980
        Me.chkRefinaN.Text = "Não Refinar"
        Me.ToolTip1.SetToolTip(Me.chkRefinaN, "Busca APENAS com critérios que INICIAM com o parâmetro digitado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chave de Configuração 179 e " &
        " em alguns casos relacionados a produtos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "196")
        '
        'chkRefinaS
        '
        Me.chkRefinaS.Checked = True
        Me.chkRefinaS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkRefinaS.ForeColor = System.Drawing.Color.Red
        Me.chkRefinaS.Location = New System.Drawing.Point(3, 1)
        Me.chkRefinaS.Name = "chkRefinaS"
        Me.chkRefinaS.Size = New System.Drawing.Size(87, 16)
        Me.chkRefinaS.TabIndex = 77981
        Me.chkRefinaS.TabStop = True
        Me.chkRefinaS.Text = "Refinar"
        Me.ToolTip1.SetToolTip(Me.chkRefinaS, "Buscar por QUALQUER PARTE " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chave de Configuração 179 e  em alguns casos r" &
        "elacionados a produtos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "196")
        '
        'optpessoa
        '
        Me.optpessoa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optpessoa.ForeColor = System.Drawing.Color.Red
        Me.optpessoa.Location = New System.Drawing.Point(76, 39)
        Me.optpessoa.Name = "optpessoa"
        Me.optpessoa.Size = New System.Drawing.Size(109, 19)
        Me.optpessoa.TabIndex = 77981
        Me.optpessoa.Text = "Pessoa"
        Me.ToolTip1.SetToolTip(Me.optpessoa, resources.GetString("optpessoa.ToolTip"))
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label5.Location = New System.Drawing.Point(3, 372)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1822, 1)
        Me.Label5.TabIndex = 78327
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(-336, 430)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1822, 1)
        Me.Label1.TabIndex = 78332
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label2.Location = New System.Drawing.Point(572, 372)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1, 58)
        Me.Label2.TabIndex = 78333
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label3.Location = New System.Drawing.Point(57, 372)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1, 58)
        Me.Label3.TabIndex = 78334
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label4.Location = New System.Drawing.Point(623, 374)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1, 58)
        Me.Label4.TabIndex = 78335
        '
        'lstResultadoCK
        '
        Me.lstResultadoCK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstResultadoCK.CheckOnClick = True
        Me.lstResultadoCK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lstResultadoCK.Font = New System.Drawing.Font("Courier New", 12.0!)
        Me.lstResultadoCK.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultadoCK.FormattingEnabled = True
        Me.lstResultadoCK.Location = New System.Drawing.Point(1027, 132)
        Me.lstResultadoCK.Name = "lstResultadoCK"
        Me.lstResultadoCK.Size = New System.Drawing.Size(107, 65)
        Me.lstResultadoCK.TabIndex = 78338
        Me.lstResultadoCK.Visible = False
        '
        'dgProdutos
        '
        Me.dgProdutos.AllowUserToAddRows = False
        Me.dgProdutos.AllowUserToDeleteRows = False
        Me.dgProdutos.AllowUserToResizeRows = False
        Me.dgProdutos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgProdutos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgProdutos.BackgroundColor = System.Drawing.Color.White
        Me.dgProdutos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgProdutos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgProdutos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.mCprod, Me.Ref, Me.Original, Me.mNProd, Me.UN, Me.Venda, Me.CClifor, Me.NClifor, Me.Obs, Me.Cgru, Me.CSub, Me.CSec, Me.Local, Me.QMinimo, Me.QMaximo, Me.Fisico, Me.Peso, Me.NCM, Me.Empres, Me.Consig, Me.Reserva, Me.Depos, Me.CSTPIS, Me.CSTCOFINS, Me.CST, Me.VVista, Me.VMinimo, Me.VPromo, Me.DUReaj, Me.CMC, Me.Fabrica, Me.Fiscal, Me.NGru, Me.NSub, Me.NSec})
        Me.dgProdutos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgProdutos.EnableHeadersVisualStyles = False
        Me.dgProdutos.GridColor = System.Drawing.Color.White
        Me.dgProdutos.Location = New System.Drawing.Point(3, 135)
        Me.dgProdutos.MultiSelect = False
        Me.dgProdutos.Name = "dgProdutos"
        Me.dgProdutos.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgProdutos.Size = New System.Drawing.Size(1144, 234)
        Me.dgProdutos.TabIndex = 78339
        '
        'SolarLabel69
        '
        Me.SolarLabel69.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel69.AutoSize = True
        Me.SolarLabel69.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel69.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel69.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel69.Location = New System.Drawing.Point(540, 437)
        Me.SolarLabel69.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel69.Name = "SolarLabel69"
        Me.SolarLabel69.Size = New System.Drawing.Size(123, 19)
        Me.SolarLabel69.TabIndex = 78337
        Me.SolarLabel69.Text = "Ultimo Fornecedor"
        '
        'txtUltReajuste
        '
        Me.txtUltReajuste.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUltReajuste.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUltReajuste.ArrowPersonalized = False
        Me.txtUltReajuste.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtUltReajuste.BackColor = System.Drawing.SystemColors.Highlight
        Me.txtUltReajuste.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUltReajuste.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUltReajuste.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUltReajuste.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUltReajuste.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtUltReajuste.ForeColor = System.Drawing.Color.White
        Me.txtUltReajuste.Location = New System.Drawing.Point(822, 636)
        Me.txtUltReajuste.MaxLength = 8
        Me.txtUltReajuste.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtUltReajuste.MEUDecimais = 8
        Me.txtUltReajuste.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUltReajuste.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUltReajuste.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUltReajuste.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtUltReajuste.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtUltReajuste.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtUltReajuste.Name = "txtUltReajuste"
        Me.txtUltReajuste.PassaFoco = Nothing
        Me.txtUltReajuste.Size = New System.Drawing.Size(87, 25)
        Me.txtUltReajuste.SizeHeight = 25
        Me.txtUltReajuste.TabIndex = 78326
        Me.txtUltReajuste.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtUltReajuste.UF = Nothing
        Me.txtUltReajuste.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUltReajuste.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtUltReajuste.WaterMarkText = ""
        '
        'SolarLabel68
        '
        Me.SolarLabel68.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel68.AutoSize = True
        Me.SolarLabel68.BackColor = System.Drawing.Color.White
        Me.SolarLabel68.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel68.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel68.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.SolarLabel68.Location = New System.Drawing.Point(709, 638)
        Me.SolarLabel68.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel68.Name = "SolarLabel68"
        Me.SolarLabel68.Size = New System.Drawing.Size(105, 19)
        Me.SolarLabel68.TabIndex = 78325
        Me.SolarLabel68.Text = "Ultimo Reajuste"
        '
        'SolarLabel67
        '
        Me.SolarLabel67.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel67.AutoSize = True
        Me.SolarLabel67.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel67.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel67.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel67.Location = New System.Drawing.Point(874, 437)
        Me.SolarLabel67.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel67.Name = "SolarLabel67"
        Me.SolarLabel67.Size = New System.Drawing.Size(225, 19)
        Me.SolarLabel67.TabIndex = 78324
        Me.SolarLabel67.Text = "Observação / Aplicação do Produto"
        '
        'txtObs_
        '
        Me.txtObs_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObs_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs_.ArrowPersonalized = False
        Me.txtObs_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtObs_.BackColor = System.Drawing.Color.Red
        Me.txtObs_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObs_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObs_.ForeColor = System.Drawing.Color.White
        Me.txtObs_.Location = New System.Drawing.Point(878, 459)
        Me.txtObs_.MaxLength = 8
        Me.txtObs_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtObs_.MEUDecimais = 2
        Me.txtObs_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs_.MEULostFocusColor = System.Drawing.Color.SteelBlue
        Me.txtObs_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObs_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObs_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtObs_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtObs_.Name = "txtObs_"
        Me.txtObs_.PassaFoco = Nothing
        Me.txtObs_.Size = New System.Drawing.Size(265, 25)
        Me.txtObs_.SizeHeight = 25
        Me.txtObs_.TabIndex = 78323
        Me.txtObs_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtObs_.UF = Nothing
        Me.txtObs_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtObs_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtObs_.WaterMarkText = ""
        '
        'txtFabrica
        '
        Me.txtFabrica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFabrica.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFabrica.ArrowPersonalized = False
        Me.txtFabrica.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtFabrica.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFabrica.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFabrica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFabrica.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFabrica.Enabled = False
        Me.txtFabrica.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFabrica.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFabrica.ForeColor = System.Drawing.Color.Black
        Me.txtFabrica.Location = New System.Drawing.Point(913, 636)
        Me.txtFabrica.MaxLength = 8
        Me.txtFabrica.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtFabrica.MEUDecimais = 8
        Me.txtFabrica.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFabrica.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFabrica.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFabrica.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFabrica.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFabrica.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtFabrica.Name = "txtFabrica"
        Me.txtFabrica.PassaFoco = Nothing
        Me.txtFabrica.Size = New System.Drawing.Size(112, 25)
        Me.txtFabrica.SizeHeight = 25
        Me.txtFabrica.TabIndex = 78318
        Me.txtFabrica.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFabrica.UF = Nothing
        Me.txtFabrica.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFabrica.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtFabrica.WaterMarkText = ""
        '
        'SolarLabel62
        '
        Me.SolarLabel62.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel62.AutoSize = True
        Me.SolarLabel62.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel62.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SolarLabel62.Location = New System.Drawing.Point(909, 617)
        Me.SolarLabel62.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel62.Name = "SolarLabel62"
        Me.SolarLabel62.Size = New System.Drawing.Size(112, 19)
        Me.SolarLabel62.TabIndex = 78317
        Me.SolarLabel62.Text = "Valor de Compra"
        '
        'SolarLabel60
        '
        Me.SolarLabel60.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel60.AutoSize = True
        Me.SolarLabel60.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel60.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel60.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel60.Location = New System.Drawing.Point(1027, 617)
        Me.SolarLabel60.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel60.Name = "SolarLabel60"
        Me.SolarLabel60.Size = New System.Drawing.Size(65, 19)
        Me.SolarLabel60.TabIndex = 78315
        Me.SolarLabel60.Text = "Custo R$"
        '
        'txtCMC
        '
        Me.txtCMC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCMC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCMC.ArrowPersonalized = False
        Me.txtCMC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtCMC.BackColor = System.Drawing.SystemColors.Window
        Me.txtCMC.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCMC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCMC.Enabled = False
        Me.txtCMC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCMC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCMC.ForeColor = System.Drawing.Color.Black
        Me.txtCMC.Location = New System.Drawing.Point(1031, 636)
        Me.txtCMC.MaxLength = 8
        Me.txtCMC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtCMC.MEUDecimais = 8
        Me.txtCMC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCMC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCMC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCMC.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCMC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCMC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtCMC.Name = "txtCMC"
        Me.txtCMC.PassaFoco = Nothing
        Me.txtCMC.Size = New System.Drawing.Size(112, 25)
        Me.txtCMC.SizeHeight = 25
        Me.txtCMC.TabIndex = 78316
        Me.txtCMC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCMC.UF = Nothing
        Me.txtCMC.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCMC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtCMC.WaterMarkText = ""
        '
        'SolarPanel4
        '
        Me.SolarPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel4.BackColor = System.Drawing.Color.White
        Me.SolarPanel4.Controls.Add(Me.RadioButton1)
        Me.SolarPanel4.Controls.Add(Me.RadioButton2)
        Me.SolarPanel4.Location = New System.Drawing.Point(494, 598)
        Me.SolarPanel4.Name = "SolarPanel4"
        Me.SolarPanel4.Size = New System.Drawing.Size(103, 41)
        Me.SolarPanel4.TabIndex = 78071
        Me.SolarPanel4.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton1.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton1.Location = New System.Drawing.Point(3, 23)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(98, 16)
        Me.RadioButton1.TabIndex = 77980
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Desabilitados"
        '
        'RadioButton2
        '
        Me.RadioButton2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton2.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton2.Location = New System.Drawing.Point(3, 1)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(87, 16)
        Me.RadioButton2.TabIndex = 77981
        Me.RadioButton2.Text = "Habilitados"
        '
        'SolarLabel56
        '
        Me.SolarLabel56.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel56.AutoSize = True
        Me.SolarLabel56.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel56.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel56.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel56.Location = New System.Drawing.Point(360, 619)
        Me.SolarLabel56.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel56.Name = "SolarLabel56"
        Me.SolarLabel56.Size = New System.Drawing.Size(72, 19)
        Me.SolarLabel56.TabIndex = 78068
        Me.SolarLabel56.Text = "Reservado"
        '
        'txtReserva
        '
        Me.txtReserva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReserva.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtReserva.ArrowPersonalized = False
        Me.txtReserva.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtReserva.BackColor = System.Drawing.SystemColors.Window
        Me.txtReserva.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtReserva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReserva.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReserva.Enabled = False
        Me.txtReserva.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtReserva.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtReserva.Location = New System.Drawing.Point(364, 638)
        Me.txtReserva.MaxLength = 8
        Me.txtReserva.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtReserva.MEUDecimais = 2
        Me.txtReserva.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtReserva.MEULostFocusColor = System.Drawing.Color.White
        Me.txtReserva.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtReserva.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtReserva.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtReserva.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtReserva.Name = "txtReserva"
        Me.txtReserva.PassaFoco = Nothing
        Me.txtReserva.Size = New System.Drawing.Size(112, 25)
        Me.txtReserva.SizeHeight = 25
        Me.txtReserva.TabIndex = 78067
        Me.txtReserva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtReserva.UF = Nothing
        Me.txtReserva.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtReserva.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtReserva.WaterMarkText = ""
        '
        'SolarLabel23
        '
        Me.SolarLabel23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel23.AutoSize = True
        Me.SolarLabel23.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel23.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel23.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel23.Location = New System.Drawing.Point(242, 619)
        Me.SolarLabel23.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel23.Name = "SolarLabel23"
        Me.SolarLabel23.Size = New System.Drawing.Size(64, 19)
        Me.SolarLabel23.TabIndex = 78058
        Me.SolarLabel23.Text = "Depósito"
        '
        'txtDeposito
        '
        Me.txtDeposito.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDeposito.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDeposito.ArrowPersonalized = False
        Me.txtDeposito.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtDeposito.BackColor = System.Drawing.SystemColors.Window
        Me.txtDeposito.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDeposito.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeposito.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDeposito.Enabled = False
        Me.txtDeposito.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDeposito.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDeposito.Location = New System.Drawing.Point(246, 638)
        Me.txtDeposito.MaxLength = 8
        Me.txtDeposito.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtDeposito.MEUDecimais = 2
        Me.txtDeposito.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDeposito.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDeposito.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtDeposito.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtDeposito.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtDeposito.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtDeposito.Name = "txtDeposito"
        Me.txtDeposito.PassaFoco = Nothing
        Me.txtDeposito.Size = New System.Drawing.Size(112, 25)
        Me.txtDeposito.SizeHeight = 25
        Me.txtDeposito.TabIndex = 78057
        Me.txtDeposito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDeposito.UF = Nothing
        Me.txtDeposito.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtDeposito.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtDeposito.WaterMarkText = ""
        '
        'SolarLabel21
        '
        Me.SolarLabel21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel21.AutoSize = True
        Me.SolarLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel21.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel21.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel21.Location = New System.Drawing.Point(124, 619)
        Me.SolarLabel21.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel21.Name = "SolarLabel21"
        Me.SolarLabel21.Size = New System.Drawing.Size(82, 19)
        Me.SolarLabel21.TabIndex = 78056
        Me.SolarLabel21.Text = "Consignado"
        '
        'txtEmprestado
        '
        Me.txtEmprestado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmprestado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEmprestado.ArrowPersonalized = False
        Me.txtEmprestado.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtEmprestado.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmprestado.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEmprestado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmprestado.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmprestado.Enabled = False
        Me.txtEmprestado.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmprestado.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtEmprestado.Location = New System.Drawing.Point(10, 638)
        Me.txtEmprestado.MaxLength = 8
        Me.txtEmprestado.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtEmprestado.MEUDecimais = 2
        Me.txtEmprestado.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEmprestado.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEmprestado.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEmprestado.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtEmprestado.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtEmprestado.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtEmprestado.Name = "txtEmprestado"
        Me.txtEmprestado.PassaFoco = Nothing
        Me.txtEmprestado.Size = New System.Drawing.Size(112, 25)
        Me.txtEmprestado.SizeHeight = 25
        Me.txtEmprestado.TabIndex = 78055
        Me.txtEmprestado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEmprestado.UF = Nothing
        Me.txtEmprestado.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtEmprestado.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtEmprestado.WaterMarkText = ""
        '
        'SolarLabel22
        '
        Me.SolarLabel22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel22.AutoSize = True
        Me.SolarLabel22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel22.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel22.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel22.Location = New System.Drawing.Point(4, 619)
        Me.SolarLabel22.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel22.Name = "SolarLabel22"
        Me.SolarLabel22.Size = New System.Drawing.Size(82, 19)
        Me.SolarLabel22.TabIndex = 78054
        Me.SolarLabel22.Text = "Emprestado"
        '
        'txtConsignado
        '
        Me.txtConsignado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConsignado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtConsignado.ArrowPersonalized = False
        Me.txtConsignado.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtConsignado.BackColor = System.Drawing.SystemColors.Window
        Me.txtConsignado.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtConsignado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConsignado.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtConsignado.Enabled = False
        Me.txtConsignado.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtConsignado.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtConsignado.Location = New System.Drawing.Point(128, 638)
        Me.txtConsignado.MaxLength = 8
        Me.txtConsignado.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtConsignado.MEUDecimais = 2
        Me.txtConsignado.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtConsignado.MEULostFocusColor = System.Drawing.Color.White
        Me.txtConsignado.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtConsignado.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtConsignado.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtConsignado.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtConsignado.Name = "txtConsignado"
        Me.txtConsignado.PassaFoco = Nothing
        Me.txtConsignado.Size = New System.Drawing.Size(112, 25)
        Me.txtConsignado.SizeHeight = 25
        Me.txtConsignado.TabIndex = 78053
        Me.txtConsignado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtConsignado.UF = Nothing
        Me.txtConsignado.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtConsignado.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtConsignado.WaterMarkText = ""
        '
        'SolarLabel5
        '
        Me.SolarLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel5.Location = New System.Drawing.Point(1088, 495)
        Me.SolarLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(56, 19)
        Me.SolarLabel5.TabIndex = 78052
        Me.SolarLabel5.Text = "Mínimo"
        '
        'txtUN_
        '
        Me.txtUN_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtUN_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUN_.ArrowPersonalized = False
        Me.txtUN_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtUN_.BackColor = System.Drawing.SystemColors.Window
        Me.txtUN_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUN_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUN_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUN_.Enabled = False
        Me.txtUN_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUN_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtUN_.Location = New System.Drawing.Point(6, 514)
        Me.txtUN_.MaxLength = 8
        Me.txtUN_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtUN_.MEUDecimais = 2
        Me.txtUN_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUN_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUN_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUN_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtUN_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtUN_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtUN_.Name = "txtUN_"
        Me.txtUN_.PassaFoco = Nothing
        Me.txtUN_.Size = New System.Drawing.Size(37, 25)
        Me.txtUN_.SizeHeight = 25
        Me.txtUN_.TabIndex = 78051
        Me.txtUN_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtUN_.UF = Nothing
        Me.txtUN_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUN_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtUN_.WaterMarkText = ""
        '
        'MetroLabel5
        '
        Me.MetroLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel5.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel5.Location = New System.Drawing.Point(2, 495)
        Me.MetroLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(29, 19)
        Me.MetroLabel5.TabIndex = 78050
        Me.MetroLabel5.Text = "UN"
        '
        'txtOriginal_
        '
        Me.txtOriginal_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOriginal_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOriginal_.ArrowPersonalized = False
        Me.txtOriginal_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtOriginal_.BackColor = System.Drawing.Color.Red
        Me.txtOriginal_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOriginal_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOriginal_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOriginal_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOriginal_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtOriginal_.ForeColor = System.Drawing.Color.White
        Me.txtOriginal_.Location = New System.Drawing.Point(246, 459)
        Me.txtOriginal_.MaxLength = 8
        Me.txtOriginal_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtOriginal_.MEUDecimais = 2
        Me.txtOriginal_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOriginal_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOriginal_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtOriginal_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtOriginal_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtOriginal_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtOriginal_.Name = "txtOriginal_"
        Me.txtOriginal_.PassaFoco = Nothing
        Me.txtOriginal_.Size = New System.Drawing.Size(290, 25)
        Me.txtOriginal_.SizeHeight = 25
        Me.txtOriginal_.TabIndex = 78049
        Me.txtOriginal_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOriginal_.UF = Nothing
        Me.txtOriginal_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtOriginal_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtOriginal_.WaterMarkText = ""
        '
        'txtRef_
        '
        Me.txtRef_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRef_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRef_.ArrowPersonalized = False
        Me.txtRef_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtRef_.BackColor = System.Drawing.SystemColors.Window
        Me.txtRef_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRef_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRef_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRef_.Enabled = False
        Me.txtRef_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRef_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRef_.Location = New System.Drawing.Point(82, 459)
        Me.txtRef_.MaxLength = 8
        Me.txtRef_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtRef_.MEUDecimais = 2
        Me.txtRef_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRef_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRef_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRef_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtRef_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtRef_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtRef_.Name = "txtRef_"
        Me.txtRef_.PassaFoco = Nothing
        Me.txtRef_.Size = New System.Drawing.Size(158, 25)
        Me.txtRef_.SizeHeight = 25
        Me.txtRef_.TabIndex = 78047
        Me.txtRef_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRef_.UF = Nothing
        Me.txtRef_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRef_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtRef_.WaterMarkText = ""
        '
        'txtCProd_
        '
        Me.txtCProd_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCProd_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCProd_.ArrowPersonalized = False
        Me.txtCProd_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtCProd_.BackColor = System.Drawing.SystemColors.Window
        Me.txtCProd_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCProd_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCProd_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCProd_.Enabled = False
        Me.txtCProd_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCProd_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCProd_.Location = New System.Drawing.Point(6, 459)
        Me.txtCProd_.MaxLength = 8
        Me.txtCProd_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtCProd_.MEUDecimais = 2
        Me.txtCProd_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCProd_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCProd_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCProd_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCProd_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCProd_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtCProd_.Name = "txtCProd_"
        Me.txtCProd_.PassaFoco = Nothing
        Me.txtCProd_.Size = New System.Drawing.Size(70, 25)
        Me.txtCProd_.SizeHeight = 25
        Me.txtCProd_.TabIndex = 78045
        Me.txtCProd_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCProd_.UF = Nothing
        Me.txtCProd_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCProd_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtCProd_.WaterMarkText = ""
        '
        'txtNCM_
        '
        Me.txtNCM_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNCM_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNCM_.ArrowPersonalized = False
        Me.txtNCM_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtNCM_.BackColor = System.Drawing.SystemColors.Window
        Me.txtNCM_.BorderColor = System.Drawing.Color.Navy
        Me.txtNCM_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNCM_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNCM_.Enabled = False
        Me.txtNCM_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNCM_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNCM_.Location = New System.Drawing.Point(343, 587)
        Me.txtNCM_.MaxLength = 8
        Me.txtNCM_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtNCM_.MEUDecimais = 2
        Me.txtNCM_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNCM_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNCM_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNCM_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNCM_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtNCM_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtNCM_.Name = "txtNCM_"
        Me.txtNCM_.PassaFoco = Nothing
        Me.txtNCM_.Size = New System.Drawing.Size(91, 25)
        Me.txtNCM_.SizeHeight = 25
        Me.txtNCM_.TabIndex = 78041
        Me.txtNCM_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNCM_.UF = Nothing
        Me.txtNCM_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNCM_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtNCM_.WaterMarkText = ""
        '
        'SolarLabel14
        '
        Me.SolarLabel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel14.AutoSize = True
        Me.SolarLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel14.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel14.Location = New System.Drawing.Point(339, 568)
        Me.SolarLabel14.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel14.Name = "SolarLabel14"
        Me.SolarLabel14.Size = New System.Drawing.Size(41, 19)
        Me.SolarLabel14.TabIndex = 78040
        Me.SolarLabel14.Text = "NCM"
        '
        'txtVencimento_
        '
        Me.txtVencimento_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtVencimento_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVencimento_.ArrowPersonalized = False
        Me.txtVencimento_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtVencimento_.BackColor = System.Drawing.SystemColors.Window
        Me.txtVencimento_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtVencimento_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVencimento_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVencimento_.Enabled = False
        Me.txtVencimento_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVencimento_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVencimento_.Location = New System.Drawing.Point(246, 587)
        Me.txtVencimento_.MaxLength = 8
        Me.txtVencimento_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtVencimento_.MEUDecimais = 2
        Me.txtVencimento_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVencimento_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVencimento_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVencimento_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVencimento_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVencimento_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtVencimento_.Name = "txtVencimento_"
        Me.txtVencimento_.PassaFoco = Nothing
        Me.txtVencimento_.Size = New System.Drawing.Size(91, 25)
        Me.txtVencimento_.SizeHeight = 25
        Me.txtVencimento_.TabIndex = 78039
        Me.txtVencimento_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVencimento_.UF = Nothing
        Me.txtVencimento_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVencimento_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtVencimento_.WaterMarkText = ""
        '
        'SolarLabel13
        '
        Me.SolarLabel13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel13.AutoSize = True
        Me.SolarLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel13.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel13.Location = New System.Drawing.Point(242, 568)
        Me.SolarLabel13.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel13.Name = "SolarLabel13"
        Me.SolarLabel13.Size = New System.Drawing.Size(81, 19)
        Me.SolarLabel13.TabIndex = 78038
        Me.SolarLabel13.Text = "Vencimento"
        '
        'txtVPrazo_
        '
        Me.txtVPrazo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVPrazo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVPrazo_.ArrowPersonalized = False
        Me.txtVPrazo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtVPrazo_.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtVPrazo_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVPrazo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVPrazo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVPrazo_.Enabled = False
        Me.txtVPrazo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVPrazo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVPrazo_.Location = New System.Drawing.Point(678, 587)
        Me.txtVPrazo_.MaxLength = 8
        Me.txtVPrazo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtVPrazo_.MEUDecimais = 2
        Me.txtVPrazo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVPrazo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVPrazo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVPrazo_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVPrazo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVPrazo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtVPrazo_.Name = "txtVPrazo_"
        Me.txtVPrazo_.PassaFoco = Nothing
        Me.txtVPrazo_.Size = New System.Drawing.Size(112, 25)
        Me.txtVPrazo_.SizeHeight = 25
        Me.txtVPrazo_.TabIndex = 78037
        Me.txtVPrazo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVPrazo_.UF = Nothing
        Me.txtVPrazo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVPrazo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtVPrazo_.WaterMarkText = ""
        '
        'SolarLabel12
        '
        Me.SolarLabel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel12.AutoSize = True
        Me.SolarLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel12.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel12.Location = New System.Drawing.Point(691, 562)
        Me.SolarLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel12.Name = "SolarLabel12"
        Me.SolarLabel12.Size = New System.Drawing.Size(99, 19)
        Me.SolarLabel12.TabIndex = 78036
        Me.SolarLabel12.Text = "Valor à PRAZO"
        '
        'txtVVista_
        '
        Me.txtVVista_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVVista_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVVista_.ArrowPersonalized = False
        Me.txtVVista_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtVVista_.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtVVista_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVVista_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVVista_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVVista_.Enabled = False
        Me.txtVVista_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVVista_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVVista_.Location = New System.Drawing.Point(796, 587)
        Me.txtVVista_.MaxLength = 8
        Me.txtVVista_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtVVista_.MEUDecimais = 2
        Me.txtVVista_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVVista_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVVista_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVVista_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVVista_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVVista_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtVVista_.Name = "txtVVista_"
        Me.txtVVista_.PassaFoco = Nothing
        Me.txtVVista_.Size = New System.Drawing.Size(112, 25)
        Me.txtVVista_.SizeHeight = 25
        Me.txtVVista_.TabIndex = 78035
        Me.txtVVista_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVVista_.UF = Nothing
        Me.txtVVista_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVVista_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtVVista_.WaterMarkText = ""
        '
        'SolarLabel11
        '
        Me.SolarLabel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel11.AutoSize = True
        Me.SolarLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel11.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel11.Location = New System.Drawing.Point(818, 562)
        Me.SolarLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel11.Name = "SolarLabel11"
        Me.SolarLabel11.Size = New System.Drawing.Size(90, 19)
        Me.SolarLabel11.TabIndex = 78034
        Me.SolarLabel11.Text = "Valor à VISTA"
        '
        'txtVMinimo_
        '
        Me.txtVMinimo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVMinimo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVMinimo_.ArrowPersonalized = False
        Me.txtVMinimo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtVMinimo_.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtVMinimo_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVMinimo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVMinimo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVMinimo_.Enabled = False
        Me.txtVMinimo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVMinimo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVMinimo_.Location = New System.Drawing.Point(914, 587)
        Me.txtVMinimo_.MaxLength = 8
        Me.txtVMinimo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtVMinimo_.MEUDecimais = 2
        Me.txtVMinimo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVMinimo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVMinimo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVMinimo_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVMinimo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVMinimo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtVMinimo_.Name = "txtVMinimo_"
        Me.txtVMinimo_.PassaFoco = Nothing
        Me.txtVMinimo_.Size = New System.Drawing.Size(112, 25)
        Me.txtVMinimo_.SizeHeight = 25
        Me.txtVMinimo_.TabIndex = 78033
        Me.txtVMinimo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVMinimo_.UF = Nothing
        Me.txtVMinimo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVMinimo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtVMinimo_.WaterMarkText = ""
        '
        'SolarLabel10
        '
        Me.SolarLabel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel10.AutoSize = True
        Me.SolarLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel10.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel10.Location = New System.Drawing.Point(935, 562)
        Me.SolarLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel10.Name = "SolarLabel10"
        Me.SolarLabel10.Size = New System.Drawing.Size(91, 19)
        Me.SolarLabel10.TabIndex = 78032
        Me.SolarLabel10.Text = "Valor Mínimo"
        '
        'txtVPromo_
        '
        Me.txtVPromo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVPromo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVPromo_.ArrowPersonalized = False
        Me.txtVPromo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtVPromo_.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtVPromo_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVPromo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVPromo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVPromo_.Enabled = False
        Me.txtVPromo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVPromo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVPromo_.Location = New System.Drawing.Point(1032, 587)
        Me.txtVPromo_.MaxLength = 8
        Me.txtVPromo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtVPromo_.MEUDecimais = 2
        Me.txtVPromo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVPromo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVPromo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVPromo_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVPromo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVPromo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtVPromo_.Name = "txtVPromo_"
        Me.txtVPromo_.PassaFoco = Nothing
        Me.txtVPromo_.Size = New System.Drawing.Size(112, 25)
        Me.txtVPromo_.SizeHeight = 25
        Me.txtVPromo_.TabIndex = 78031
        Me.txtVPromo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVPromo_.UF = Nothing
        Me.txtVPromo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVPromo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtVPromo_.WaterMarkText = ""
        '
        'SolarLabel9
        '
        Me.SolarLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel9.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel9.Location = New System.Drawing.Point(1038, 562)
        Me.SolarLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(106, 19)
        Me.SolarLabel9.TabIndex = 78030
        Me.SolarLabel9.Text = "Valor Promoção"
        '
        'txtFisico_
        '
        Me.txtFisico_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFisico_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFisico_.ArrowPersonalized = False
        Me.txtFisico_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtFisico_.BackColor = System.Drawing.SystemColors.Window
        Me.txtFisico_.BorderColor = System.Drawing.Color.Red
        Me.txtFisico_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFisico_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFisico_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFisico_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFisico_.ForeColor = System.Drawing.Color.Black
        Me.txtFisico_.Location = New System.Drawing.Point(8, 587)
        Me.txtFisico_.MaxLength = 8
        Me.txtFisico_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtFisico_.MEUDecimais = 8
        Me.txtFisico_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFisico_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFisico_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFisico_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFisico_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFisico_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtFisico_.Name = "txtFisico_"
        Me.txtFisico_.PassaFoco = Nothing
        Me.txtFisico_.Size = New System.Drawing.Size(114, 25)
        Me.txtFisico_.SizeHeight = 25
        Me.txtFisico_.TabIndex = 78029
        Me.txtFisico_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFisico_.UF = Nothing
        Me.txtFisico_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFisico_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtFisico_.WaterMarkText = ""
        '
        'SolarLabel7
        '
        Me.SolarLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(4, 568)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(95, 19)
        Me.SolarLabel7.TabIndex = 78028
        Me.SolarLabel7.Text = "Estoque Físico"
        '
        'txtFiscal_
        '
        Me.txtFiscal_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFiscal_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFiscal_.ArrowPersonalized = False
        Me.txtFiscal_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtFiscal_.BackColor = System.Drawing.SystemColors.Window
        Me.txtFiscal_.BorderColor = System.Drawing.Color.Red
        Me.txtFiscal_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiscal_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiscal_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFiscal_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFiscal_.ForeColor = System.Drawing.Color.Black
        Me.txtFiscal_.Location = New System.Drawing.Point(128, 587)
        Me.txtFiscal_.MaxLength = 8
        Me.txtFiscal_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtFiscal_.MEUDecimais = 8
        Me.txtFiscal_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFiscal_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFiscal_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFiscal_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFiscal_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFiscal_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtFiscal_.Name = "txtFiscal_"
        Me.txtFiscal_.PassaFoco = Nothing
        Me.txtFiscal_.Size = New System.Drawing.Size(112, 25)
        Me.txtFiscal_.SizeHeight = 25
        Me.txtFiscal_.TabIndex = 78027
        Me.txtFiscal_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFiscal_.UF = Nothing
        Me.txtFiscal_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFiscal_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtFiscal_.WaterMarkText = ""
        '
        'SolarLabel8
        '
        Me.SolarLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Enabled = False
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(124, 568)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(94, 19)
        Me.SolarLabel8.TabIndex = 78026
        Me.SolarLabel8.Text = "Estoque Fiscal"
        '
        'txtMaximo_
        '
        Me.txtMaximo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaximo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMaximo_.ArrowPersonalized = False
        Me.txtMaximo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtMaximo_.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaximo_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMaximo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaximo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaximo_.Enabled = False
        Me.txtMaximo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMaximo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtMaximo_.Location = New System.Drawing.Point(914, 514)
        Me.txtMaximo_.MaxLength = 8
        Me.txtMaximo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtMaximo_.MEUDecimais = 2
        Me.txtMaximo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMaximo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMaximo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtMaximo_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtMaximo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtMaximo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtMaximo_.Name = "txtMaximo_"
        Me.txtMaximo_.PassaFoco = Nothing
        Me.txtMaximo_.Size = New System.Drawing.Size(112, 25)
        Me.txtMaximo_.SizeHeight = 25
        Me.txtMaximo_.TabIndex = 78024
        Me.txtMaximo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMaximo_.UF = Nothing
        Me.txtMaximo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtMaximo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtMaximo_.WaterMarkText = ""
        '
        'SolarLabel6
        '
        Me.SolarLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel6.Location = New System.Drawing.Point(968, 495)
        Me.SolarLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(58, 19)
        Me.SolarLabel6.TabIndex = 78023
        Me.SolarLabel6.Text = "Máximo"
        '
        'txtMinimo_
        '
        Me.txtMinimo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMinimo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMinimo_.ArrowPersonalized = False
        Me.txtMinimo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtMinimo_.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinimo_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMinimo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMinimo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinimo_.Enabled = False
        Me.txtMinimo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMinimo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtMinimo_.Location = New System.Drawing.Point(1032, 514)
        Me.txtMinimo_.MaxLength = 8
        Me.txtMinimo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtMinimo_.MEUDecimais = 2
        Me.txtMinimo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMinimo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMinimo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtMinimo_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtMinimo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtMinimo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtMinimo_.Name = "txtMinimo_"
        Me.txtMinimo_.PassaFoco = Nothing
        Me.txtMinimo_.Size = New System.Drawing.Size(112, 25)
        Me.txtMinimo_.SizeHeight = 25
        Me.txtMinimo_.TabIndex = 78022
        Me.txtMinimo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMinimo_.UF = Nothing
        Me.txtMinimo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtMinimo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtMinimo_.WaterMarkText = ""
        '
        'txtLocal_
        '
        Me.txtLocal_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocal_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtLocal_.ArrowPersonalized = False
        Me.txtLocal_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtLocal_.BackColor = System.Drawing.SystemColors.Window
        Me.txtLocal_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtLocal_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocal_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocal_.Enabled = False
        Me.txtLocal_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLocal_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtLocal_.Location = New System.Drawing.Point(640, 514)
        Me.txtLocal_.MaxLength = 8
        Me.txtLocal_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtLocal_.MEUDecimais = 2
        Me.txtLocal_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtLocal_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtLocal_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtLocal_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtLocal_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtLocal_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtLocal_.Name = "txtLocal_"
        Me.txtLocal_.PassaFoco = Nothing
        Me.txtLocal_.Size = New System.Drawing.Size(191, 25)
        Me.txtLocal_.SizeHeight = 25
        Me.txtLocal_.TabIndex = 78021
        Me.txtLocal_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLocal_.UF = Nothing
        Me.txtLocal_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtLocal_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtLocal_.WaterMarkText = ""
        '
        'SolarLabel4
        '
        Me.SolarLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(636, 495)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(77, 19)
        Me.SolarLabel4.TabIndex = 78020
        Me.SolarLabel4.Text = "Localização"
        '
        'txtSecao_
        '
        Me.txtSecao_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSecao_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSecao_.ArrowPersonalized = False
        Me.txtSecao_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtSecao_.BackColor = System.Drawing.SystemColors.Window
        Me.txtSecao_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSecao_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSecao_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSecao_.Enabled = False
        Me.txtSecao_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSecao_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtSecao_.Location = New System.Drawing.Point(443, 514)
        Me.txtSecao_.MaxLength = 8
        Me.txtSecao_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtSecao_.MEUDecimais = 2
        Me.txtSecao_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSecao_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSecao_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSecao_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtSecao_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtSecao_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtSecao_.Name = "txtSecao_"
        Me.txtSecao_.PassaFoco = Nothing
        Me.txtSecao_.Size = New System.Drawing.Size(191, 25)
        Me.txtSecao_.SizeHeight = 25
        Me.txtSecao_.TabIndex = 78019
        Me.txtSecao_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSecao_.UF = Nothing
        Me.txtSecao_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSecao_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtSecao_.WaterMarkText = ""
        '
        'SolarLabel3
        '
        Me.SolarLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(439, 495)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(44, 19)
        Me.SolarLabel3.TabIndex = 78018
        Me.SolarLabel3.Text = "Seção"
        '
        'txtSubGrupo
        '
        Me.txtSubGrupo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSubGrupo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSubGrupo.ArrowPersonalized = False
        Me.txtSubGrupo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtSubGrupo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubGrupo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSubGrupo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubGrupo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSubGrupo.Enabled = False
        Me.txtSubGrupo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSubGrupo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtSubGrupo.Location = New System.Drawing.Point(246, 514)
        Me.txtSubGrupo.MaxLength = 8
        Me.txtSubGrupo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtSubGrupo.MEUDecimais = 2
        Me.txtSubGrupo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSubGrupo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSubGrupo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSubGrupo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtSubGrupo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtSubGrupo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtSubGrupo.Name = "txtSubGrupo"
        Me.txtSubGrupo.PassaFoco = Nothing
        Me.txtSubGrupo.Size = New System.Drawing.Size(191, 25)
        Me.txtSubGrupo.SizeHeight = 25
        Me.txtSubGrupo.TabIndex = 78017
        Me.txtSubGrupo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSubGrupo.UF = Nothing
        Me.txtSubGrupo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSubGrupo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtSubGrupo.WaterMarkText = ""
        '
        'SolarLabel2
        '
        Me.SolarLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(242, 495)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(71, 19)
        Me.SolarLabel2.TabIndex = 78016
        Me.SolarLabel2.Text = "SubGrupo"
        '
        'txtGrupo_
        '
        Me.txtGrupo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtGrupo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtGrupo_.ArrowPersonalized = False
        Me.txtGrupo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtGrupo_.BackColor = System.Drawing.SystemColors.Window
        Me.txtGrupo_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtGrupo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrupo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGrupo_.Enabled = False
        Me.txtGrupo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtGrupo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtGrupo_.Location = New System.Drawing.Point(49, 514)
        Me.txtGrupo_.MaxLength = 8
        Me.txtGrupo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtGrupo_.MEUDecimais = 2
        Me.txtGrupo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtGrupo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtGrupo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtGrupo_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtGrupo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtGrupo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtGrupo_.Name = "txtGrupo_"
        Me.txtGrupo_.PassaFoco = Nothing
        Me.txtGrupo_.Size = New System.Drawing.Size(191, 25)
        Me.txtGrupo_.SizeHeight = 25
        Me.txtGrupo_.TabIndex = 78015
        Me.txtGrupo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGrupo_.UF = Nothing
        Me.txtGrupo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtGrupo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtGrupo_.WaterMarkText = ""
        '
        'SolarLabel1
        '
        Me.SolarLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(45, 495)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(48, 19)
        Me.SolarLabel1.TabIndex = 78014
        Me.SolarLabel1.Text = "Grupo"
        '
        'pnBusca
        '
        Me.pnBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.SolarPanel6)
        Me.pnBusca.Controls.Add(Me.SolarSeparator2)
        Me.pnBusca.Controls.Add(Me.txtFiltroLista)
        Me.pnBusca.Controls.Add(Me.Button2)
        Me.pnBusca.Controls.Add(Me.Button1)
        Me.pnBusca.Controls.Add(Me.Button13)
        Me.pnBusca.Controls.Add(Me.pnEnterRefina)
        Me.pnBusca.Controls.Add(Me.SolarPanel5)
        Me.pnBusca.Controls.Add(Me.SolarPanel3)
        Me.pnBusca.Controls.Add(Me.txtParametro2)
        Me.pnBusca.Controls.Add(Me.NsGroupBox2)
        Me.pnBusca.Controls.Add(Me.NsGroupBox1)
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Location = New System.Drawing.Point(0, 43)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(1151, 88)
        Me.pnBusca.TabIndex = 78012
        '
        'SolarPanel6
        '
        Me.SolarPanel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel6.BackColor = System.Drawing.Color.White
        Me.SolarPanel6.Controls.Add(Me.optTotos)
        Me.SolarPanel6.Controls.Add(Me.SolarLabel24)
        Me.SolarPanel6.Controls.Add(Me.optSem)
        Me.SolarPanel6.Controls.Add(Me.optCom)
        Me.SolarPanel6.Location = New System.Drawing.Point(619, 1)
        Me.SolarPanel6.Name = "SolarPanel6"
        Me.SolarPanel6.Size = New System.Drawing.Size(255, 21)
        Me.SolarPanel6.TabIndex = 78311
        '
        'SolarLabel24
        '
        Me.SolarLabel24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel24.AutoSize = True
        Me.SolarLabel24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel24.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel24.ForeColor = System.Drawing.Color.DodgerBlue
        Me.SolarLabel24.Location = New System.Drawing.Point(3, 0)
        Me.SolarLabel24.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel24.Name = "SolarLabel24"
        Me.SolarLabel24.Size = New System.Drawing.Size(102, 19)
        Me.SolarLabel24.TabIndex = 78338
        Me.SolarLabel24.Text = "Disponibilidade"
        '
        'SolarSeparator2
        '
        Me.SolarSeparator2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarSeparator2.AutoSize = True
        Me.SolarSeparator2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator2.Font = New System.Drawing.Font("Microsoft Sans Serif", 56.0!)
        Me.SolarSeparator2.Location = New System.Drawing.Point(807, 0)
        Me.SolarSeparator2.Name = "SolarSeparator2"
        Me.SolarSeparator2.Size = New System.Drawing.Size(2, 87)
        Me.SolarSeparator2.TabIndex = 78310
        '
        'txtFiltroLista
        '
        Me.txtFiltroLista.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFiltroLista.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFiltroLista.ArrowPersonalized = False
        Me.txtFiltroLista.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtFiltroLista.BackColor = System.Drawing.SystemColors.Window
        Me.txtFiltroLista.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFiltroLista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiltroLista.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtFiltroLista.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtFiltroLista.Location = New System.Drawing.Point(815, 55)
        Me.txtFiltroLista.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Palavras
        Me.txtFiltroLista.MEUDecimais = 2
        Me.txtFiltroLista.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFiltroLista.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFiltroLista.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFiltroLista.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFiltroLista.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFiltroLista.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoLivre
        Me.txtFiltroLista.Name = "txtFiltroLista"
        Me.txtFiltroLista.PassaFoco = Nothing
        Me.txtFiltroLista.Size = New System.Drawing.Size(215, 27)
        Me.txtFiltroLista.SizeHeight = 25
        Me.txtFiltroLista.TabIndex = 78309
        Me.txtFiltroLista.UF = Nothing
        Me.txtFiltroLista.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFiltroLista.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtFiltroLista.WaterMarkText = "Filtrar no Resultado Listado"
        '
        'pnEnterRefina
        '
        Me.pnEnterRefina.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnEnterRefina.BackColor = System.Drawing.Color.White
        Me.pnEnterRefina.Controls.Add(Me.optEnterN)
        Me.pnEnterRefina.Controls.Add(Me.optEnterS)
        Me.pnEnterRefina.Enabled = False
        Me.pnEnterRefina.Location = New System.Drawing.Point(877, 2)
        Me.pnEnterRefina.Name = "pnEnterRefina"
        Me.pnEnterRefina.Size = New System.Drawing.Size(54, 41)
        Me.pnEnterRefina.TabIndex = 78123
        '
        'SolarPanel5
        '
        Me.SolarPanel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel5.BackColor = System.Drawing.Color.White
        Me.SolarPanel5.Controls.Add(Me.chkRefinaN)
        Me.SolarPanel5.Controls.Add(Me.chkRefinaS)
        Me.SolarPanel5.Location = New System.Drawing.Point(934, 2)
        Me.SolarPanel5.Name = "SolarPanel5"
        Me.SolarPanel5.Size = New System.Drawing.Size(103, 41)
        Me.SolarPanel5.TabIndex = 78122
        '
        'SolarPanel3
        '
        Me.SolarPanel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.Controls.Add(Me.chkDesab)
        Me.SolarPanel3.Controls.Add(Me.chkTodos)
        Me.SolarPanel3.Location = New System.Drawing.Point(1043, 2)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(103, 41)
        Me.SolarPanel3.TabIndex = 77981
        '
        'chkDesab
        '
        Me.chkDesab.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkDesab.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkDesab.Location = New System.Drawing.Point(3, 23)
        Me.chkDesab.Name = "chkDesab"
        Me.chkDesab.Size = New System.Drawing.Size(98, 16)
        Me.chkDesab.TabIndex = 77980
        Me.chkDesab.Text = "Desabilitados"
        '
        'chkTodos
        '
        Me.chkTodos.Checked = True
        Me.chkTodos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkTodos.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkTodos.Location = New System.Drawing.Point(3, 1)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(87, 16)
        Me.chkTodos.TabIndex = 77981
        Me.chkTodos.TabStop = True
        Me.chkTodos.Text = "Habilitados"
        '
        'txtParametro2
        '
        Me.txtParametro2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro2.ArrowPersonalized = False
        Me.txtParametro2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtParametro2.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro2.Enabled = False
        Me.txtParametro2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtParametro2.Location = New System.Drawing.Point(501, 56)
        Me.txtParametro2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Palavras
        Me.txtParametro2.MEUDecimais = 2
        Me.txtParametro2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro2.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtParametro2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoLivre
        Me.txtParametro2.Name = "txtParametro2"
        Me.txtParametro2.PassaFoco = Nothing
        Me.txtParametro2.Size = New System.Drawing.Size(300, 27)
        Me.txtParametro2.SizeHeight = 25
        Me.txtParametro2.TabIndex = 77980
        Me.txtParametro2.UF = Nothing
        Me.txtParametro2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtParametro2.WaterMarkText = "Filtro 2 (Informe o critério para sua Busca.)"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Controls.Add(Me.optpessoa)
        Me.NsGroupBox2.Controls.Add(Me.chkNao)
        Me.NsGroupBox2.Controls.Add(Me.optObs)
        Me.NsGroupBox2.Controls.Add(Me.optLocal)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(294, 1)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(188, 84)
        Me.NsGroupBox2.TabIndex = 77979
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Filtro 2 (F9 para trocar)"
        '
        'chkNao
        '
        Me.chkNao.Checked = True
        Me.chkNao.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkNao.Location = New System.Drawing.Point(98, 21)
        Me.chkNao.Name = "chkNao"
        Me.chkNao.Size = New System.Drawing.Size(87, 16)
        Me.chkNao.TabIndex = 77980
        Me.chkNao.TabStop = True
        Me.chkNao.Text = "Não Usar"
        '
        'optObs
        '
        Me.optObs.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optObs.Location = New System.Drawing.Point(5, 60)
        Me.optObs.Name = "optObs"
        Me.optObs.Size = New System.Drawing.Size(87, 19)
        Me.optObs.TabIndex = 77978
        Me.optObs.Text = "Aplicação"
        '
        'optLocal
        '
        Me.optLocal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optLocal.Location = New System.Drawing.Point(5, 38)
        Me.optLocal.Name = "optLocal"
        Me.optLocal.Size = New System.Drawing.Size(87, 19)
        Me.optLocal.TabIndex = 77979
        Me.optLocal.Text = "Locação"
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.optMarca)
        Me.NsGroupBox1.Controls.Add(Me.optOriginal)
        Me.NsGroupBox1.Controls.Add(Me.optRef)
        Me.NsGroupBox1.Controls.Add(Me.optNProd)
        Me.NsGroupBox1.Controls.Add(Me.optCProd)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(105, 1)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(188, 84)
        Me.NsGroupBox1.TabIndex = 77978
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Filtro 1 (F8 para trocar)"
        '
        'optMarca
        '
        Me.optMarca.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optMarca.Location = New System.Drawing.Point(96, 14)
        Me.optMarca.Name = "optMarca"
        Me.optMarca.Size = New System.Drawing.Size(87, 23)
        Me.optMarca.TabIndex = 77977
        Me.optMarca.Text = "Marca"
        '
        'optOriginal
        '
        Me.optOriginal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optOriginal.Location = New System.Drawing.Point(96, 61)
        Me.optOriginal.Name = "optOriginal"
        Me.optOriginal.Size = New System.Drawing.Size(87, 19)
        Me.optOriginal.TabIndex = 77976
        Me.optOriginal.Text = "Original"
        '
        'optRef
        '
        Me.optRef.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optRef.Location = New System.Drawing.Point(96, 39)
        Me.optRef.Name = "optRef"
        Me.optRef.Size = New System.Drawing.Size(87, 19)
        Me.optRef.TabIndex = 77975
        Me.optRef.Text = "Referência"
        '
        'optNProd
        '
        Me.optNProd.Checked = True
        Me.optNProd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNProd.Location = New System.Drawing.Point(3, 61)
        Me.optNProd.Name = "optNProd"
        Me.optNProd.Size = New System.Drawing.Size(97, 19)
        Me.optNProd.TabIndex = 24
        Me.optNProd.TabStop = True
        Me.optNProd.Text = "Descrição"
        '
        'optCProd
        '
        Me.optCProd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCProd.Location = New System.Drawing.Point(3, 39)
        Me.optCProd.Name = "optCProd"
        Me.optCProd.Size = New System.Drawing.Size(68, 19)
        Me.optCProd.TabIndex = 22
        Me.optCProd.Text = "Código"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 56.0!)
        Me.SolarSeparator1.Location = New System.Drawing.Point(488, -2)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 87)
        Me.SolarSeparator1.TabIndex = 77974
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 84)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Enabled = False
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtParametro.Location = New System.Drawing.Point(501, 23)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Palavras
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoLivre
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(300, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtParametro.WaterMarkText = "Filtro 1 (Informe o critério para sua Busca.)"
        '
        'SolarLabel18
        '
        Me.SolarLabel18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel18.AutoSize = True
        Me.SolarLabel18.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel18.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel18.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel18.Location = New System.Drawing.Point(2, 437)
        Me.SolarLabel18.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel18.Name = "SolarLabel18"
        Me.SolarLabel18.Size = New System.Drawing.Size(53, 19)
        Me.SolarLabel18.TabIndex = 78044
        Me.SolarLabel18.Text = "Código"
        '
        'SolarLabel19
        '
        Me.SolarLabel19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel19.AutoSize = True
        Me.SolarLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel19.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel19.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel19.Location = New System.Drawing.Point(78, 437)
        Me.SolarLabel19.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel19.Name = "SolarLabel19"
        Me.SolarLabel19.Size = New System.Drawing.Size(71, 19)
        Me.SolarLabel19.TabIndex = 78046
        Me.SolarLabel19.Text = "Referencia"
        '
        'SolarLabel20
        '
        Me.SolarLabel20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel20.AutoSize = True
        Me.SolarLabel20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel20.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel20.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel20.Location = New System.Drawing.Point(242, 437)
        Me.SolarLabel20.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel20.Name = "SolarLabel20"
        Me.SolarLabel20.Size = New System.Drawing.Size(57, 19)
        Me.SolarLabel20.TabIndex = 78048
        Me.SolarLabel20.Text = "Original"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Controls.Add(Me.lblResult)
        Me.SolarPanel1.Controls.Add(Me.lblTempo)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 669)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1150, 28)
        Me.SolarPanel1.TabIndex = 77946
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(782, 6)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
        '
        'lblVersao
        '
        Me.lblVersao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVersao.AutoSize = True
        Me.lblVersao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVersao.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.lblVersao.ForeColor = System.Drawing.Color.White
        Me.lblVersao.Location = New System.Drawing.Point(12, 3)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(0, 20)
        Me.lblVersao.TabIndex = 28
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.Yellow
        Me.lblResult.Location = New System.Drawing.Point(475, 5)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(301, 20)
        Me.lblResult.TabIndex = 77982
        Me.lblResult.Text = "Aguarde Carregando !!!"
        Me.lblResult.Visible = False
        '
        'lblTempo
        '
        Me.lblTempo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTempo.AutoSize = True
        Me.lblTempo.BackColor = System.Drawing.Color.White
        Me.lblTempo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblTempo.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblTempo.ForeColor = System.Drawing.Color.Navy
        Me.lblTempo.Location = New System.Drawing.Point(198, 5)
        Me.lblTempo.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTempo.Name = "lblTempo"
        Me.lblTempo.Size = New System.Drawing.Size(0, 19)
        Me.lblTempo.TabIndex = 78121
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.lblAguarde)
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1150, 42)
        Me.SolarBarraMenu.TabIndex = 77945
        '
        'lblAguarde
        '
        Me.lblAguarde.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAguarde.ForeColor = System.Drawing.Color.Yellow
        Me.lblAguarde.Location = New System.Drawing.Point(849, 14)
        Me.lblAguarde.Name = "lblAguarde"
        Me.lblAguarde.Size = New System.Drawing.Size(238, 16)
        Me.lblAguarde.TabIndex = 19
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(404, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Consulta Produtos"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1093, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        '
        'NsControlButton2
        '
        Me.NsControlButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco
        Me.NsControlButton2.Location = New System.Drawing.Point(3, 2)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78131
        Me.NsControlButton2.UseVisualStyleBackColor = False
        '
        'NsControlButton1
        '
        Me.NsControlButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton1.ForeColor = System.Drawing.Color.White
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(27, 2)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78130
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.filtroBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'mCprod
        '
        Me.mCprod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.mCprod.DataPropertyName = "Cprod"
        Me.mCprod.HeaderText = "Código"
        Me.mCprod.Name = "mCprod"
        Me.mCprod.ReadOnly = True
        Me.mCprod.Width = 60
        '
        'Ref
        '
        Me.Ref.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ref.DataPropertyName = "Ref"
        Me.Ref.HeaderText = "Referência"
        Me.Ref.Name = "Ref"
        Me.Ref.ReadOnly = True
        Me.Ref.Width = 150
        '
        'Original
        '
        Me.Original.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Original.DataPropertyName = "Original"
        Me.Original.HeaderText = "Original"
        Me.Original.Name = "Original"
        Me.Original.ReadOnly = True
        Me.Original.Width = 150
        '
        'mNProd
        '
        Me.mNProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.mNProd.DataPropertyName = "NProd"
        Me.mNProd.HeaderText = "Descrição"
        Me.mNProd.Name = "mNProd"
        Me.mNProd.ReadOnly = True
        '
        'UN
        '
        Me.UN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UN.DataPropertyName = "UN"
        Me.UN.HeaderText = "UN"
        Me.UN.Name = "UN"
        Me.UN.ReadOnly = True
        Me.UN.Width = 30
        '
        'Venda
        '
        Me.Venda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Venda.DataPropertyName = "Venda"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0,00"
        Me.Venda.DefaultCellStyle = DataGridViewCellStyle3
        Me.Venda.HeaderText = "R$ Valor"
        Me.Venda.Name = "Venda"
        Me.Venda.ReadOnly = True
        Me.Venda.Width = 120
        '
        'CClifor
        '
        Me.CClifor.DataPropertyName = "CClifor"
        Me.CClifor.HeaderText = "CClifor"
        Me.CClifor.Name = "CClifor"
        Me.CClifor.ReadOnly = True
        Me.CClifor.Visible = False
        Me.CClifor.Width = 77
        '
        'NClifor
        '
        Me.NClifor.DataPropertyName = "NClifor"
        Me.NClifor.HeaderText = "NClifor"
        Me.NClifor.Name = "NClifor"
        Me.NClifor.ReadOnly = True
        Me.NClifor.Visible = False
        Me.NClifor.Width = 79
        '
        'Obs
        '
        Me.Obs.DataPropertyName = "Obs"
        Me.Obs.HeaderText = "Obs"
        Me.Obs.Name = "Obs"
        Me.Obs.ReadOnly = True
        Me.Obs.Visible = False
        Me.Obs.Width = 58
        '
        'Cgru
        '
        Me.Cgru.DataPropertyName = "Cgru"
        Me.Cgru.HeaderText = "Grupo"
        Me.Cgru.Name = "Cgru"
        Me.Cgru.ReadOnly = True
        Me.Cgru.Visible = False
        Me.Cgru.Width = 73
        '
        'CSub
        '
        Me.CSub.DataPropertyName = "CSub"
        Me.CSub.HeaderText = "SubGrupo"
        Me.CSub.Name = "CSub"
        Me.CSub.ReadOnly = True
        Me.CSub.Visible = False
        Me.CSub.Width = 98
        '
        'CSec
        '
        Me.CSec.DataPropertyName = "CSec"
        Me.CSec.HeaderText = "Secao"
        Me.CSec.Name = "CSec"
        Me.CSec.ReadOnly = True
        Me.CSec.Visible = False
        Me.CSec.Width = 72
        '
        'Local
        '
        Me.Local.DataPropertyName = "Local"
        Me.Local.HeaderText = "Local"
        Me.Local.Name = "Local"
        Me.Local.ReadOnly = True
        Me.Local.Visible = False
        Me.Local.Width = 67
        '
        'QMinimo
        '
        Me.QMinimo.DataPropertyName = "QMinimo"
        Me.QMinimo.HeaderText = "QMinimo"
        Me.QMinimo.Name = "QMinimo"
        Me.QMinimo.ReadOnly = True
        Me.QMinimo.Visible = False
        Me.QMinimo.Width = 94
        '
        'QMaximo
        '
        Me.QMaximo.DataPropertyName = "QMaximo"
        Me.QMaximo.HeaderText = "QMaximo"
        Me.QMaximo.Name = "QMaximo"
        Me.QMaximo.ReadOnly = True
        Me.QMaximo.Visible = False
        Me.QMaximo.Width = 97
        '
        'Fisico
        '
        Me.Fisico.DataPropertyName = "Fisico"
        Me.Fisico.HeaderText = "Fisico"
        Me.Fisico.Name = "Fisico"
        Me.Fisico.ReadOnly = True
        Me.Fisico.Visible = False
        Me.Fisico.Width = 69
        '
        'Peso
        '
        Me.Peso.DataPropertyName = "Peso"
        Me.Peso.HeaderText = "Vencimento"
        Me.Peso.Name = "Peso"
        Me.Peso.ReadOnly = True
        Me.Peso.Visible = False
        Me.Peso.Width = 110
        '
        'NCM
        '
        Me.NCM.DataPropertyName = "NCM"
        Me.NCM.HeaderText = "NCM"
        Me.NCM.Name = "NCM"
        Me.NCM.ReadOnly = True
        Me.NCM.Visible = False
        Me.NCM.Width = 65
        '
        'Empres
        '
        Me.Empres.DataPropertyName = "Empres"
        Me.Empres.HeaderText = "Empres"
        Me.Empres.Name = "Empres"
        Me.Empres.ReadOnly = True
        Me.Empres.Visible = False
        Me.Empres.Width = 81
        '
        'Consig
        '
        Me.Consig.DataPropertyName = "Consig"
        Me.Consig.HeaderText = "Consig"
        Me.Consig.Name = "Consig"
        Me.Consig.ReadOnly = True
        Me.Consig.Visible = False
        Me.Consig.Width = 77
        '
        'Reserva
        '
        Me.Reserva.DataPropertyName = "Reserva"
        Me.Reserva.HeaderText = "Reserva"
        Me.Reserva.Name = "Reserva"
        Me.Reserva.ReadOnly = True
        Me.Reserva.Visible = False
        Me.Reserva.Width = 83
        '
        'Depos
        '
        Me.Depos.DataPropertyName = "Depos"
        Me.Depos.HeaderText = "Depos"
        Me.Depos.Name = "Depos"
        Me.Depos.ReadOnly = True
        Me.Depos.Visible = False
        Me.Depos.Width = 75
        '
        'CSTPIS
        '
        Me.CSTPIS.DataPropertyName = "CSTPIS"
        Me.CSTPIS.HeaderText = "CSTPIS"
        Me.CSTPIS.Name = "CSTPIS"
        Me.CSTPIS.ReadOnly = True
        Me.CSTPIS.Visible = False
        Me.CSTPIS.Width = 77
        '
        'CSTCOFINS
        '
        Me.CSTCOFINS.DataPropertyName = "CSTCOFINS"
        Me.CSTCOFINS.HeaderText = "CSTCOFINS"
        Me.CSTCOFINS.Name = "CSTCOFINS"
        Me.CSTCOFINS.ReadOnly = True
        Me.CSTCOFINS.Visible = False
        Me.CSTCOFINS.Width = 106
        '
        'CST
        '
        Me.CST.DataPropertyName = "CST"
        Me.CST.HeaderText = "CST"
        Me.CST.Name = "CST"
        Me.CST.ReadOnly = True
        Me.CST.Visible = False
        Me.CST.Width = 57
        '
        'VVista
        '
        Me.VVista.DataPropertyName = "VVista"
        Me.VVista.HeaderText = "VVista"
        Me.VVista.Name = "VVista"
        Me.VVista.ReadOnly = True
        Me.VVista.Visible = False
        Me.VVista.Width = 73
        '
        'VMinimo
        '
        Me.VMinimo.DataPropertyName = "VMinimo"
        Me.VMinimo.HeaderText = "VMinimo"
        Me.VMinimo.Name = "VMinimo"
        Me.VMinimo.ReadOnly = True
        Me.VMinimo.Visible = False
        Me.VMinimo.Width = 92
        '
        'VPromo
        '
        Me.VPromo.DataPropertyName = "VPromo"
        Me.VPromo.HeaderText = "VPromo"
        Me.VPromo.Name = "VPromo"
        Me.VPromo.ReadOnly = True
        Me.VPromo.Visible = False
        Me.VPromo.Width = 85
        '
        'DUReaj
        '
        Me.DUReaj.DataPropertyName = "DUReaj"
        Me.DUReaj.HeaderText = "DUReaj"
        Me.DUReaj.Name = "DUReaj"
        Me.DUReaj.ReadOnly = True
        Me.DUReaj.Visible = False
        Me.DUReaj.Width = 82
        '
        'CMC
        '
        Me.CMC.DataPropertyName = "CMC"
        Me.CMC.HeaderText = "CMC"
        Me.CMC.Name = "CMC"
        Me.CMC.ReadOnly = True
        Me.CMC.Visible = False
        Me.CMC.Width = 63
        '
        'Fabrica
        '
        Me.Fabrica.DataPropertyName = "Fabrica"
        Me.Fabrica.HeaderText = "Fabrica"
        Me.Fabrica.Name = "Fabrica"
        Me.Fabrica.ReadOnly = True
        Me.Fabrica.Visible = False
        Me.Fabrica.Width = 79
        '
        'Fiscal
        '
        Me.Fiscal.DataPropertyName = "Fiscal"
        Me.Fiscal.HeaderText = "Fiscal"
        Me.Fiscal.Name = "Fiscal"
        Me.Fiscal.ReadOnly = True
        Me.Fiscal.Visible = False
        Me.Fiscal.Width = 68
        '
        'NGru
        '
        Me.NGru.DataPropertyName = "NGru"
        Me.NGru.HeaderText = "NGru"
        Me.NGru.Name = "NGru"
        Me.NGru.ReadOnly = True
        Me.NGru.Visible = False
        Me.NGru.Width = 66
        '
        'NSub
        '
        Me.NSub.DataPropertyName = "NSub"
        Me.NSub.HeaderText = "NSub"
        Me.NSub.Name = "NSub"
        Me.NSub.ReadOnly = True
        Me.NSub.Visible = False
        Me.NSub.Width = 68
        '
        'NSec
        '
        Me.NSec.DataPropertyName = "NSec"
        Me.NSec.HeaderText = "NSec"
        Me.NSec.Name = "NSec"
        Me.NSec.ReadOnly = True
        Me.NSec.Visible = False
        Me.NSec.Width = 66
        '
        'frmConsultaProdutos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1150, 697)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.dgProdutos)
        Me.Controls.Add(Me.lstResultadoCK)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarLabel69)
        Me.Controls.Add(Me.txtUltimoFornecedor)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstAgrupados)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.lstSimilar)
        Me.Controls.Add(Me.txtUltReajuste)
        Me.Controls.Add(Me.SolarLabel68)
        Me.Controls.Add(Me.SolarLabel67)
        Me.Controls.Add(Me.txtObs_)
        Me.Controls.Add(Me.txtFabrica)
        Me.Controls.Add(Me.SolarLabel62)
        Me.Controls.Add(Me.SolarLabel60)
        Me.Controls.Add(Me.txtCMC)
        Me.Controls.Add(Me.SolarPanel4)
        Me.Controls.Add(Me.SolarLabel56)
        Me.Controls.Add(Me.txtReserva)
        Me.Controls.Add(Me.SolarLabel23)
        Me.Controls.Add(Me.txtDeposito)
        Me.Controls.Add(Me.SolarLabel21)
        Me.Controls.Add(Me.txtEmprestado)
        Me.Controls.Add(Me.SolarLabel22)
        Me.Controls.Add(Me.txtConsignado)
        Me.Controls.Add(Me.SolarLabel5)
        Me.Controls.Add(Me.txtUN_)
        Me.Controls.Add(Me.MetroLabel5)
        Me.Controls.Add(Me.txtOriginal_)
        Me.Controls.Add(Me.txtRef_)
        Me.Controls.Add(Me.txtCProd_)
        Me.Controls.Add(Me.NsGroupBox3)
        Me.Controls.Add(Me.txtNCM_)
        Me.Controls.Add(Me.SolarLabel14)
        Me.Controls.Add(Me.txtVencimento_)
        Me.Controls.Add(Me.SolarLabel13)
        Me.Controls.Add(Me.txtVPrazo_)
        Me.Controls.Add(Me.SolarLabel12)
        Me.Controls.Add(Me.txtVVista_)
        Me.Controls.Add(Me.SolarLabel11)
        Me.Controls.Add(Me.txtVMinimo_)
        Me.Controls.Add(Me.SolarLabel10)
        Me.Controls.Add(Me.txtVPromo_)
        Me.Controls.Add(Me.SolarLabel9)
        Me.Controls.Add(Me.txtFisico_)
        Me.Controls.Add(Me.SolarLabel7)
        Me.Controls.Add(Me.txtFiscal_)
        Me.Controls.Add(Me.SolarLabel8)
        Me.Controls.Add(Me.txtMaximo_)
        Me.Controls.Add(Me.SolarLabel6)
        Me.Controls.Add(Me.txtMinimo_)
        Me.Controls.Add(Me.txtLocal_)
        Me.Controls.Add(Me.SolarLabel4)
        Me.Controls.Add(Me.txtSecao_)
        Me.Controls.Add(Me.SolarLabel3)
        Me.Controls.Add(Me.txtSubGrupo)
        Me.Controls.Add(Me.SolarLabel2)
        Me.Controls.Add(Me.txtGrupo_)
        Me.Controls.Add(Me.SolarLabel1)
        Me.Controls.Add(Me.pnBusca)
        Me.Controls.Add(Me.lstResultado)
        Me.Controls.Add(Me.SolarLabel18)
        Me.Controls.Add(Me.SolarLabel19)
        Me.Controls.Add(Me.SolarLabel20)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConsultaProdutos"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta Produtos"
        Me.TopMost = True
        Me.NsGroupBox3.ResumeLayout(False)
        Me.NsGroupBox3.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel4.ResumeLayout(False)
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        Me.SolarPanel6.ResumeLayout(False)
        Me.SolarPanel6.PerformLayout()
        Me.pnEnterRefina.ResumeLayout(False)
        Me.SolarPanel5.ResumeLayout(False)
        Me.SolarPanel3.ResumeLayout(False)
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
