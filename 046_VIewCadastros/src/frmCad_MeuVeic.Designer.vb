<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCad_MeuVeic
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCad_MeuVeic))
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.tabVeiculos = New System.Windows.Forms.TabControl()
        Me.tabRelacao = New System.Windows.Forms.TabPage()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.SolarSeparator2 = New Solar.Core.SolarSeparator()
        Me.SolarTextBox_1 = New Solar.Core.SolarTextBox_()
        Me.SolarPanel4 = New Solar.Core.SolarPanel()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.MetroPanel1 = New Solar.Core.SolarPanel()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.MetroPanel4 = New Solar.Core.SolarPanel()
        Me.optAno = New System.Windows.Forms.RadioButton()
        Me.optObs = New System.Windows.Forms.RadioButton()
        Me.optNClifor = New System.Windows.Forms.RadioButton()
        Me.optPlaca = New System.Windows.Forms.RadioButton()
        Me.optNVeic = New System.Windows.Forms.RadioButton()
        Me.optCeic = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.tabCadastro = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.txtCliente = New Solar.Core.SolarTextBox_()
        Me.txtObs = New Solar.Core.SolarTextBox_()
        Me.MetroLabel25 = New Solar.Core.SolarLabel()
        Me.MetroLabel22 = New Solar.Core.SolarLabel()
        Me.cboAtivo = New Solar.Core.SolarComboBox_()
        Me.MetroLabel19 = New Solar.Core.SolarLabel()
        Me.MetroLabel11 = New Solar.Core.SolarLabel()
        Me.txxtRenavam = New Solar.Core.SolarTextBox_()
        Me.MetroLabel10 = New Solar.Core.SolarLabel()
        Me.txtChassi = New Solar.Core.SolarTextBox_()
        Me.MetroLabel9 = New Solar.Core.SolarLabel()
        Me.txtAno = New Solar.Core.SolarTextBox_()
        Me.MetroLabel2 = New Solar.Core.SolarLabel()
        Me.txtPlaca = New Solar.Core.SolarTextBox_()
        Me.txtNVeic = New Solar.Core.SolarTextBox_()
        Me.MetroLabel29 = New Solar.Core.SolarLabel()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.lblCVeic = New Solar.Core.SolarLabel()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabVeiculos.SuspendLayout()
        Me.tabRelacao.SuspendLayout()
        Me.SolarPanel3.SuspendLayout()
        Me.SolarPanel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MetroPanel1.SuspendLayout()
        Me.MetroPanel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCadastro.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 465)
        Me.lblLeft.TabIndex = 78194
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1094, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 465)
        Me.lblRight.TabIndex = 78193
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 507)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1098, 28)
        Me.SolarPanel1.TabIndex = 78192
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(499, 6)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1098, 42)
        Me.SolarBarraMenu.TabIndex = 78191
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(469, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Cadastrar Veículos da Empresa"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1041, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.carro
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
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
        Me.btnLimpar.Location = New System.Drawing.Point(961, 471)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 78199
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
        Me.btnPesquisar.Location = New System.Drawing.Point(393, 471)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 78198
        Me.btnPesquisar.Tag = ""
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
        Me.btnExcluir.Location = New System.Drawing.Point(267, 471)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 78197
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
        Me.btnEditar.Location = New System.Drawing.Point(141, 471)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 78196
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
        Me.btnNovo.Location = New System.Drawing.Point(15, 471)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 78195
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'tabVeiculos
        '
        Me.tabVeiculos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabVeiculos.Controls.Add(Me.tabRelacao)
        Me.tabVeiculos.Controls.Add(Me.tabCadastro)
        Me.tabVeiculos.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabVeiculos.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabVeiculos.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabVeiculos.Location = New System.Drawing.Point(7, 43)
        Me.tabVeiculos.Name = "tabVeiculos"
        Me.tabVeiculos.Padding = New System.Drawing.Point(24, 5)
        Me.tabVeiculos.SelectedIndex = 0
        Me.tabVeiculos.Size = New System.Drawing.Size(1084, 422)
        Me.tabVeiculos.TabIndex = 78200
        '
        'tabRelacao
        '
        Me.tabRelacao.BackColor = System.Drawing.Color.White
        Me.tabRelacao.Controls.Add(Me.SolarPanel3)
        Me.tabRelacao.Controls.Add(Me.lblMensagem)
        Me.tabRelacao.Controls.Add(Me.lstResultado)
        Me.tabRelacao.Controls.Add(Me.MetroPanel1)
        Me.tabRelacao.Location = New System.Drawing.Point(4, 32)
        Me.tabRelacao.Name = "tabRelacao"
        Me.tabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelacao.Size = New System.Drawing.Size(1076, 386)
        Me.tabRelacao.TabIndex = 0
        Me.tabRelacao.Text = "Relação de Veículos"
        '
        'SolarPanel3
        '
        Me.SolarPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarPanel3.Controls.Add(Me.SolarSeparator2)
        Me.SolarPanel3.Controls.Add(Me.SolarTextBox_1)
        Me.SolarPanel3.Controls.Add(Me.SolarPanel4)
        Me.SolarPanel3.Controls.Add(Me.PictureBox3)
        Me.SolarPanel3.Location = New System.Drawing.Point(3, 3)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(1072, 72)
        Me.SolarPanel3.TabIndex = 77944
        '
        'SolarSeparator2
        '
        Me.SolarSeparator2.AutoSize = True
        Me.SolarSeparator2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator2.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator2.Location = New System.Drawing.Point(601, 6)
        Me.SolarSeparator2.Name = "SolarSeparator2"
        Me.SolarSeparator2.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator2.TabIndex = 77974
        '
        'SolarTextBox_1
        '
        Me.SolarTextBox_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarTextBox_1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox_1.ArrowPersonalized = False
        Me.SolarTextBox_1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Metro
        Me.SolarTextBox_1.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox_1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SolarTextBox_1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarTextBox_1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.SolarTextBox_1.Location = New System.Drawing.Point(614, 26)
        Me.SolarTextBox_1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.SolarTextBox_1.MEUDecimais = 2
        Me.SolarTextBox_1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox_1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox_1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.SolarTextBox_1.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.SolarTextBox_1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.SolarTextBox_1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.SolarTextBox_1.Name = "SolarTextBox_1"
        Me.SolarTextBox_1.PassaFoco = Nothing
        Me.SolarTextBox_1.Size = New System.Drawing.Size(448, 25)
        Me.SolarTextBox_1.SizeHeight = 25
        Me.SolarTextBox_1.TabIndex = 0
        Me.SolarTextBox_1.UF = Nothing
        Me.SolarTextBox_1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.SolarTextBox_1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.SolarTextBox_1.WaterMarkText = "Informe o critério para sua Busca."
        '
        'SolarPanel4
        '
        Me.SolarPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel4.BackColor = System.Drawing.Color.White
        Me.SolarPanel4.Controls.Add(Me.RadioButton3)
        Me.SolarPanel4.Controls.Add(Me.RadioButton4)
        Me.SolarPanel4.Controls.Add(Me.RadioButton5)
        Me.SolarPanel4.Location = New System.Drawing.Point(80, 3)
        Me.SolarPanel4.Name = "SolarPanel4"
        Me.SolarPanel4.Size = New System.Drawing.Size(515, 60)
        Me.SolarPanel4.TabIndex = 23
        '
        'RadioButton3
        '
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton3.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton3.Location = New System.Drawing.Point(101, 9)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(66, 21)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Placa"
        '
        'RadioButton4
        '
        Me.RadioButton4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton4.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton4.Location = New System.Drawing.Point(20, 30)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(147, 21)
        Me.RadioButton4.TabIndex = 2
        Me.RadioButton4.Text = "Nome do Veículo"
        '
        'RadioButton5
        '
        Me.RadioButton5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton5.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton5.Location = New System.Drawing.Point(20, 9)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(78, 21)
        Me.RadioButton5.TabIndex = 1
        Me.RadioButton5.Text = "Código"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.filtro
        Me.PictureBox3.Location = New System.Drawing.Point(2, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(72, 64)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 20
        Me.PictureBox3.TabStop = False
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
        Me.lblMensagem.Location = New System.Drawing.Point(44, 147)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(977, 135)
        Me.lblMensagem.TabIndex = 77943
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
        Me.lstResultado.Location = New System.Drawing.Point(3, 78)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(1071, 306)
        Me.lstResultado.TabIndex = 77942
        '
        'MetroPanel1
        '
        Me.MetroPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel1.BackColor = System.Drawing.Color.White
        Me.MetroPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MetroPanel1.Controls.Add(Me.SolarSeparator1)
        Me.MetroPanel1.Controls.Add(Me.txtParametro)
        Me.MetroPanel1.Controls.Add(Me.MetroPanel4)
        Me.MetroPanel1.Controls.Add(Me.PictureBox2)
        Me.MetroPanel1.Location = New System.Drawing.Point(0, 3)
        Me.MetroPanel1.Name = "MetroPanel1"
        Me.MetroPanel1.Size = New System.Drawing.Size(1076, 0)
        Me.MetroPanel1.TabIndex = 77941
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(601, 6)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator1.TabIndex = 77974
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Metro
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtParametro.Location = New System.Drawing.Point(614, 26)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(452, 25)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 0
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'MetroPanel4
        '
        Me.MetroPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel4.BackColor = System.Drawing.Color.White
        Me.MetroPanel4.Controls.Add(Me.optAno)
        Me.MetroPanel4.Controls.Add(Me.optObs)
        Me.MetroPanel4.Controls.Add(Me.optNClifor)
        Me.MetroPanel4.Controls.Add(Me.optPlaca)
        Me.MetroPanel4.Controls.Add(Me.optNVeic)
        Me.MetroPanel4.Controls.Add(Me.optCeic)
        Me.MetroPanel4.Location = New System.Drawing.Point(80, 3)
        Me.MetroPanel4.Name = "MetroPanel4"
        Me.MetroPanel4.Size = New System.Drawing.Size(515, 10)
        Me.MetroPanel4.TabIndex = 23
        '
        'optAno
        '
        Me.optAno.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optAno.ForeColor = System.Drawing.Color.SteelBlue
        Me.optAno.Location = New System.Drawing.Point(226, 30)
        Me.optAno.Name = "optAno"
        Me.optAno.Size = New System.Drawing.Size(54, 21)
        Me.optAno.TabIndex = 6
        Me.optAno.Text = "Ano"
        '
        'optObs
        '
        Me.optObs.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optObs.ForeColor = System.Drawing.Color.SteelBlue
        Me.optObs.Location = New System.Drawing.Point(226, 9)
        Me.optObs.Name = "optObs"
        Me.optObs.Size = New System.Drawing.Size(70, 21)
        Me.optObs.TabIndex = 5
        Me.optObs.Text = "Observação"
        '
        'optNClifor
        '
        Me.optNClifor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNClifor.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNClifor.Location = New System.Drawing.Point(102, 30)
        Me.optNClifor.Name = "optNClifor"
        Me.optNClifor.Size = New System.Drawing.Size(118, 21)
        Me.optNClifor.TabIndex = 4
        Me.optNClifor.Text = "Em nome de.."
        '
        'optPlaca
        '
        Me.optPlaca.Checked = True
        Me.optPlaca.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optPlaca.ForeColor = System.Drawing.Color.SteelBlue
        Me.optPlaca.Location = New System.Drawing.Point(102, 9)
        Me.optPlaca.Name = "optPlaca"
        Me.optPlaca.Size = New System.Drawing.Size(66, 21)
        Me.optPlaca.TabIndex = 3
        Me.optPlaca.TabStop = True
        Me.optPlaca.Text = "Placa"
        '
        'optNVeic
        '
        Me.optNVeic.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNVeic.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNVeic.Location = New System.Drawing.Point(20, 30)
        Me.optNVeic.Name = "optNVeic"
        Me.optNVeic.Size = New System.Drawing.Size(68, 21)
        Me.optNVeic.TabIndex = 2
        Me.optNVeic.Text = "Nome"
        '
        'optCeic
        '
        Me.optCeic.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCeic.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCeic.Location = New System.Drawing.Point(20, 9)
        Me.optCeic.Name = "optCeic"
        Me.optCeic.Size = New System.Drawing.Size(78, 21)
        Me.optCeic.TabIndex = 1
        Me.optCeic.Text = "Código"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(2, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(72, 64)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'tabCadastro
        '
        Me.tabCadastro.BackColor = System.Drawing.Color.White
        Me.tabCadastro.Controls.Add(Me.pnCadastros)
        Me.tabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.tabCadastro.Name = "tabCadastro"
        Me.tabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCadastro.Size = New System.Drawing.Size(1076, 386)
        Me.tabCadastro.TabIndex = 1
        Me.tabCadastro.Text = "Dados do Cadastro"
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.txtCliente)
        Me.pnCadastros.Controls.Add(Me.txtObs)
        Me.pnCadastros.Controls.Add(Me.MetroLabel25)
        Me.pnCadastros.Controls.Add(Me.MetroLabel22)
        Me.pnCadastros.Controls.Add(Me.cboAtivo)
        Me.pnCadastros.Controls.Add(Me.MetroLabel19)
        Me.pnCadastros.Controls.Add(Me.MetroLabel11)
        Me.pnCadastros.Controls.Add(Me.txxtRenavam)
        Me.pnCadastros.Controls.Add(Me.MetroLabel10)
        Me.pnCadastros.Controls.Add(Me.txtChassi)
        Me.pnCadastros.Controls.Add(Me.MetroLabel9)
        Me.pnCadastros.Controls.Add(Me.txtAno)
        Me.pnCadastros.Controls.Add(Me.MetroLabel2)
        Me.pnCadastros.Controls.Add(Me.txtPlaca)
        Me.pnCadastros.Controls.Add(Me.MetroLabel29)
        Me.pnCadastros.Controls.Add(Me.txtNVeic)
        Me.pnCadastros.Controls.Add(Me.MetroLabel7)
        Me.pnCadastros.Controls.Add(Me.lblCVeic)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(1070, 380)
        Me.pnCadastros.TabIndex = 3
        '
        'txtCliente
        '
        Me.txtCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCliente.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCliente.ArrowPersonalized = False
        Me.txtCliente.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Metro
        Me.txtCliente.BackColor = System.Drawing.Color.Snow
        Me.txtCliente.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCliente.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtCliente.Location = New System.Drawing.Point(199, 131)
        Me.txtCliente.MaxLength = 150
        Me.txtCliente.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtCliente.MEUDecimais = 2
        Me.txtCliente.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCliente.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCliente.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCliente.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCliente.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCliente.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.PassaFoco = Nothing
        Me.txtCliente.Size = New System.Drawing.Size(482, 25)
        Me.txtCliente.SizeHeight = 25
        Me.txtCliente.TabIndex = 7
        Me.txtCliente.UF = Nothing
        Me.txtCliente.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCliente.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtCliente.WaterMarkText = "Obrigatório"
        '
        'txtObs
        '
        Me.txtObs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs.ArrowPersonalized = False
        Me.txtObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Metro
        Me.txtObs.BackColor = System.Drawing.SystemColors.Window
        Me.txtObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtObs.Location = New System.Drawing.Point(14, 196)
        Me.txtObs.MaxLength = 150
        Me.txtObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtObs.MEUDecimais = 2
        Me.txtObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObs.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.PassaFoco = Nothing
        Me.txtObs.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtObs.Size = New System.Drawing.Size(1042, 168)
        Me.txtObs.SizeHeight = 25
        Me.txtObs.TabIndex = 8
        Me.txtObs.UF = Nothing
        Me.txtObs.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtObs.WaterMarkText = "Opcional"
        '
        'MetroLabel25
        '
        Me.MetroLabel25.AutoSize = True
        Me.MetroLabel25.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel25.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel25.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel25.Location = New System.Drawing.Point(10, 171)
        Me.MetroLabel25.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel25.Name = "MetroLabel25"
        Me.MetroLabel25.Size = New System.Drawing.Size(90, 19)
        Me.MetroLabel25.TabIndex = 77906
        Me.MetroLabel25.Text = "Observações:"
        '
        'MetroLabel22
        '
        Me.MetroLabel22.AutoSize = True
        Me.MetroLabel22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel22.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel22.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel22.Location = New System.Drawing.Point(143, 132)
        Me.MetroLabel22.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel22.Name = "MetroLabel22"
        Me.MetroLabel22.Size = New System.Drawing.Size(54, 19)
        Me.MetroLabel22.TabIndex = 77902
        Me.MetroLabel22.Text = "Cliente:"
        '
        'cboAtivo
        '
        Me.cboAtivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAtivo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboAtivo.ArrowPersonalized = False
        Me.cboAtivo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Metro
        Me.cboAtivo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboAtivo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboAtivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAtivo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboAtivo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Regular
        Me.cboAtivo.FormattingEnabled = True
        Me.cboAtivo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboAtivo.ItemHeight = 17
        Me.cboAtivo.Items.AddRange(New Object() {"SIM", "NÃO"})
        Me.cboAtivo.Location = New System.Drawing.Point(59, 129)
        Me.cboAtivo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Letras
        Me.cboAtivo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboAtivo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboAtivo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboAtivo.MEUWatermark = "Opcional"
        Me.cboAtivo.Name = "cboAtivo"
        Me.cboAtivo.PassaFoco = Nothing
        Me.cboAtivo.Size = New System.Drawing.Size(67, 25)
        Me.cboAtivo.SizeHeight = 25
        Me.cboAtivo.TabIndex = 6
        Me.cboAtivo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboAtivo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nao
        Me.cboAtivo.WaterMarkText = "Opcional"
        '
        'MetroLabel19
        '
        Me.MetroLabel19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel19.AutoSize = True
        Me.MetroLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel19.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel19.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel19.Location = New System.Drawing.Point(10, 129)
        Me.MetroLabel19.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel19.Name = "MetroLabel19"
        Me.MetroLabel19.Size = New System.Drawing.Size(44, 19)
        Me.MetroLabel19.TabIndex = 77896
        Me.MetroLabel19.Text = "Ativo:"
        '
        'MetroLabel11
        '
        Me.MetroLabel11.AutoSize = True
        Me.MetroLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel11.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel11.Location = New System.Drawing.Point(10, 88)
        Me.MetroLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel11.Name = "MetroLabel11"
        Me.MetroLabel11.Size = New System.Drawing.Size(68, 19)
        Me.MetroLabel11.TabIndex = 77880
        Me.MetroLabel11.Text = "Renavam:"
        '
        'txxtRenavam
        '
        Me.txxtRenavam.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txxtRenavam.ArrowPersonalized = False
        Me.txxtRenavam.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Metro
        Me.txxtRenavam.BackColor = System.Drawing.SystemColors.Window
        Me.txxtRenavam.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txxtRenavam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txxtRenavam.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txxtRenavam.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txxtRenavam.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txxtRenavam.Location = New System.Drawing.Point(84, 88)
        Me.txxtRenavam.MaxLength = 150
        Me.txxtRenavam.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txxtRenavam.MEUDecimais = 2
        Me.txxtRenavam.MEUFocusColor = System.Drawing.Color.Gold
        Me.txxtRenavam.MEULostFocusColor = System.Drawing.Color.White
        Me.txxtRenavam.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txxtRenavam.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txxtRenavam.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txxtRenavam.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txxtRenavam.Name = "txxtRenavam"
        Me.txxtRenavam.PassaFoco = Me.cboAtivo
        Me.txxtRenavam.Size = New System.Drawing.Size(203, 25)
        Me.txxtRenavam.SizeHeight = 25
        Me.txxtRenavam.TabIndex = 4
        Me.txxtRenavam.UF = Nothing
        Me.txxtRenavam.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txxtRenavam.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txxtRenavam.WaterMarkText = "Opcional"
        '
        'MetroLabel10
        '
        Me.MetroLabel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel10.AutoSize = True
        Me.MetroLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel10.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel10.Location = New System.Drawing.Point(766, 45)
        Me.MetroLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel10.Name = "MetroLabel10"
        Me.MetroLabel10.Size = New System.Drawing.Size(51, 19)
        Me.MetroLabel10.TabIndex = 77878
        Me.MetroLabel10.Text = "Chassi:"
        '
        'txtChassi
        '
        Me.txtChassi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChassi.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtChassi.ArrowPersonalized = False
        Me.txtChassi.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Metro
        Me.txtChassi.BackColor = System.Drawing.SystemColors.Window
        Me.txtChassi.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtChassi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChassi.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChassi.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtChassi.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtChassi.Location = New System.Drawing.Point(823, 43)
        Me.txtChassi.MaxLength = 150
        Me.txtChassi.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtChassi.MEUDecimais = 2
        Me.txtChassi.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtChassi.MEULostFocusColor = System.Drawing.Color.White
        Me.txtChassi.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtChassi.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtChassi.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtChassi.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtChassi.Name = "txtChassi"
        Me.txtChassi.PassaFoco = Me.txxtRenavam
        Me.txtChassi.Size = New System.Drawing.Size(233, 25)
        Me.txtChassi.SizeHeight = 25
        Me.txtChassi.TabIndex = 3
        Me.txtChassi.UF = Nothing
        Me.txtChassi.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtChassi.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtChassi.WaterMarkText = "Opcional"
        '
        'MetroLabel9
        '
        Me.MetroLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel9.AutoSize = True
        Me.MetroLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel9.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel9.Location = New System.Drawing.Point(588, 45)
        Me.MetroLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel9.Name = "MetroLabel9"
        Me.MetroLabel9.Size = New System.Drawing.Size(89, 19)
        Me.MetroLabel9.TabIndex = 77876
        Me.MetroLabel9.Text = "Ano/Modelo:"
        '
        'txtAno
        '
        Me.txtAno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAno.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAno.ArrowPersonalized = False
        Me.txtAno.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Metro
        Me.txtAno.BackColor = System.Drawing.SystemColors.Window
        Me.txtAno.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAno.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAno.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtAno.Location = New System.Drawing.Point(683, 43)
        Me.txtAno.MaxLength = 150
        Me.txtAno.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtAno.MEUDecimais = 2
        Me.txtAno.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAno.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAno.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAno.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAno.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAno.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtAno.Name = "txtAno"
        Me.txtAno.PassaFoco = Me.txtChassi
        Me.txtAno.Size = New System.Drawing.Size(77, 25)
        Me.txtAno.SizeHeight = 25
        Me.txtAno.TabIndex = 2
        Me.txtAno.UF = Nothing
        Me.txtAno.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAno.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtAno.WaterMarkText = "Opcional"
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel2.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel2.Location = New System.Drawing.Point(10, 45)
        Me.MetroLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(51, 19)
        Me.MetroLabel2.TabIndex = 77864
        Me.MetroLabel2.Text = "Placa  :"
        '
        'txtPlaca
        '
        Me.txtPlaca.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPlaca.ArrowPersonalized = False
        Me.txtPlaca.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Metro
        Me.txtPlaca.BackColor = System.Drawing.Color.Snow
        Me.txtPlaca.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPlaca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlaca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPlaca.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPlaca.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtPlaca.Location = New System.Drawing.Point(65, 43)
        Me.txtPlaca.MaxLength = 7
        Me.txtPlaca.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtPlaca.MEUDecimais = 2
        Me.txtPlaca.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPlaca.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPlaca.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtPlaca.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtPlaca.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPlaca.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtPlaca.Name = "txtPlaca"
        Me.txtPlaca.PassaFoco = Me.txtNVeic
        Me.txtPlaca.Size = New System.Drawing.Size(75, 25)
        Me.txtPlaca.SizeHeight = 25
        Me.txtPlaca.TabIndex = 0
        Me.txtPlaca.UF = Nothing
        Me.txtPlaca.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPlaca.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtPlaca.WaterMarkText = "Obrigat."
        '
        'txtNVeic
        '
        Me.txtNVeic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNVeic.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNVeic.ArrowPersonalized = False
        Me.txtNVeic.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Metro
        Me.txtNVeic.BackColor = System.Drawing.Color.Snow
        Me.txtNVeic.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNVeic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNVeic.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNVeic.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNVeic.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtNVeic.Location = New System.Drawing.Point(222, 43)
        Me.txtNVeic.MaxLength = 150
        Me.txtNVeic.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtNVeic.MEUDecimais = 2
        Me.txtNVeic.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNVeic.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNVeic.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNVeic.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNVeic.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNVeic.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtNVeic.Name = "txtNVeic"
        Me.txtNVeic.PassaFoco = Me.txtAno
        Me.txtNVeic.Size = New System.Drawing.Size(358, 25)
        Me.txtNVeic.SizeHeight = 25
        Me.txtNVeic.TabIndex = 1
        Me.txtNVeic.UF = Nothing
        Me.txtNVeic.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNVeic.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtNVeic.WaterMarkText = "Campo Obrigatório"
        '
        'MetroLabel29
        '
        Me.MetroLabel29.AutoSize = True
        Me.MetroLabel29.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel29.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel29.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel29.Location = New System.Drawing.Point(149, 45)
        Me.MetroLabel29.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel29.Name = "MetroLabel29"
        Me.MetroLabel29.Size = New System.Drawing.Size(70, 19)
        Me.MetroLabel29.TabIndex = 77862
        Me.MetroLabel29.Text = "Descrição:"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(7, 10)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(119, 19)
        Me.MetroLabel7.TabIndex = 77861
        Me.MetroLabel7.Text = "Dados do Veículo "
        '
        'lblCVeic
        '
        Me.lblCVeic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCVeic.AutoSize = True
        Me.lblCVeic.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCVeic.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.lblCVeic.ForeColor = System.Drawing.Color.Red
        Me.lblCVeic.Location = New System.Drawing.Point(956, 10)
        Me.lblCVeic.Name = "lblCVeic"
        Me.lblCVeic.Size = New System.Drawing.Size(100, 19)
        Me.lblCVeic.TabIndex = 77857
        Me.lblCVeic.Text = "Código :00000"
        '
        'frmCad_MeuVeic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1098, 535)
        Me.Controls.Add(Me.tabVeiculos)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCad_MeuVeic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastrar Veículos da Empresa"
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabVeiculos.ResumeLayout(False)
        Me.tabRelacao.ResumeLayout(False)
        Me.SolarPanel3.ResumeLayout(False)
        Me.SolarPanel3.PerformLayout()
        Me.SolarPanel4.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MetroPanel1.ResumeLayout(False)
        Me.MetroPanel1.PerformLayout()
        Me.MetroPanel4.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCadastro.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents btnLimpar As System.Windows.Forms.Button
    Private WithEvents btnPesquisar As System.Windows.Forms.Button
    Private WithEvents btnExcluir As System.Windows.Forms.Button
    Private WithEvents btnEditar As System.Windows.Forms.Button
    Private WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents tabVeiculos As System.Windows.Forms.TabControl
    Friend WithEvents tabRelacao As System.Windows.Forms.TabPage
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents lstResultado As System.Windows.Forms.ListBox
    Friend WithEvents MetroPanel1 As Solar.Core.SolarPanel
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Private WithEvents txtParametro As Solar.Core.SolarTextBox_
    Friend WithEvents MetroPanel4 As Solar.Core.SolarPanel
    Friend WithEvents optAno As System.Windows.Forms.RadioButton
    Friend WithEvents optObs As System.Windows.Forms.RadioButton
    Friend WithEvents optNClifor As System.Windows.Forms.RadioButton
    Friend WithEvents optPlaca As System.Windows.Forms.RadioButton
    Friend WithEvents optNVeic As System.Windows.Forms.RadioButton
    Friend WithEvents optCeic As System.Windows.Forms.RadioButton
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents tabCadastro As System.Windows.Forms.TabPage
    Friend WithEvents pnCadastros As Solar.Core.SolarPanel
    Public WithEvents txtObs As Solar.Core.SolarTextBox_
    Public WithEvents txtCliente As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel25 As Solar.Core.SolarLabel
    Private WithEvents MetroLabel22 As Solar.Core.SolarLabel
    Public WithEvents cboAtivo As Solar.Core.SolarComboBox_
    Private WithEvents MetroLabel19 As Solar.Core.SolarLabel
    Private WithEvents MetroLabel11 As Solar.Core.SolarLabel
    Public WithEvents txxtRenavam As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel10 As Solar.Core.SolarLabel
    Public WithEvents txtChassi As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel9 As Solar.Core.SolarLabel
    Public WithEvents txtAno As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel2 As Solar.Core.SolarLabel
    Public WithEvents txtPlaca As Solar.Core.SolarTextBox_
    Public WithEvents txtNVeic As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel29 As Solar.Core.SolarLabel
    Private WithEvents MetroLabel7 As Solar.Core.SolarLabel
    Private WithEvents lblCVeic As Solar.Core.SolarLabel
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SolarPanel3 As Solar.Core.SolarPanel
    Friend WithEvents SolarSeparator2 As Solar.Core.SolarSeparator
    Private WithEvents SolarTextBox_1 As Solar.Core.SolarTextBox_
    Friend WithEvents SolarPanel4 As Solar.Core.SolarPanel
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Private WithEvents PictureBox3 As System.Windows.Forms.PictureBox
End Class
