Partial Class frmConsultaAreceber
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaAreceber))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSelecionado = New Solar.Core.SolarTextBox_()
        Me.txtVC = New Solar.Core.SolarTextBox_()
        Me.txtVH = New Solar.Core.SolarTextBox_()
        Me.txtTotal = New Solar.Core.SolarTextBox_()
        Me.txtSaldo = New Solar.Core.SolarTextBox_()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtExceto = New Solar.Core.SolarTextBox_()
        Me.SolarTextBox1 = New Solar.Core.SolarTextBox_()
        Me.optCódigo = New System.Windows.Forms.RadioButton()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.btnAbrirPDF = New Solar.Core.SolarUIButtonRodape()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.dvDocumentos = New System.Windows.Forms.DataGridView()
        Me.Situacao = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVenc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Apelido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CPFCNPJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Selecionar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.sinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obs1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COutro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pnSelecionado = New Solar.Core.SolarPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.txtPDF = New Solar.Core.SolarTextBox_()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtLinhaDigitavel = New Solar.Core.SolarTextBox_()
        Me.txtNossoNUmero = New Solar.Core.SolarTextBox_()
        Me.SolarSeparator3 = New Solar.Core.SolarSeparator()
        Me.SolarSeparator2 = New Solar.Core.SolarSeparator()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.picInfoCoi = New System.Windows.Forms.PictureBox()
        Me.optCConta = New System.Windows.Forms.RadioButton()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.optSaldo = New System.Windows.Forms.RadioButton()
        Me.optValor = New System.Windows.Forms.RadioButton()
        Me.optNossoNumero = New System.Windows.Forms.RadioButton()
        Me.optDoc = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.optIE = New System.Windows.Forms.RadioButton()
        Me.optCPFCNPJ = New System.Windows.Forms.RadioButton()
        Me.optNome = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboSutuacao = New Solar.Core.SolarComboBox_()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cboTipo = New Solar.Core.SolarComboBox_()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optEmis = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optMov = New System.Windows.Forms.RadioButton()
        Me.optVenc = New System.Windows.Forms.RadioButton()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox2.SuspendLayout()
        Me.pnSelecionado.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tm1
        '
        '
        'txtSelecionado
        '
        Me.txtSelecionado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSelecionado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSelecionado.ArrowPersonalized = False
        Me.txtSelecionado.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.RectangleAround
        Me.txtSelecionado.BackColor = System.Drawing.Color.DarkCyan
        Me.txtSelecionado.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSelecionado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSelecionado.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSelecionado.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtSelecionado.ForeColor = System.Drawing.Color.White
        Me.txtSelecionado.Location = New System.Drawing.Point(67, 3)
        Me.txtSelecionado.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtSelecionado.MEUDecimais = 2
        Me.txtSelecionado.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSelecionado.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSelecionado.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSelecionado.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtSelecionado.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSelecionado.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Dinheiro
        Me.txtSelecionado.Name = "txtSelecionado"
        Me.txtSelecionado.PassaFoco = Nothing
        Me.txtSelecionado.Size = New System.Drawing.Size(131, 25)
        Me.txtSelecionado.SizeHeight = 25
        Me.txtSelecionado.TabIndex = 78140
        Me.txtSelecionado.Text = "0,00"
        Me.txtSelecionado.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSelecionado, resources.GetString("txtSelecionado.ToolTip"))
        Me.txtSelecionado.UF = Nothing
        Me.txtSelecionado.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSelecionado.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtSelecionado.WaterMarkText = "Obrigatório"
        '
        'txtVC
        '
        Me.txtVC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVC.ArrowPersonalized = False
        Me.txtVC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.RectangleAround
        Me.txtVC.BackColor = System.Drawing.Color.Red
        Me.txtVC.BorderColor = System.Drawing.Color.Red
        Me.txtVC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtVC.ForeColor = System.Drawing.Color.White
        Me.txtVC.Location = New System.Drawing.Point(750, 41)
        Me.txtVC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtVC.MEUDecimais = 2
        Me.txtVC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVC.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Dinheiro
        Me.txtVC.Name = "txtVC"
        Me.txtVC.PassaFoco = Nothing
        Me.txtVC.Size = New System.Drawing.Size(126, 25)
        Me.txtVC.SizeHeight = 25
        Me.txtVC.TabIndex = 78137
        Me.txtVC.Text = "0,00"
        Me.txtVC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVC, "  ")
        Me.txtVC.UF = Nothing
        Me.txtVC.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtVC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtVC.WaterMarkText = "Obrigatório"
        '
        'txtVH
        '
        Me.txtVH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVH.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVH.ArrowPersonalized = False
        Me.txtVH.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.RectangleAround
        Me.txtVH.BackColor = System.Drawing.Color.Gold
        Me.txtVH.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtVH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVH.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVH.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtVH.Location = New System.Drawing.Point(751, 88)
        Me.txtVH.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtVH.MEUDecimais = 2
        Me.txtVH.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVH.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVH.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVH.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVH.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVH.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Dinheiro
        Me.txtVH.Name = "txtVH"
        Me.txtVH.PassaFoco = Nothing
        Me.txtVH.Size = New System.Drawing.Size(126, 25)
        Me.txtVH.SizeHeight = 25
        Me.txtVH.TabIndex = 78135
        Me.txtVH.Text = "0,00"
        Me.txtVH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVH, "  ")
        Me.txtVH.UF = Nothing
        Me.txtVH.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtVH.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtVH.WaterMarkText = "Obrigatório"
        '
        'txtTotal
        '
        Me.txtTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotal.ArrowPersonalized = False
        Me.txtTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.RectangleAround
        Me.txtTotal.BackColor = System.Drawing.Color.Snow
        Me.txtTotal.BorderColor = System.Drawing.Color.Olive
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtTotal.Location = New System.Drawing.Point(890, 41)
        Me.txtTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtTotal.MEUDecimais = 2
        Me.txtTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTotal.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Dinheiro
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.PassaFoco = Nothing
        Me.txtTotal.Size = New System.Drawing.Size(126, 25)
        Me.txtTotal.SizeHeight = 25
        Me.txtTotal.TabIndex = 78133
        Me.txtTotal.Text = "0,00"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotal, "  ")
        Me.txtTotal.UF = Nothing
        Me.txtTotal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtTotal.WaterMarkText = "Obrigatório"
        '
        'txtSaldo
        '
        Me.txtSaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSaldo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSaldo.ArrowPersonalized = False
        Me.txtSaldo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.RectangleAround
        Me.txtSaldo.BackColor = System.Drawing.Color.Snow
        Me.txtSaldo.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSaldo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSaldo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSaldo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtSaldo.Location = New System.Drawing.Point(891, 88)
        Me.txtSaldo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtSaldo.MEUDecimais = 2
        Me.txtSaldo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSaldo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSaldo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSaldo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtSaldo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSaldo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Dinheiro
        Me.txtSaldo.Name = "txtSaldo"
        Me.txtSaldo.PassaFoco = Nothing
        Me.txtSaldo.Size = New System.Drawing.Size(126, 25)
        Me.txtSaldo.SizeHeight = 25
        Me.txtSaldo.TabIndex = 78131
        Me.txtSaldo.Text = "0,00"
        Me.txtSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSaldo, "  ")
        Me.txtSaldo.UF = Nothing
        Me.txtSaldo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSaldo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtSaldo.WaterMarkText = "Obrigatório"
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.CheckBox1.Location = New System.Drawing.Point(1010, 86)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(19, 24)
        Me.CheckBox1.TabIndex = 78154
        Me.CheckBox1.Text = "CheckBox1"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "Clique para selecionar TODOS")
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'txtExceto
        '
        Me.txtExceto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExceto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtExceto.ArrowPersonalized = False
        Me.txtExceto.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.RectangleAround
        Me.txtExceto.BackColor = System.Drawing.SystemColors.Window
        Me.txtExceto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtExceto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExceto.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtExceto.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtExceto.Location = New System.Drawing.Point(697, 1)
        Me.txtExceto.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtExceto.MEUDecimais = 2
        Me.txtExceto.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtExceto.MEULostFocusColor = System.Drawing.Color.White
        Me.txtExceto.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtExceto.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtExceto.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtExceto.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoSimples
        Me.txtExceto.Name = "txtExceto"
        Me.txtExceto.PassaFoco = Nothing
        Me.txtExceto.Size = New System.Drawing.Size(90, 27)
        Me.txtExceto.SizeHeight = 25
        Me.txtExceto.TabIndex = 78152
        Me.ToolTip1.SetToolTip(Me.txtExceto, "Quer temover alguma coisa da Busca..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Então Digite PARTE DO NOME da pessoa que des" & _
        "eja remover desta pesquisa.")
        Me.txtExceto.UF = Nothing
        Me.txtExceto.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtExceto.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtExceto.WaterMarkText = "Exceto nomes que contenham..."
        '
        'SolarTextBox1
        '
        Me.SolarTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarTextBox1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox1.ArrowPersonalized = False
        Me.SolarTextBox1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.RectangleAround
        Me.SolarTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.SolarTextBox1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.SolarTextBox1.Location = New System.Drawing.Point(831, 59)
        Me.SolarTextBox1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.SolarTextBox1.MEUDecimais = 2
        Me.SolarTextBox1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.SolarTextBox1.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.SolarTextBox1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.SolarTextBox1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoSimples
        Me.SolarTextBox1.Name = "SolarTextBox1"
        Me.SolarTextBox1.PassaFoco = Nothing
        Me.SolarTextBox1.Size = New System.Drawing.Size(191, 27)
        Me.SolarTextBox1.SizeHeight = 25
        Me.SolarTextBox1.TabIndex = 78148
        Me.ToolTip1.SetToolTip(Me.SolarTextBox1, "Se Deixar em Branco " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O Sistema Trará TODOS os documentos de acordo com os o" & _
        "utros Filtros Selecionados." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Só f" & _
        "unciona para o campo Documento.")
        Me.SolarTextBox1.UF = Nothing
        Me.SolarTextBox1.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarTextBox1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.SolarTextBox1.WaterMarkText = "Buscar no Resultado"
        '
        'optCódigo
        '
        Me.optCódigo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCódigo.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCódigo.Location = New System.Drawing.Point(405, 28)
        Me.optCódigo.Name = "optCódigo"
        Me.optCódigo.Size = New System.Drawing.Size(143, 16)
        Me.optCódigo.TabIndex = 78138
        Me.optCódigo.Text = "Código do Cliente"
        Me.ToolTip1.SetToolTip(Me.optCódigo, resources.GetString("optCódigo.ToolTip"))
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.RectangleAround
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtParametro.Location = New System.Drawing.Point(554, 30)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoSimples
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(234, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtParametro, "Se estiver fazendo a busca por VALOR ou por SALDO digite o valor e pressione ENTE" & _
        "R ao final")
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'btnAbrirPDF
        '
        Me.btnAbrirPDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbrirPDF.AutoSize = True
        Me.btnAbrirPDF.BackColor = System.Drawing.Color.LightGray
        Me.btnAbrirPDF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAbrirPDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAbrirPDF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnAbrirPDF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnAbrirPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbrirPDF.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbrirPDF.ForeColor = System.Drawing.Color.Black
        Me.btnAbrirPDF.Image = My.Resources.Resources.search_in_folder_16
        Me.btnAbrirPDF.Location = New System.Drawing.Point(705, 85)
        Me.btnAbrirPDF.Name = "btnAbrirPDF"
        Me.btnAbrirPDF.Size = New System.Drawing.Size(31, 27)
        Me.btnAbrirPDF.TabIndex = 78154
        Me.ToolTip1.SetToolTip(Me.btnAbrirPDF, "Clique aqui para abrir o Arquivo PDF do Boleto.,")
        Me.btnAbrirPDF.UseVisualStyleBackColor = False
        '
        'NsControlButton2
        '
        Me.NsControlButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Image = CType(resources.GetObject("NsControlButton2.Image"), System.Drawing.Image)
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78131
        Me.ToolTip1.SetToolTip(Me.NsControlButton2, "Minimizar o Formulário")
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
        Me.NsControlButton1.Image = CType(resources.GetObject("NsControlButton1.Image"), System.Drawing.Image)
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78130
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'dvDocumentos
        '
        Me.dvDocumentos.AllowUserToAddRows = False
        Me.dvDocumentos.AllowUserToDeleteRows = False
        Me.dvDocumentos.AllowUserToResizeRows = False
        Me.dvDocumentos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dvDocumentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dvDocumentos.BackgroundColor = System.Drawing.Color.White
        Me.dvDocumentos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dvDocumentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dvDocumentos.ColumnHeadersHeight = 40
        Me.dvDocumentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Situacao, Me.TDoc, Me.Doc, Me.Origem2, Me.DEmis, Me.DMov, Me.DVenc, Me.CClifor, Me.NClifor, Me.Apelido, Me.CPFCNPJ, Me.Valor, Me.Saldo, Me.Selecionar, Me.sinal, Me.Obs1, Me.COutro, Me.ID})
        Me.dvDocumentos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvDocumentos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dvDocumentos.EnableHeadersVisualStyles = False
        Me.dvDocumentos.GridColor = System.Drawing.Color.White
        Me.dvDocumentos.Location = New System.Drawing.Point(0, 164)
        Me.dvDocumentos.Name = "dvDocumentos"
        Me.dvDocumentos.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dvDocumentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dvDocumentos.Size = New System.Drawing.Size(1030, 402)
        Me.dvDocumentos.TabIndex = 78004
        '
        'Situacao
        '
        Me.Situacao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Situacao.DataPropertyName = "Situacao"
        Me.Situacao.HeaderText = "#"
        Me.Situacao.Image = My.Resources.Resources.LowPriority___Copia
        Me.Situacao.Name = "Situacao"
        Me.Situacao.ReadOnly = True
        Me.Situacao.Width = 40
        '
        'TDoc
        '
        Me.TDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TDoc.DataPropertyName = "TDoc"
        Me.TDoc.HeaderText = "Tipo"
        Me.TDoc.Name = "TDoc"
        Me.TDoc.ReadOnly = True
        Me.TDoc.Width = 50
        '
        'Doc
        '
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Documento"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        Me.Doc.Width = 115
        '
        'Origem2
        '
        Me.Origem2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Origem2.DataPropertyName = "Origem2"
        Me.Origem2.HeaderText = "Nosso Número"
        Me.Origem2.Name = "Origem2"
        Me.Origem2.ReadOnly = True
        Me.Origem2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Origem2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DEmis
        '
        Me.DEmis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmis.DataPropertyName = "DEmis"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DEmis.DefaultCellStyle = DataGridViewCellStyle4
        Me.DEmis.HeaderText = "Emissão"
        Me.DEmis.Name = "DEmis"
        Me.DEmis.ReadOnly = True
        Me.DEmis.Width = 90
        '
        'DMov
        '
        Me.DMov.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DMov.DataPropertyName = "DMov"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "d"
        Me.DMov.DefaultCellStyle = DataGridViewCellStyle5
        Me.DMov.HeaderText = "Movimento"
        Me.DMov.Name = "DMov"
        Me.DMov.ReadOnly = True
        Me.DMov.Width = 90
        '
        'DVenc
        '
        Me.DVenc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DVenc.DataPropertyName = "DVenc"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "d"
        Me.DVenc.DefaultCellStyle = DataGridViewCellStyle6
        Me.DVenc.HeaderText = "Vencimento"
        Me.DVenc.Name = "DVenc"
        Me.DVenc.ReadOnly = True
        Me.DVenc.Width = 90
        '
        'CClifor
        '
        Me.CClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CClifor.DataPropertyName = "CClifor"
        Me.CClifor.HeaderText = "Código"
        Me.CClifor.Name = "CClifor"
        Me.CClifor.ReadOnly = True
        Me.CClifor.Width = 60
        '
        'NClifor
        '
        Me.NClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NClifor.DataPropertyName = "NClifor"
        Me.NClifor.HeaderText = "Nome"
        Me.NClifor.Name = "NClifor"
        Me.NClifor.ReadOnly = True
        '
        'Apelido
        '
        Me.Apelido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Apelido.DataPropertyName = "Fant"
        Me.Apelido.HeaderText = "Apelido"
        Me.Apelido.Name = "Apelido"
        Me.Apelido.ReadOnly = True
        '
        'CPFCNPJ
        '
        Me.CPFCNPJ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CPFCNPJ.DataPropertyName = "CPFCNPJ"
        Me.CPFCNPJ.HeaderText = "Cpf/Cnpj"
        Me.CPFCNPJ.Name = "CPFCNPJ"
        Me.CPFCNPJ.ReadOnly = True
        '
        'Valor
        '
        Me.Valor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle7
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        '
        'Saldo
        '
        Me.Saldo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle8
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        '
        'Selecionar
        '
        Me.Selecionar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Selecionar.DataPropertyName = "Selecionar"
        Me.Selecionar.HeaderText = "Marcar"
        Me.Selecionar.Name = "Selecionar"
        Me.Selecionar.ReadOnly = True
        Me.Selecionar.ToolTipText = "Clique para selecionar TODOS"
        Me.Selecionar.Visible = False
        Me.Selecionar.Width = 80
        '
        'sinal
        '
        Me.sinal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.sinal.DataPropertyName = "sinal"
        Me.sinal.HeaderText = ""
        Me.sinal.Name = "sinal"
        Me.sinal.ReadOnly = True
        Me.sinal.Width = 10
        '
        'Obs1
        '
        Me.Obs1.DataPropertyName = "Obs1"
        Me.Obs1.HeaderText = "Obs1"
        Me.Obs1.Name = "Obs1"
        Me.Obs1.ReadOnly = True
        Me.Obs1.Visible = False
        Me.Obs1.Width = 71
        '
        'COutro
        '
        Me.COutro.DataPropertyName = "COutro"
        Me.COutro.HeaderText = "COutro"
        Me.COutro.Name = "COutro"
        Me.COutro.ReadOnly = True
        Me.COutro.Visible = False
        Me.COutro.Width = 83
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 48
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.BackColor = System.Drawing.Color.White
        Me.NsGroupBox2.Controls.Add(Me.pnSelecionado)
        Me.NsGroupBox2.Controls.Add(Me.Button1)
        Me.NsGroupBox2.Controls.Add(Me.btnGravar)
        Me.NsGroupBox2.Controls.Add(Me.btnAbrirPDF)
        Me.NsGroupBox2.Controls.Add(Me.txtPDF)
        Me.NsGroupBox2.Controls.Add(Me.Label14)
        Me.NsGroupBox2.Controls.Add(Me.txtLinhaDigitavel)
        Me.NsGroupBox2.Controls.Add(Me.txtNossoNUmero)
        Me.NsGroupBox2.Controls.Add(Me.SolarSeparator3)
        Me.NsGroupBox2.Controls.Add(Me.SolarSeparator2)
        Me.NsGroupBox2.Controls.Add(Me.Label6)
        Me.NsGroupBox2.Controls.Add(Me.txtVC)
        Me.NsGroupBox2.Controls.Add(Me.Label7)
        Me.NsGroupBox2.Controls.Add(Me.txtVH)
        Me.NsGroupBox2.Controls.Add(Me.Label5)
        Me.NsGroupBox2.Controls.Add(Me.txtTotal)
        Me.NsGroupBox2.Controls.Add(Me.Label2)
        Me.NsGroupBox2.Controls.Add(Me.txtSaldo)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(0, 572)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(1028, 118)
        Me.NsGroupBox2.TabIndex = 78007
        Me.NsGroupBox2.TabStop = False
        '
        'pnSelecionado
        '
        Me.pnSelecionado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnSelecionado.BackColor = System.Drawing.Color.White
        Me.pnSelecionado.Controls.Add(Me.txtSelecionado)
        Me.pnSelecionado.Controls.Add(Me.Label12)
        Me.pnSelecionado.Location = New System.Drawing.Point(536, 19)
        Me.pnSelecionado.Name = "pnSelecionado"
        Me.pnSelecionado.Size = New System.Drawing.Size(201, 32)
        Me.pnSelecionado.TabIndex = 78157
        Me.pnSelecionado.Visible = False
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(0, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 16)
        Me.Label12.TabIndex = 78139
        Me.Label12.Text = "Converter:"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.SystemColors.Highlight
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.printerBranco16
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button1.Location = New System.Drawing.Point(7, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(258, 43)
        Me.Button1.TabIndex = 78156
        Me.Button1.Text = "Clique aqui para Imprimir a relação Acima."
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.Red
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = My.Resources.Resources.processar16Branco
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnGravar.Location = New System.Drawing.Point(266, 11)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(258, 43)
        Me.btnGravar.TabIndex = 78155
        Me.btnGravar.Text = "Clique aqui para iniciar o Processo."
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        Me.btnGravar.Visible = False
        '
        'txtPDF
        '
        Me.txtPDF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPDF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPDF.ArrowPersonalized = False
        Me.txtPDF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.RectangleAround
        Me.txtPDF.BackColor = System.Drawing.SystemColors.Window
        Me.txtPDF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPDF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPDF.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtPDF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtPDF.Location = New System.Drawing.Point(110, 85)
        Me.txtPDF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtPDF.MEUDecimais = 2
        Me.txtPDF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPDF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPDF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtPDF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtPDF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPDF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoSimples
        Me.txtPDF.Name = "txtPDF"
        Me.txtPDF.PassaFoco = Nothing
        Me.txtPDF.Size = New System.Drawing.Size(589, 27)
        Me.txtPDF.SizeHeight = 25
        Me.txtPDF.TabIndex = 78153
        Me.txtPDF.UF = Nothing
        Me.txtPDF.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtPDF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtPDF.WaterMarkText = "Em caso de ser Boleto"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(5, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(102, 16)
        Me.Label14.TabIndex = 78152
        Me.Label14.Text = "PDF do Boleto :"
        '
        'txtLinhaDigitavel
        '
        Me.txtLinhaDigitavel.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtLinhaDigitavel.ArrowPersonalized = False
        Me.txtLinhaDigitavel.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.RectangleAround
        Me.txtLinhaDigitavel.BackColor = System.Drawing.SystemColors.Window
        Me.txtLinhaDigitavel.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtLinhaDigitavel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLinhaDigitavel.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtLinhaDigitavel.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtLinhaDigitavel.Location = New System.Drawing.Point(7, 56)
        Me.txtLinhaDigitavel.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtLinhaDigitavel.MEUDecimais = 2
        Me.txtLinhaDigitavel.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtLinhaDigitavel.MEULostFocusColor = System.Drawing.Color.White
        Me.txtLinhaDigitavel.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtLinhaDigitavel.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtLinhaDigitavel.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtLinhaDigitavel.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoSimples
        Me.txtLinhaDigitavel.Name = "txtLinhaDigitavel"
        Me.txtLinhaDigitavel.PassaFoco = Nothing
        Me.txtLinhaDigitavel.Size = New System.Drawing.Size(458, 27)
        Me.txtLinhaDigitavel.SizeHeight = 25
        Me.txtLinhaDigitavel.TabIndex = 78151
        Me.txtLinhaDigitavel.UF = Nothing
        Me.txtLinhaDigitavel.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtLinhaDigitavel.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtLinhaDigitavel.WaterMarkText = "Linha Digitável (Em caso de ser Boleto)"
        '
        'txtNossoNUmero
        '
        Me.txtNossoNUmero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNossoNUmero.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNossoNUmero.ArrowPersonalized = False
        Me.txtNossoNUmero.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.RectangleAround
        Me.txtNossoNUmero.BackColor = System.Drawing.SystemColors.Window
        Me.txtNossoNUmero.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNossoNUmero.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNossoNUmero.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtNossoNUmero.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNossoNUmero.Location = New System.Drawing.Point(471, 56)
        Me.txtNossoNUmero.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtNossoNUmero.MEUDecimais = 2
        Me.txtNossoNUmero.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNossoNUmero.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNossoNUmero.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNossoNUmero.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNossoNUmero.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNossoNUmero.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoSimples
        Me.txtNossoNUmero.Name = "txtNossoNUmero"
        Me.txtNossoNUmero.PassaFoco = Nothing
        Me.txtNossoNUmero.Size = New System.Drawing.Size(265, 27)
        Me.txtNossoNUmero.SizeHeight = 25
        Me.txtNossoNUmero.TabIndex = 78149
        Me.txtNossoNUmero.UF = Nothing
        Me.txtNossoNUmero.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNossoNUmero.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtNossoNUmero.WaterMarkText = "Nosso Número (Em caso de ser Boleto)"
        '
        'SolarSeparator3
        '
        Me.SolarSeparator3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarSeparator3.AutoSize = True
        Me.SolarSeparator3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator3.Font = New System.Drawing.Font("Microsoft Sans Serif", 76.0!)
        Me.SolarSeparator3.Location = New System.Drawing.Point(742, 10)
        Me.SolarSeparator3.Name = "SolarSeparator3"
        Me.SolarSeparator3.Size = New System.Drawing.Size(2, 117)
        Me.SolarSeparator3.TabIndex = 78140
        '
        'SolarSeparator2
        '
        Me.SolarSeparator2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarSeparator2.AutoSize = True
        Me.SolarSeparator2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator2.Font = New System.Drawing.Font("Microsoft Sans Serif", 76.0!)
        Me.SolarSeparator2.Location = New System.Drawing.Point(886, 19)
        Me.SolarSeparator2.Name = "SolarSeparator2"
        Me.SolarSeparator2.Size = New System.Drawing.Size(2, 117)
        Me.SolarSeparator2.TabIndex = 78139
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(747, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 16)
        Me.Label6.TabIndex = 78138
        Me.Label6.Text = "Vencido"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(748, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 16)
        Me.Label7.TabIndex = 78136
        Me.Label7.Text = "Vencendo Hoje"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(887, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 16)
        Me.Label5.TabIndex = 78134
        Me.Label5.Text = "Total Geral"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(888, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 16)
        Me.Label2.TabIndex = 78132
        Me.Label2.Text = "Total Saldo"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1030, 721)
        Me.ShapeContainer1.TabIndex = 78008
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -6
        Me.LineShape2.X2 = 1036
        Me.LineShape2.Y1 = 568
        Me.LineShape2.Y2 = 568
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -3
        Me.LineShape1.X2 = 1039
        Me.LineShape1.Y1 = 159
        Me.LineShape1.Y2 = 159
        '
        'pnBusca
        '
        Me.pnBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.CheckBox1)
        Me.pnBusca.Controls.Add(Me.PictureBox6)
        Me.pnBusca.Controls.Add(Me.txtExceto)
        Me.pnBusca.Controls.Add(Me.picInfoCoi)
        Me.pnBusca.Controls.Add(Me.optCConta)
        Me.pnBusca.Controls.Add(Me.SolarTextBox1)
        Me.pnBusca.Controls.Add(Me.lblResult)
        Me.pnBusca.Controls.Add(Me.optSaldo)
        Me.pnBusca.Controls.Add(Me.optValor)
        Me.pnBusca.Controls.Add(Me.optNossoNumero)
        Me.pnBusca.Controls.Add(Me.optDoc)
        Me.pnBusca.Controls.Add(Me.Label17)
        Me.pnBusca.Controls.Add(Me.optIE)
        Me.pnBusca.Controls.Add(Me.optCPFCNPJ)
        Me.pnBusca.Controls.Add(Me.optCódigo)
        Me.pnBusca.Controls.Add(Me.optNome)
        Me.pnBusca.Controls.Add(Me.Label16)
        Me.pnBusca.Controls.Add(Me.cboSutuacao)
        Me.pnBusca.Controls.Add(Me.Label15)
        Me.pnBusca.Controls.Add(Me.cboTipo)
        Me.pnBusca.Controls.Add(Me.NsGroupBox1)
        Me.pnBusca.Controls.Add(Me.dtFim)
        Me.pnBusca.Controls.Add(Me.dtInicio)
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Location = New System.Drawing.Point(0, 42)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(1030, 114)
        Me.pnBusca.TabIndex = 77953
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(794, 2)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(31, 26)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 78153
        Me.PictureBox6.TabStop = False
        '
        'picInfoCoi
        '
        Me.picInfoCoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInfoCoi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfoCoi.Image = CType(resources.GetObject("picInfoCoi.Image"), System.Drawing.Image)
        Me.picInfoCoi.Location = New System.Drawing.Point(794, 30)
        Me.picInfoCoi.Name = "picInfoCoi"
        Me.picInfoCoi.Size = New System.Drawing.Size(31, 26)
        Me.picInfoCoi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInfoCoi.TabIndex = 78150
        Me.picInfoCoi.TabStop = False
        '
        'optCConta
        '
        Me.optCConta.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCConta.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCConta.Location = New System.Drawing.Point(405, 92)
        Me.optCConta.Name = "optCConta"
        Me.optCConta.Size = New System.Drawing.Size(143, 16)
        Me.optCConta.TabIndex = 78149
        Me.optCConta.Text = "Conta Gerêncial"
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblResult.Location = New System.Drawing.Point(749, 85)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(273, 23)
        Me.lblResult.TabIndex = 78147
        Me.lblResult.Text = "Registros Encontrados.."
        Me.lblResult.Visible = False
        '
        'optSaldo
        '
        Me.optSaldo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optSaldo.ForeColor = System.Drawing.Color.SteelBlue
        Me.optSaldo.Location = New System.Drawing.Point(674, 72)
        Me.optSaldo.Name = "optSaldo"
        Me.optSaldo.Size = New System.Drawing.Size(114, 16)
        Me.optSaldo.TabIndex = 78146
        Me.optSaldo.Text = "Saldo"
        '
        'optValor
        '
        Me.optValor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optValor.ForeColor = System.Drawing.Color.SteelBlue
        Me.optValor.Location = New System.Drawing.Point(674, 93)
        Me.optValor.Name = "optValor"
        Me.optValor.Size = New System.Drawing.Size(114, 16)
        Me.optValor.TabIndex = 78145
        Me.optValor.Text = "Valor"
        '
        'optNossoNumero
        '
        Me.optNossoNumero.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNossoNumero.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNossoNumero.Location = New System.Drawing.Point(554, 71)
        Me.optNossoNumero.Name = "optNossoNumero"
        Me.optNossoNumero.Size = New System.Drawing.Size(114, 16)
        Me.optNossoNumero.TabIndex = 78144
        Me.optNossoNumero.Text = "Nosso Número"
        '
        'optDoc
        '
        Me.optDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDoc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDoc.Location = New System.Drawing.Point(554, 93)
        Me.optDoc.Name = "optDoc"
        Me.optDoc.Size = New System.Drawing.Size(114, 16)
        Me.optDoc.TabIndex = 78143
        Me.optDoc.Text = "Documento"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label17.Location = New System.Drawing.Point(551, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(141, 16)
        Me.Label17.TabIndex = 78142
        Me.Label17.Text = "Critério para Busca"
        '
        'optIE
        '
        Me.optIE.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optIE.ForeColor = System.Drawing.Color.SteelBlue
        Me.optIE.Location = New System.Drawing.Point(405, 71)
        Me.optIE.Name = "optIE"
        Me.optIE.Size = New System.Drawing.Size(143, 16)
        Me.optIE.TabIndex = 78140
        Me.optIE.Text = "I.E do Cliente"
        '
        'optCPFCNPJ
        '
        Me.optCPFCNPJ.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCPFCNPJ.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCPFCNPJ.Location = New System.Drawing.Point(405, 50)
        Me.optCPFCNPJ.Name = "optCPFCNPJ"
        Me.optCPFCNPJ.Size = New System.Drawing.Size(143, 16)
        Me.optCPFCNPJ.TabIndex = 78139
        Me.optCPFCNPJ.Text = "CPF/CNPJ do Cliente"
        '
        'optNome
        '
        Me.optNome.Checked = True
        Me.optNome.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNome.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNome.Location = New System.Drawing.Point(405, 5)
        Me.optNome.Name = "optNome"
        Me.optNome.Size = New System.Drawing.Size(143, 16)
        Me.optNome.TabIndex = 78137
        Me.optNome.TabStop = True
        Me.optNome.Text = "Nome do Cliente"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label16.Location = New System.Drawing.Point(881, 11)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 16)
        Me.Label16.TabIndex = 78136
        Me.Label16.Text = "Situação"
        '
        'cboSutuacao
        '
        Me.cboSutuacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSutuacao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboSutuacao.ArrowPersonalized = False
        Me.cboSutuacao.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.RectangleAround
        Me.cboSutuacao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboSutuacao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboSutuacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSutuacao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboSutuacao.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.cboSutuacao.FormattingEnabled = True
        Me.cboSutuacao.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboSutuacao.ItemHeight = 17
        Me.cboSutuacao.Items.AddRange(New Object() {"Todas", "Vencidas", "Vencendo Amanha", "Vencendo Hoje"})
        Me.cboSutuacao.Location = New System.Drawing.Point(884, 31)
        Me.cboSutuacao.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboSutuacao.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboSutuacao.MEULostFocusColor = System.Drawing.Color.White
        Me.cboSutuacao.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboSutuacao.MEUWatermark = "Opcional"
        Me.cboSutuacao.Name = "cboSutuacao"
        Me.cboSutuacao.PassaFoco = Nothing
        Me.cboSutuacao.Size = New System.Drawing.Size(138, 25)
        Me.cboSutuacao.SizeHeight = 25
        Me.cboSutuacao.TabIndex = 78135
        Me.cboSutuacao.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboSutuacao.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Opcional
        Me.cboSutuacao.WaterMarkText = "Opcional"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label15.Location = New System.Drawing.Point(828, 11)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 16)
        Me.Label15.TabIndex = 78134
        Me.Label15.Text = "Tipo"
        '
        'cboTipo
        '
        Me.cboTipo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipo.ArrowPersonalized = False
        Me.cboTipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.RectangleAround
        Me.cboTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo.ItemHeight = 17
        Me.cboTipo.Items.AddRange(New Object() {"", "DIN", "BCO", "CHQ", "CCD", "BOL", "CAR", "DUP", "OUT"})
        Me.cboTipo.Location = New System.Drawing.Point(831, 31)
        Me.cboTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboTipo.MEUWatermark = "Opcional"
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.PassaFoco = Nothing
        Me.cboTipo.Size = New System.Drawing.Size(47, 25)
        Me.cboTipo.SizeHeight = 25
        Me.cboTipo.TabIndex = 78068
        Me.cboTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Opcional
        Me.cboTipo.WaterMarkText = "Opcional"
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.optEmis)
        Me.NsGroupBox1.Controls.Add(Me.Label1)
        Me.NsGroupBox1.Controls.Add(Me.Label4)
        Me.NsGroupBox1.Controls.Add(Me.Label3)
        Me.NsGroupBox1.Controls.Add(Me.optMov)
        Me.NsGroupBox1.Controls.Add(Me.optVenc)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(132, 1)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(258, 80)
        Me.NsGroupBox1.TabIndex = 77978
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Filtrar por"
        '
        'optEmis
        '
        Me.optEmis.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optEmis.ForeColor = System.Drawing.Color.SteelBlue
        Me.optEmis.Location = New System.Drawing.Point(187, 23)
        Me.optEmis.Name = "optEmis"
        Me.optEmis.Size = New System.Drawing.Size(68, 16)
        Me.optEmis.TabIndex = 77978
        Me.optEmis.Text = "Emissão"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(135, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 78134
        Me.Label1.Text = "e Esta."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(3, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 16)
        Me.Label4.TabIndex = 78133
        Me.Label4.Text = "Esta data"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(3, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 16)
        Me.Label3.TabIndex = 78128
        Me.Label3.Text = "Que estejam entre.."
        '
        'optMov
        '
        Me.optMov.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optMov.ForeColor = System.Drawing.Color.SteelBlue
        Me.optMov.Location = New System.Drawing.Point(95, 23)
        Me.optMov.Name = "optMov"
        Me.optMov.Size = New System.Drawing.Size(93, 16)
        Me.optMov.TabIndex = 77979
        Me.optMov.Text = "Movimento"
        '
        'optVenc
        '
        Me.optVenc.Checked = True
        Me.optVenc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVenc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVenc.Location = New System.Drawing.Point(5, 23)
        Me.optVenc.Name = "optVenc"
        Me.optVenc.Size = New System.Drawing.Size(92, 16)
        Me.optVenc.TabIndex = 77977
        Me.optVenc.TabStop = True
        Me.optVenc.Text = "Vencimento"
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.RectangleAround
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Default
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(270, 82)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 77976
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.RectangleAround
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Default
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(132, 82)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 77975
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 76.0!)
        Me.SolarSeparator1.Location = New System.Drawing.Point(396, 1)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 117)
        Me.SolarSeparator1.TabIndex = 77974
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(124, 108)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Controls.Add(Me.Label8)
        Me.SolarPanel1.Controls.Add(Me.Label11)
        Me.SolarPanel1.Controls.Add(Me.PictureBox4)
        Me.SolarPanel1.Controls.Add(Me.PictureBox5)
        Me.SolarPanel1.Controls.Add(Me.PictureBox3)
        Me.SolarPanel1.Controls.Add(Me.Label10)
        Me.SolarPanel1.Controls.Add(Me.Label9)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 693)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1030, 28)
        Me.SolarPanel1.TabIndex = 77952
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(742, 7)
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
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(199, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 16)
        Me.Label8.TabIndex = 78141
        Me.Label8.Text = "Legenda : "
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(602, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(134, 13)
        Me.Label11.TabIndex = 78147
        Me.Label11.Text = "Contas que Vencem HOJE"
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = My.Resources.Resources.LowPriority
        Me.PictureBox4.Location = New System.Drawing.Point(396, 6)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(22, 18)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 78144
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.Image = My.Resources.Resources.MediumPriority
        Me.PictureBox5.Location = New System.Drawing.Point(574, 6)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(22, 18)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 78146
        Me.PictureBox5.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = My.Resources.Resources.HighPriority
        Me.PictureBox3.Location = New System.Drawing.Point(278, 6)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(22, 18)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 78142
        Me.PictureBox3.TabStop = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(423, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(145, 13)
        Me.Label10.TabIndex = 78145
        Me.Label10.Text = "Contas que Vencem Amanha"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(306, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 78143
        Me.Label9.Text = "Contas Vencidas"
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1030, 42)
        Me.SolarBarraMenu.TabIndex = 77951
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(50, 1)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(365, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Pesquisa Contas a Receber"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(973, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.buscaFinanceiroBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.DataPropertyName = "Situacao"
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.LowPriority___Copia
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Width = 40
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
        Me.lblMensagem.Location = New System.Drawing.Point(50, 221)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(923, 324)
        Me.lblMensagem.TabIndex = 78005
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 651)
        Me.lblLeft.TabIndex = 78178
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label13.Location = New System.Drawing.Point(1026, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(4, 651)
        Me.Label13.TabIndex = 78179
        '
        'frmConsultaAreceber
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1030, 721)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.dvDocumentos)
        Me.Controls.Add(Me.pnBusca)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConsultaAreceber"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consultar Contas à Receber"
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox2.PerformLayout()
        Me.pnSelecionado.ResumeLayout(False)
        Me.pnSelecionado.PerformLayout()
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
