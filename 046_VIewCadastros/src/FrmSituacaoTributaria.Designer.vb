<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSituacaoTributaria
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSituacaoTributaria))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.tabST = New System.Windows.Forms.TabControl()
        Me.tabRelacao = New System.Windows.Forms.TabPage()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.optNCoi = New System.Windows.Forms.RadioButton()
        Me.optCCoi = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.TabCadastro = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.cboUF = New Solar.Core.SolarComboBox_()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.txtOBs2 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.txtOBs1 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.txtCST = New Solar.Core.SolarTextBox_()
        Me.txtNST = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.lblID = New Solar.Core.SolarLabel()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.tabST.SuspendLayout()
        Me.tabRelacao.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCadastro.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.SuspendLayout()
        '
        'tm1
        '
        '
        'tm2
        '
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(798, 42)
        Me.SolarBarraMenu.TabIndex = 77946
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(404, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Situação Tributária"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(741, 9)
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
        Me.NsControlButton2.TabIndex = 78135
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
        Me.NsControlButton1.TabIndex = 78134
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.situacaoTributariaBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 517)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(798, 28)
        Me.SolarPanel1.TabIndex = 77947
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(447, 7)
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
        'tabST
        '
        Me.tabST.Controls.Add(Me.tabRelacao)
        Me.tabST.Controls.Add(Me.TabCadastro)
        Me.tabST.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabST.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabST.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabST.Location = New System.Drawing.Point(0, 43)
        Me.tabST.Name = "tabST"
        Me.tabST.Padding = New System.Drawing.Point(24, 5)
        Me.tabST.SelectedIndex = 0
        Me.tabST.Size = New System.Drawing.Size(798, 432)
        Me.tabST.TabIndex = 77948
        '
        'tabRelacao
        '
        Me.tabRelacao.BackColor = System.Drawing.Color.White
        Me.tabRelacao.Controls.Add(Me.lblMensagem)
        Me.tabRelacao.Controls.Add(Me.lstResultado)
        Me.tabRelacao.Controls.Add(Me.pnBusca)
        Me.tabRelacao.Location = New System.Drawing.Point(4, 32)
        Me.tabRelacao.Name = "tabRelacao"
        Me.tabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelacao.Size = New System.Drawing.Size(790, 396)
        Me.tabRelacao.TabIndex = 0
        Me.tabRelacao.Text = "Relação das Situações Tributárias"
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
        Me.lblMensagem.Location = New System.Drawing.Point(29, 187)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(715, 106)
        Me.lblMensagem.TabIndex = 77956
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
        Me.lstResultado.Location = New System.Drawing.Point(3, 95)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(781, 288)
        Me.lstResultado.TabIndex = 77955
        '
        'pnBusca
        '
        Me.pnBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.optNCoi)
        Me.pnBusca.Controls.Add(Me.optCCoi)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Location = New System.Drawing.Point(0, 3)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(790, 86)
        Me.pnBusca.TabIndex = 77954
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(228, 13)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator1.TabIndex = 77974
        '
        'optNCoi
        '
        Me.optNCoi.Checked = True
        Me.optNCoi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNCoi.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNCoi.Location = New System.Drawing.Point(117, 45)
        Me.optNCoi.Name = "optNCoi"
        Me.optNCoi.Size = New System.Drawing.Size(110, 25)
        Me.optNCoi.TabIndex = 24
        Me.optNCoi.TabStop = True
        Me.optNCoi.Text = "Descrição"
        '
        'optCCoi
        '
        Me.optCCoi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCCoi.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCCoi.Location = New System.Drawing.Point(117, 15)
        Me.optCCoi.Name = "optCCoi"
        Me.optCCoi.Size = New System.Drawing.Size(75, 25)
        Me.optCCoi.TabIndex = 22
        Me.optCCoi.Text = "Código"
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
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtParametro.BackColor = System.Drawing.Color.White
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtParametro.Location = New System.Drawing.Point(248, 28)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Somente_Leitura
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(529, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'TabCadastro
        '
        Me.TabCadastro.BackColor = System.Drawing.Color.White
        Me.TabCadastro.Controls.Add(Me.pnCadastros)
        Me.TabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.TabCadastro.Name = "TabCadastro"
        Me.TabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastro.Size = New System.Drawing.Size(790, 396)
        Me.TabCadastro.TabIndex = 1
        Me.TabCadastro.Text = "Dados do Cadastro"
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.cboUF)
        Me.pnCadastros.Controls.Add(Me.SolarLabel6)
        Me.pnCadastros.Controls.Add(Me.txtOBs2)
        Me.pnCadastros.Controls.Add(Me.SolarLabel5)
        Me.pnCadastros.Controls.Add(Me.txtOBs1)
        Me.pnCadastros.Controls.Add(Me.SolarLabel4)
        Me.pnCadastros.Controls.Add(Me.SolarLabel3)
        Me.pnCadastros.Controls.Add(Me.SolarLabel2)
        Me.pnCadastros.Controls.Add(Me.txtCST)
        Me.pnCadastros.Controls.Add(Me.SolarLabel1)
        Me.pnCadastros.Controls.Add(Me.txtNST)
        Me.pnCadastros.Controls.Add(Me.MetroLabel7)
        Me.pnCadastros.Controls.Add(Me.lblID)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(784, 390)
        Me.pnCadastros.TabIndex = 0
        '
        'cboUF
        '
        Me.cboUF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboUF.ArrowPersonalized = False
        Me.cboUF.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.down
        Me.cboUF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboUF.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboUF.FormattingEnabled = True
        Me.cboUF.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboUF.Items.AddRange(New Object() {"AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"})
        Me.cboUF.Location = New System.Drawing.Point(143, 303)
        Me.cboUF.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Somente_Leitura
        Me.cboUF.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboUF.MEULostFocusColor = System.Drawing.Color.White
        Me.cboUF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboUF.MEUWatermark = "Opcional"
        Me.cboUF.Name = "cboUF"
        Me.cboUF.PassaFoco = Me.btnEditar
        Me.cboUF.Size = New System.Drawing.Size(56, 25)
        Me.cboUF.SizeHeight = 27
        Me.cboUF.TabIndex = 4
        Me.cboUF.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboUF.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nao
        Me.cboUF.WaterMarkText = "Opcional"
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
        Me.btnEditar.Location = New System.Drawing.Point(12, 481)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 77950
        Me.btnEditar.Tag = "nao"
        Me.btnEditar.Text = "&Editar"
        Me.btnEditar.UseVisualStyleBackColor = False
        '
        'SolarLabel6
        '
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel6.Location = New System.Drawing.Point(16, 303)
        Me.SolarLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(121, 19)
        Me.SolarLabel6.TabIndex = 77878
        Me.SolarLabel6.Text = "Aplicar ao Estado :"
        '
        'txtOBs2
        '
        Me.txtOBs2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOBs2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOBs2.ArrowPersonalized = False
        Me.txtOBs2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtOBs2.BackColor = System.Drawing.Color.White
        Me.txtOBs2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOBs2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOBs2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOBs2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtOBs2.Location = New System.Drawing.Point(122, 239)
        Me.txtOBs2.MaxLength = 88888
        Me.txtOBs2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Somente_Leitura
        Me.txtOBs2.MEUDecimais = 2
        Me.txtOBs2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOBs2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOBs2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtOBs2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtOBs2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtOBs2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtOBs2.Multiline = True
        Me.txtOBs2.Name = "txtOBs2"
        Me.txtOBs2.PassaFoco = Me.cboUF
        Me.txtOBs2.Size = New System.Drawing.Size(639, 58)
        Me.txtOBs2.SizeHeight = 25
        Me.txtOBs2.TabIndex = 3
        Me.txtOBs2.UF = Nothing
        Me.txtOBs2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtOBs2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtOBs2.WaterMarkText = "Opcional"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel5.Location = New System.Drawing.Point(16, 241)
        Me.SolarLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(100, 19)
        Me.SolarLabel5.TabIndex = 77876
        Me.SolarLabel5.Text = "Observação 2 :"
        '
        'txtOBs1
        '
        Me.txtOBs1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOBs1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOBs1.ArrowPersonalized = False
        Me.txtOBs1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtOBs1.BackColor = System.Drawing.Color.White
        Me.txtOBs1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOBs1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOBs1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOBs1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtOBs1.Location = New System.Drawing.Point(122, 175)
        Me.txtOBs1.MaxLength = 88888
        Me.txtOBs1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Somente_Leitura
        Me.txtOBs1.MEUDecimais = 2
        Me.txtOBs1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOBs1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOBs1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtOBs1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtOBs1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtOBs1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtOBs1.Multiline = True
        Me.txtOBs1.Name = "txtOBs1"
        Me.txtOBs1.PassaFoco = Me.txtOBs2
        Me.txtOBs1.Size = New System.Drawing.Size(639, 58)
        Me.txtOBs1.SizeHeight = 25
        Me.txtOBs1.TabIndex = 2
        Me.txtOBs1.UF = Nothing
        Me.txtOBs1.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtOBs1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtOBs1.WaterMarkText = "Opcional"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(16, 177)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(100, 19)
        Me.SolarLabel4.TabIndex = 77874
        Me.SolarLabel4.Text = "Observação 1 :"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.SolarLabel3.Location = New System.Drawing.Point(16, 145)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(237, 19)
        Me.SolarLabel3.TabIndex = 77873
        Me.SolarLabel3.Text = "Complementos da Situação Tributária"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(16, 100)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(213, 19)
        Me.SolarLabel2.TabIndex = 77872
        Me.SolarLabel2.Text = "Descrição da Situação Tributária : "
        '
        'txtCST
        '
        Me.txtCST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCST.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCST.ArrowPersonalized = False
        Me.txtCST.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtCST.BackColor = System.Drawing.Color.Snow
        Me.txtCST.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCST.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCST.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCST.Location = New System.Drawing.Point(212, 56)
        Me.txtCST.MaxLength = 5
        Me.txtCST.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Somente_Leitura
        Me.txtCST.MEUDecimais = 2
        Me.txtCST.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCST.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCST.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCST.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCST.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCST.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtCST.Name = "txtCST"
        Me.txtCST.PassaFoco = Me.txtNST
        Me.txtCST.Size = New System.Drawing.Size(49, 25)
        Me.txtCST.SizeHeight = 25
        Me.txtCST.TabIndex = 0
        Me.txtCST.UF = Nothing
        Me.txtCST.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCST.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtCST.WaterMarkText = "Obrigatório"
        '
        'txtNST
        '
        Me.txtNST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNST.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNST.ArrowPersonalized = False
        Me.txtNST.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtNST.BackColor = System.Drawing.Color.Snow
        Me.txtNST.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNST.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNST.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNST.Location = New System.Drawing.Point(235, 98)
        Me.txtNST.MaxLength = 88888
        Me.txtNST.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Somente_Leitura
        Me.txtNST.MEUDecimais = 2
        Me.txtNST.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNST.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNST.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNST.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNST.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNST.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtNST.Name = "txtNST"
        Me.txtNST.PassaFoco = Me.txtOBs1
        Me.txtNST.Size = New System.Drawing.Size(526, 25)
        Me.txtNST.SizeHeight = 25
        Me.txtNST.TabIndex = 1
        Me.txtNST.UF = Nothing
        Me.txtNST.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNST.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtNST.WaterMarkText = "Obrigatório"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(16, 58)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(199, 19)
        Me.SolarLabel1.TabIndex = 77870
        Me.SolarLabel1.Text = "Código da Situação Tributária : "
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(16, 26)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(183, 19)
        Me.MetroLabel7.TabIndex = 77869
        Me.MetroLabel7.Text = "Dados da Situação Tributária"
        '
        'lblID
        '
        Me.lblID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblID.AutoSize = True
        Me.lblID.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblID.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblID.ForeColor = System.Drawing.Color.Red
        Me.lblID.Location = New System.Drawing.Point(550, 26)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(216, 19)
        Me.lblID.TabIndex = 77868
        Me.lblID.Text = "Situação Tributária Código :00000"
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
        Me.btnPesquisar.Location = New System.Drawing.Point(138, 481)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 77951
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = False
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
        Me.btnLimpar.Location = New System.Drawing.Point(662, 481)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 77952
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
        Me.lblLeft.Size = New System.Drawing.Size(4, 475)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(794, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 475)
        Me.Label1.TabIndex = 78179
        '
        'frmSituacaoTributaria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(798, 545)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.tabST)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSituacaoTributaria"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Situação Tributária"
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.tabST.ResumeLayout(False)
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
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents tabST As System.Windows.Forms.TabControl
    Friend WithEvents tabRelacao As System.Windows.Forms.TabPage
    Friend WithEvents TabCadastro As System.Windows.Forms.TabPage
    Private WithEvents btnPesquisar As System.Windows.Forms.Button
    Private WithEvents btnEditar As System.Windows.Forms.Button
    Private WithEvents btnLimpar As System.Windows.Forms.Button
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents lstResultado As System.Windows.Forms.ListBox
    Friend WithEvents pnBusca As Solar.Core.SolarPanel
    Friend WithEvents optNCoi As System.Windows.Forms.RadioButton
    Friend WithEvents optCCoi As System.Windows.Forms.RadioButton
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtParametro As Solar.Core.SolarTextBox_
    Friend WithEvents pnCadastros As Solar.Core.SolarPanel
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Public WithEvents txtNST As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel7 As Solar.Core.SolarLabel
    Private WithEvents lblID As Solar.Core.SolarLabel
    Private WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Public WithEvents txtCST As Solar.Core.SolarTextBox_
    Public WithEvents txtOBs2 As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Public WithEvents txtOBs1 As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Friend WithEvents cboUF As Solar.Core.SolarComboBox_
    Private WithEvents SolarLabel6 As Solar.Core.SolarLabel
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
