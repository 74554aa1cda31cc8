<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCest))
        Me.tabNCM = New System.Windows.Forms.TabControl()
        Me.tabRelacao = New System.Windows.Forms.TabPage()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.optdescricao_tbc = New System.Windows.Forms.RadioButton()
        Me.optlegal_tbc = New System.Windows.Forms.RadioButton()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.optncm_tbc = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.TabCadastro = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.btnProcessarCest = New Solar.Core.SolarUIButton()
        Me.lblAguarde = New Solar.Core.SolarLabel()
        Me.lblcodigo_tbc = New Solar.Core.SolarLabel()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.txtdescricao_tbc = New Solar.Core.SolarTextBox_()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.txtncm_tbc = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.txtlegal_tbc = New Solar.Core.SolarTextBox_()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tabNCM.SuspendLayout()
        Me.tabRelacao.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCadastro.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabNCM
        '
        Me.tabNCM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabNCM.Controls.Add(Me.tabRelacao)
        Me.tabNCM.Controls.Add(Me.TabCadastro)
        Me.tabNCM.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabNCM.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabNCM.Location = New System.Drawing.Point(0, 43)
        Me.tabNCM.Name = "tabNCM"
        Me.tabNCM.Padding = New System.Drawing.Point(24, 5)
        Me.tabNCM.SelectedIndex = 0
        Me.tabNCM.Size = New System.Drawing.Size(790, 370)
        Me.tabNCM.TabIndex = 77955
        '
        'tabRelacao
        '
        Me.tabRelacao.Controls.Add(Me.pnBusca)
        Me.tabRelacao.Controls.Add(Me.lblMensagem)
        Me.tabRelacao.Controls.Add(Me.lstResultado)
        Me.tabRelacao.Location = New System.Drawing.Point(4, 32)
        Me.tabRelacao.Name = "tabRelacao"
        Me.tabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelacao.Size = New System.Drawing.Size(782, 334)
        Me.tabRelacao.TabIndex = 0
        Me.tabRelacao.Text = "Relação dos CEST"
        Me.tabRelacao.UseVisualStyleBackColor = True
        '
        'pnBusca
        '
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.optdescricao_tbc)
        Me.pnBusca.Controls.Add(Me.optlegal_tbc)
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.optncm_tbc)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnBusca.Location = New System.Drawing.Point(3, 3)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(776, 55)
        Me.pnBusca.TabIndex = 77951
        '
        'optdescricao_tbc
        '
        Me.optdescricao_tbc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optdescricao_tbc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optdescricao_tbc.Location = New System.Drawing.Point(173, 18)
        Me.optdescricao_tbc.Name = "optdescricao_tbc"
        Me.optdescricao_tbc.Size = New System.Drawing.Size(108, 21)
        Me.optdescricao_tbc.TabIndex = 77976
        Me.optdescricao_tbc.Text = "Descrição CEST"
        '
        'optlegal_tbc
        '
        Me.optlegal_tbc.Checked = True
        Me.optlegal_tbc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optlegal_tbc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optlegal_tbc.Location = New System.Drawing.Point(66, 31)
        Me.optlegal_tbc.Name = "optlegal_tbc"
        Me.optlegal_tbc.Size = New System.Drawing.Size(108, 21)
        Me.optlegal_tbc.TabIndex = 77975
        Me.optlegal_tbc.TabStop = True
        Me.optlegal_tbc.Text = "CEST Código"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(370, -1)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator1.TabIndex = 77974
        '
        'optncm_tbc
        '
        Me.optncm_tbc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optncm_tbc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optncm_tbc.Location = New System.Drawing.Point(66, 6)
        Me.optncm_tbc.Name = "optncm_tbc"
        Me.optncm_tbc.Size = New System.Drawing.Size(108, 21)
        Me.optncm_tbc.TabIndex = 22
        Me.optncm_tbc.Text = "NCM Código"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(61, 49)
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
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtParametro.Location = New System.Drawing.Point(394, 13)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.DigitacaoConforme
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NÃO_FAZ_CRITICA
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(358, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.SeNãoEscritoObrigatório
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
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
        Me.lblMensagem.Location = New System.Drawing.Point(45, 131)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(683, 101)
        Me.lblMensagem.TabIndex = 77950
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
        Me.lstResultado.Location = New System.Drawing.Point(3, 57)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(773, 270)
        Me.lstResultado.TabIndex = 77949
        '
        'TabCadastro
        '
        Me.TabCadastro.Controls.Add(Me.pnCadastros)
        Me.TabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.TabCadastro.Name = "TabCadastro"
        Me.TabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastro.Size = New System.Drawing.Size(782, 334)
        Me.TabCadastro.TabIndex = 1
        Me.TabCadastro.Text = "Dados do Cadastro"
        Me.TabCadastro.UseVisualStyleBackColor = True
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.btnProcessarCest)
        Me.pnCadastros.Controls.Add(Me.lblAguarde)
        Me.pnCadastros.Controls.Add(Me.lblcodigo_tbc)
        Me.pnCadastros.Controls.Add(Me.SolarLabel3)
        Me.pnCadastros.Controls.Add(Me.txtdescricao_tbc)
        Me.pnCadastros.Controls.Add(Me.SolarLabel2)
        Me.pnCadastros.Controls.Add(Me.txtncm_tbc)
        Me.pnCadastros.Controls.Add(Me.SolarLabel1)
        Me.pnCadastros.Controls.Add(Me.txtlegal_tbc)
        Me.pnCadastros.Controls.Add(Me.MetroLabel7)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(776, 328)
        Me.pnCadastros.TabIndex = 0
        '
        'btnProcessarCest
        '
        Me.btnProcessarCest.BackColor = System.Drawing.Color.SteelBlue
        Me.btnProcessarCest.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnProcessarCest.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnProcessarCest.FlatAppearance.BorderSize = 0
        Me.btnProcessarCest.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnProcessarCest.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnProcessarCest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcessarCest.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcessarCest.ForeColor = System.Drawing.Color.White
        Me.btnProcessarCest.Image = My.Resources.Resources.processar64Branco
        Me.btnProcessarCest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcessarCest.Location = New System.Drawing.Point(610, 38)
        Me.btnProcessarCest.Name = "btnProcessarCest"
        Me.btnProcessarCest.Size = New System.Drawing.Size(143, 79)
        Me.btnProcessarCest.TabIndex = 77876
        Me.btnProcessarCest.Text = "Ajustar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Produtos"
        Me.btnProcessarCest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnProcessarCest, resources.GetString("btnProcessarCest.ToolTip"))
        Me.btnProcessarCest.UseVisualStyleBackColor = False
        '
        'lblAguarde
        '
        Me.lblAguarde.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAguarde.AutoSize = True
        Me.lblAguarde.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblAguarde.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblAguarde.ForeColor = System.Drawing.Color.Red
        Me.lblAguarde.Location = New System.Drawing.Point(534, 98)
        Me.lblAguarde.Name = "lblAguarde"
        Me.lblAguarde.Size = New System.Drawing.Size(70, 19)
        Me.lblAguarde.TabIndex = 77876
        Me.lblAguarde.Text = "Aguarde..."
        Me.lblAguarde.Visible = False
        '
        'lblcodigo_tbc
        '
        Me.lblcodigo_tbc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblcodigo_tbc.AutoSize = True
        Me.lblcodigo_tbc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblcodigo_tbc.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblcodigo_tbc.ForeColor = System.Drawing.Color.Red
        Me.lblcodigo_tbc.Location = New System.Drawing.Point(653, 15)
        Me.lblcodigo_tbc.Name = "lblcodigo_tbc"
        Me.lblcodigo_tbc.Size = New System.Drawing.Size(100, 19)
        Me.lblcodigo_tbc.TabIndex = 77874
        Me.lblcodigo_tbc.Text = "Código :00000"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(26, 123)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(74, 19)
        Me.SolarLabel3.TabIndex = 77873
        Me.SolarLabel3.Text = "Descrição :"
        '
        'txtdescricao_tbc
        '
        Me.txtdescricao_tbc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtdescricao_tbc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtdescricao_tbc.ArrowPersonalized = False
        Me.txtdescricao_tbc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtdescricao_tbc.BackColor = System.Drawing.SystemColors.Window
        Me.txtdescricao_tbc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtdescricao_tbc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdescricao_tbc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtdescricao_tbc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtdescricao_tbc.Location = New System.Drawing.Point(106, 123)
        Me.txtdescricao_tbc.MaxLength = 88888
        Me.txtdescricao_tbc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.DigitacaoConforme
        Me.txtdescricao_tbc.MEUDecimais = 2
        Me.txtdescricao_tbc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtdescricao_tbc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtdescricao_tbc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtdescricao_tbc.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtdescricao_tbc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtdescricao_tbc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NÃO_FAZ_CRITICA
        Me.txtdescricao_tbc.Multiline = True
        Me.txtdescricao_tbc.Name = "txtdescricao_tbc"
        Me.txtdescricao_tbc.PassaFoco = Nothing
        Me.txtdescricao_tbc.Size = New System.Drawing.Size(647, 191)
        Me.txtdescricao_tbc.SizeHeight = 25
        Me.txtdescricao_tbc.TabIndex = 77872
        Me.txtdescricao_tbc.UF = Nothing
        Me.txtdescricao_tbc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtdescricao_tbc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.SeNãoEscritoObrigatório
        Me.txtdescricao_tbc.WaterMarkText = "Obrigatório"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(22, 94)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(48, 19)
        Me.SolarLabel2.TabIndex = 77871
        Me.SolarLabel2.Text = "NCM :"
        '
        'txtncm_tbc
        '
        Me.txtncm_tbc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtncm_tbc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtncm_tbc.ArrowPersonalized = False
        Me.txtncm_tbc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtncm_tbc.BackColor = System.Drawing.Color.Snow
        Me.txtncm_tbc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtncm_tbc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtncm_tbc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtncm_tbc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtncm_tbc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtncm_tbc.Location = New System.Drawing.Point(84, 92)
        Me.txtncm_tbc.MaxLength = 8
        Me.txtncm_tbc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.DigitacaoConforme
        Me.txtncm_tbc.MEUDecimais = 2
        Me.txtncm_tbc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtncm_tbc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtncm_tbc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtncm_tbc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtncm_tbc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtncm_tbc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NUMERICO_LIVRE
        Me.txtncm_tbc.Name = "txtncm_tbc"
        Me.txtncm_tbc.PassaFoco = Me.txtdescricao_tbc
        Me.txtncm_tbc.Size = New System.Drawing.Size(103, 25)
        Me.txtncm_tbc.SizeHeight = 25
        Me.txtncm_tbc.TabIndex = 77870
        Me.txtncm_tbc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtncm_tbc.UF = Nothing
        Me.txtncm_tbc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtncm_tbc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.SeNãoEscritoObrigatório
        Me.txtncm_tbc.WaterMarkText = "Obrigatório"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(22, 63)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(60, 19)
        Me.SolarLabel1.TabIndex = 77869
        Me.SolarLabel1.Text = "Código :"
        '
        'txtlegal_tbc
        '
        Me.txtlegal_tbc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtlegal_tbc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtlegal_tbc.ArrowPersonalized = False
        Me.txtlegal_tbc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtlegal_tbc.BackColor = System.Drawing.Color.Snow
        Me.txtlegal_tbc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtlegal_tbc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtlegal_tbc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtlegal_tbc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtlegal_tbc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtlegal_tbc.Location = New System.Drawing.Point(84, 61)
        Me.txtlegal_tbc.MaxLength = 7
        Me.txtlegal_tbc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.DigitacaoConforme
        Me.txtlegal_tbc.MEUDecimais = 2
        Me.txtlegal_tbc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtlegal_tbc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtlegal_tbc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtlegal_tbc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtlegal_tbc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtlegal_tbc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NUMERICO_LIVRE
        Me.txtlegal_tbc.Name = "txtlegal_tbc"
        Me.txtlegal_tbc.PassaFoco = Me.txtncm_tbc
        Me.txtlegal_tbc.Size = New System.Drawing.Size(103, 25)
        Me.txtlegal_tbc.SizeHeight = 25
        Me.txtlegal_tbc.TabIndex = 0
        Me.txtlegal_tbc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtlegal_tbc.UF = Nothing
        Me.txtlegal_tbc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtlegal_tbc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.SeNãoEscritoObrigatório
        Me.txtlegal_tbc.WaterMarkText = "Obrigatório"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(22, 33)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(111, 19)
        Me.MetroLabel7.TabIndex = 77868
        Me.MetroLabel7.Text = "Dados do C.E.S.T"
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
        Me.btnLimpar.Location = New System.Drawing.Point(663, 417)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 77966
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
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
        Me.btnPesquisar.Location = New System.Drawing.Point(385, 417)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 77965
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
        Me.btnExcluir.Location = New System.Drawing.Point(259, 417)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 77964
        Me.btnExcluir.Tag = "nao"
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'btnEditar
        '
        Me.btnEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditar.AutoSize = True
        Me.btnEditar.BackColor = System.Drawing.Color.LightGray
        Me.btnEditar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnEditar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnEditar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditar.ForeColor = System.Drawing.Color.Black
        Me.btnEditar.Location = New System.Drawing.Point(133, 417)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 77963
        Me.btnEditar.Tag = "nao"
        Me.btnEditar.Text = "&Editar"
        Me.btnEditar.UseVisualStyleBackColor = False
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
        Me.btnNovo.Location = New System.Drawing.Point(7, 417)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 77962
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 409)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(786, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 409)
        Me.Label1.TabIndex = 78179
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 451)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(790, 28)
        Me.SolarPanel1.TabIndex = 77949
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(439, 7)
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
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(790, 42)
        Me.SolarBarraMenu.TabIndex = 77947
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(678, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "C.E.S.T Código Especificador da Substituição Tributária"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(733, 9)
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
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78137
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
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78136
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.cestBranco32
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmCest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(790, 479)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.tabNCM)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmCest"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "C.E.S.T"
        Me.tabNCM.ResumeLayout(False)
        Me.tabRelacao.ResumeLayout(False)
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCadastro.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents tabNCM As System.Windows.Forms.TabControl
    Friend WithEvents tabRelacao As System.Windows.Forms.TabPage
    Friend WithEvents pnBusca As Solar.Core.SolarPanel
    Friend WithEvents optlegal_tbc As System.Windows.Forms.RadioButton
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents optncm_tbc As System.Windows.Forms.RadioButton
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtParametro As Solar.Core.SolarTextBox_
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents lstResultado As System.Windows.Forms.ListBox
    Friend WithEvents TabCadastro As System.Windows.Forms.TabPage
    Friend WithEvents pnCadastros As Solar.Core.SolarPanel
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Public WithEvents txtlegal_tbc As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel7 As Solar.Core.SolarLabel
    Private WithEvents btnLimpar As System.Windows.Forms.Button
    Private WithEvents btnPesquisar As System.Windows.Forms.Button
    Private WithEvents btnExcluir As System.Windows.Forms.Button
    Private WithEvents btnEditar As System.Windows.Forms.Button
    Private WithEvents btnNovo As System.Windows.Forms.Button
    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Public WithEvents txtncm_tbc As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Public WithEvents txtdescricao_tbc As Solar.Core.SolarTextBox_
    Private WithEvents lblcodigo_tbc As Solar.Core.SolarLabel
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents optdescricao_tbc As System.Windows.Forms.RadioButton
    Private WithEvents lblAguarde As Solar.Core.SolarLabel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnProcessarCest As Solar.Core.SolarUIButton
End Class
