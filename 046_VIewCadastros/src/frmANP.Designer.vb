<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmANP
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmANP))
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tabNCM = New System.Windows.Forms.TabControl()
        Me.tabRelacao = New System.Windows.Forms.TabPage()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.optNANP = New System.Windows.Forms.RadioButton()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.optCANP = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.TabCadastro = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.txtNANP = New Solar.Core.SolarTextBox_()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.txtCANP = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNCM.SuspendLayout()
        Me.tabRelacao.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCadastro.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.SuspendLayout()
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 489)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(754, 28)
        Me.SolarPanel1.TabIndex = 77950
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(458, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(754, 42)
        Me.SolarBarraMenu.TabIndex = 77949
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(255, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Tabela A.N.P"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(697, 9)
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
        Me.NsControlButton2.Image = Global.VIew.Cadastros.My.Resources.Resources.minimize16Branco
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
        Me.NsControlButton1.Image = Global.VIew.Cadastros.My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78136
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.VIew.Cadastros.My.Resources.Resources.oleoBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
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
        Me.tabNCM.Size = New System.Drawing.Size(754, 403)
        Me.tabNCM.TabIndex = 77956
        '
        'tabRelacao
        '
        Me.tabRelacao.Controls.Add(Me.lblMensagem)
        Me.tabRelacao.Controls.Add(Me.lstResultado)
        Me.tabRelacao.Controls.Add(Me.pnBusca)
        Me.tabRelacao.Location = New System.Drawing.Point(4, 32)
        Me.tabRelacao.Name = "tabRelacao"
        Me.tabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelacao.Size = New System.Drawing.Size(746, 367)
        Me.tabRelacao.TabIndex = 0
        Me.tabRelacao.Text = "Relação da Tabela A.N.P"
        Me.tabRelacao.UseVisualStyleBackColor = True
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
        Me.lblMensagem.Location = New System.Drawing.Point(42, 134)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(656, 145)
        Me.lblMensagem.TabIndex = 77953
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
        Me.lstResultado.Location = New System.Drawing.Point(0, 60)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(746, 306)
        Me.lstResultado.TabIndex = 77952
        '
        'pnBusca
        '
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.optNANP)
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.optCANP)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnBusca.Location = New System.Drawing.Point(3, 3)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(740, 55)
        Me.pnBusca.TabIndex = 77951
        '
        'optNANP
        '
        Me.optNANP.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNANP.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNANP.Location = New System.Drawing.Point(69, 29)
        Me.optNANP.Name = "optNANP"
        Me.optNANP.Size = New System.Drawing.Size(190, 19)
        Me.optNANP.TabIndex = 77975
        Me.optNANP.Text = "Descrição A.N.P"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(275, -1)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator1.TabIndex = 77974
        '
        'optCANP
        '
        Me.optCANP.Checked = True
        Me.optCANP.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCANP.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCANP.Location = New System.Drawing.Point(69, 7)
        Me.optCANP.Name = "optCANP"
        Me.optCANP.Size = New System.Drawing.Size(156, 19)
        Me.optCANP.TabIndex = 22
        Me.optCANP.TabStop = True
        Me.optCANP.Text = "Código A.N.P"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.VIew.Cadastros.My.Resources.Resources.filtro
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
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Round_Light
        Me.txtParametro.BackColor = System.Drawing.Color.White
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtParametro.Location = New System.Drawing.Point(305, 13)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Números_Inteiro
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(405, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ExibirTextoPadrao
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'TabCadastro
        '
        Me.TabCadastro.Controls.Add(Me.pnCadastros)
        Me.TabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.TabCadastro.Name = "TabCadastro"
        Me.TabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastro.Size = New System.Drawing.Size(746, 367)
        Me.TabCadastro.TabIndex = 1
        Me.TabCadastro.Text = "Dados do Cadastro"
        Me.TabCadastro.UseVisualStyleBackColor = True
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.txtNANP)
        Me.pnCadastros.Controls.Add(Me.SolarLabel2)
        Me.pnCadastros.Controls.Add(Me.txtCANP)
        Me.pnCadastros.Controls.Add(Me.SolarLabel1)
        Me.pnCadastros.Controls.Add(Me.MetroLabel7)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(740, 361)
        Me.pnCadastros.TabIndex = 0
        '
        'txtNANP
        '
        Me.txtNANP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNANP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNANP.ArrowPersonalized = False
        Me.txtNANP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Round_Light
        Me.txtNANP.BackColor = System.Drawing.Color.Snow
        Me.txtNANP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNANP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNANP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNANP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNANP.Location = New System.Drawing.Point(113, 125)
        Me.txtNANP.MaxLength = 100
        Me.txtNANP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtNANP.MEUDecimais = 2
        Me.txtNANP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNANP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNANP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtNANP.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNANP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtNANP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Números_Inteiro
        Me.txtNANP.Multiline = True
        Me.txtNANP.Name = "txtNANP"
        Me.txtNANP.PassaFoco = Nothing
        Me.txtNANP.Size = New System.Drawing.Size(604, 208)
        Me.txtNANP.SizeHeight = 25
        Me.txtNANP.TabIndex = 77872
        Me.txtNANP.UF = Nothing
        Me.txtNANP.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNANP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ExibirTextoPadrao
        Me.txtNANP.WaterMarkText = "Obrigatório"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(22, 125)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(74, 19)
        Me.SolarLabel2.TabIndex = 77871
        Me.SolarLabel2.Text = "Descrição :"
        '
        'txtCANP
        '
        Me.txtCANP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCANP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCANP.ArrowPersonalized = False
        Me.txtCANP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Round_Light
        Me.txtCANP.BackColor = System.Drawing.Color.Snow
        Me.txtCANP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCANP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCANP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCANP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCANP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCANP.Location = New System.Drawing.Point(113, 94)
        Me.txtCANP.MaxLength = 9
        Me.txtCANP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtCANP.MEUDecimais = 2
        Me.txtCANP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCANP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCANP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCANP.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCANP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCANP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ZeroFill
        Me.txtCANP.Name = "txtCANP"
        Me.txtCANP.PassaFoco = Nothing
        Me.txtCANP.Size = New System.Drawing.Size(119, 25)
        Me.txtCANP.SizeHeight = 25
        Me.txtCANP.TabIndex = 77870
        Me.txtCANP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCANP.UF = Nothing
        Me.txtCANP.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCANP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ExibirTextoPadrao
        Me.txtCANP.WaterMarkText = "Obrigatório"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(22, 95)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(91, 19)
        Me.SolarLabel1.TabIndex = 77869
        Me.SolarLabel1.Text = "Código ANP :"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(22, 65)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(174, 19)
        Me.MetroLabel7.TabIndex = 77868
        Me.MetroLabel7.Text = "Detalhes do Item da Tabela"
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
        Me.btnPesquisar.Location = New System.Drawing.Point(259, 453)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 77961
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
        Me.btnExcluir.Location = New System.Drawing.Point(133, 453)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 77960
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
        Me.btnNovo.Location = New System.Drawing.Point(7, 453)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 77959
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'tm1
        '
        '
        'tm2
        '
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
        Me.btnLimpar.Location = New System.Drawing.Point(627, 453)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 77962
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 447)
        Me.lblLeft.TabIndex = 78178
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(750, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 447)
        Me.lblRight.TabIndex = 78179
        '
        'frmANP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(754, 517)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.tabNCM)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmANP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabela A.N P"
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNCM.ResumeLayout(False)
        Me.tabRelacao.ResumeLayout(False)
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCadastro.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tabNCM As System.Windows.Forms.TabControl
    Friend WithEvents tabRelacao As System.Windows.Forms.TabPage
    Friend WithEvents pnBusca As Solar.Core.SolarPanel
    Friend WithEvents optNANP As System.Windows.Forms.RadioButton
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents optCANP As System.Windows.Forms.RadioButton
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtParametro As Solar.Core.SolarTextBox_
    Friend WithEvents TabCadastro As System.Windows.Forms.TabPage
    Friend WithEvents pnCadastros As Solar.Core.SolarPanel
    Public WithEvents txtNANP As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Public WithEvents txtCANP As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Private WithEvents MetroLabel7 As Solar.Core.SolarLabel
    Private WithEvents btnPesquisar As System.Windows.Forms.Button
    Private WithEvents btnExcluir As System.Windows.Forms.Button
    Private WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Private WithEvents btnLimpar As System.Windows.Forms.Button
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents lstResultado As System.Windows.Forms.ListBox
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
End Class
