Imports Solar.Core
Partial Class frmPlanoDeContaGerencial
    Inherits System.Windows.Forms.Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlanoDeContaGerencial))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.tabContas = New System.Windows.Forms.TabControl()
        Me.tabRelacao = New System.Windows.Forms.TabPage()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.MetroLabel2 = New Solar.Core.SolarLabel()
        Me.cboTipo = New Solar.Core.SolarComboBox_()
        Me.MetroLabel146 = New Solar.Core.SolarLabel()
        Me.cboClass = New Solar.Core.SolarComboBox_()
        Me.optNCoi = New System.Windows.Forms.RadioButton()
        Me.optCCoi = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.TabCadastros = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.chkFolha = New System.Windows.Forms.CheckBox()
        Me.chkBancos = New System.Windows.Forms.CheckBox()
        Me.SolarLabel16 = New Solar.Core.SolarLabel()
        Me.SolarLabel15 = New Solar.Core.SolarLabel()
        Me.SolarLabel14 = New Solar.Core.SolarLabel()
        Me.SolarLabel13 = New Solar.Core.SolarLabel()
        Me.SolarLabel12 = New Solar.Core.SolarLabel()
        Me.SolarLabel11 = New Solar.Core.SolarLabel()
        Me.SolarLabel10 = New Solar.Core.SolarLabel()
        Me.txtCConta = New Solar.Core.SolarTextBox_()
        Me.txtNConta = New Solar.Core.SolarTextBox_()
        Me.cboNatu_ = New Solar.Core.SolarComboBox_()
        Me.cboTipo_ = New Solar.Core.SolarComboBox_()
        Me.txtDica = New Solar.Core.SolarTextBox_()
        Me.txtObs = New Solar.Core.SolarTextBox_()
        Me.pnMostra = New Solar.Core.SolarPanel()
        Me.lstMostra = New System.Windows.Forms.ListBox()
        Me.SolarLabel9 = New Solar.Core.SolarLabel()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.txtClass4 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.txtClass3 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.txtClass2 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.txtClass1 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.lblIDConta = New Solar.Core.SolarLabel()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tabContas.SuspendLayout()
        Me.tabRelacao.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCadastros.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.pnMostra.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.btnLimpar.Location = New System.Drawing.Point(874, 552)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 5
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
        Me.btnPesquisar.Location = New System.Drawing.Point(394, 552)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 3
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
        Me.btnExcluir.Location = New System.Drawing.Point(268, 552)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 2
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
        Me.btnEditar.Location = New System.Drawing.Point(142, 552)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 1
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
        Me.btnNovo.Location = New System.Drawing.Point(16, 552)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 0
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'tabContas
        '
        Me.tabContas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabContas.Controls.Add(Me.tabRelacao)
        Me.tabContas.Controls.Add(Me.TabCadastros)
        Me.tabContas.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabContas.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabContas.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabContas.Location = New System.Drawing.Point(0, 43)
        Me.tabContas.Name = "tabContas"
        Me.tabContas.Padding = New System.Drawing.Point(24, 5)
        Me.tabContas.SelectedIndex = 0
        Me.tabContas.Size = New System.Drawing.Size(1013, 503)
        Me.tabContas.TabIndex = 77953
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
        Me.tabRelacao.Size = New System.Drawing.Size(1005, 467)
        Me.tabRelacao.TabIndex = 0
        Me.tabRelacao.Text = "Relação do Plano de Contas Gerencial"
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
        Me.lblMensagem.Location = New System.Drawing.Point(122, 170)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(724, 227)
        Me.lblMensagem.TabIndex = 77949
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
        Me.lstResultado.Location = New System.Drawing.Point(3, 97)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(999, 360)
        Me.lstResultado.TabIndex = 77948
        '
        'pnBusca
        '
        Me.pnBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.MetroLabel2)
        Me.pnBusca.Controls.Add(Me.cboTipo)
        Me.pnBusca.Controls.Add(Me.MetroLabel146)
        Me.pnBusca.Controls.Add(Me.cboClass)
        Me.pnBusca.Controls.Add(Me.optNCoi)
        Me.pnBusca.Controls.Add(Me.optCCoi)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Location = New System.Drawing.Point(3, 3)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(999, 88)
        Me.pnBusca.TabIndex = 77947
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(412, 16)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator1.TabIndex = 77974
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel2.ForeColor = System.Drawing.Color.SteelBlue
        Me.MetroLabel2.Location = New System.Drawing.Point(204, 51)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(42, 19)
        Me.MetroLabel2.TabIndex = 77972
        Me.MetroLabel2.Text = "Tipo :"
        '
        'cboTipo
        '
        Me.cboTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipo.ArrowPersonalized = False
        Me.cboTipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Standard
        Me.cboTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo.ItemHeight = 17
        Me.cboTipo.Items.AddRange(New Object() {"", "AGRUPADORA", "ANALÍTICA"})
        Me.cboTipo.Location = New System.Drawing.Point(262, 48)
        Me.cboTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboTipo.MEUWatermark = "Todos"
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.PassaFoco = Nothing
        Me.cboTipo.Size = New System.Drawing.Size(128, 25)
        Me.cboTipo.SizeHeight = 25
        Me.cboTipo.TabIndex = 77971
        Me.cboTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.SHOWS
        Me.cboTipo.WaterMarkText = "Todos"
        '
        'MetroLabel146
        '
        Me.MetroLabel146.AutoSize = True
        Me.MetroLabel146.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel146.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel146.ForeColor = System.Drawing.Color.SteelBlue
        Me.MetroLabel146.Location = New System.Drawing.Point(204, 21)
        Me.MetroLabel146.Name = "MetroLabel146"
        Me.MetroLabel146.Size = New System.Drawing.Size(71, 19)
        Me.MetroLabel146.TabIndex = 77970
        Me.MetroLabel146.Text = "Natureza :"
        '
        'cboClass
        '
        Me.cboClass.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboClass.ArrowPersonalized = False
        Me.cboClass.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Standard
        Me.cboClass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboClass.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboClass.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboClass.ItemHeight = 17
        Me.cboClass.Items.AddRange(New Object() {"", "DÉBITO", "CRÉDITO"})
        Me.cboClass.Location = New System.Drawing.Point(281, 18)
        Me.cboClass.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboClass.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboClass.MEULostFocusColor = System.Drawing.Color.White
        Me.cboClass.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboClass.MEUWatermark = "Todos"
        Me.cboClass.Name = "cboClass"
        Me.cboClass.PassaFoco = Nothing
        Me.cboClass.Size = New System.Drawing.Size(109, 25)
        Me.cboClass.SizeHeight = 25
        Me.cboClass.TabIndex = 77969
        Me.cboClass.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboClass.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.SHOWS
        Me.cboClass.WaterMarkText = "Todos"
        '
        'optNCoi
        '
        Me.optNCoi.Checked = True
        Me.optNCoi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNCoi.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNCoi.Location = New System.Drawing.Point(117, 54)
        Me.optNCoi.Name = "optNCoi"
        Me.optNCoi.Size = New System.Drawing.Size(99, 29)
        Me.optNCoi.TabIndex = 24
        Me.optNCoi.TabStop = True
        Me.optNCoi.Text = "Descrição"
        '
        'optCCoi
        '
        Me.optCCoi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCCoi.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCCoi.Location = New System.Drawing.Point(117, 24)
        Me.optCCoi.Name = "optCCoi"
        Me.optCCoi.Size = New System.Drawing.Size(81, 24)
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
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standard
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtParametro.Location = New System.Drawing.Point(429, 28)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(557, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Default_
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'TabCadastros
        '
        Me.TabCadastros.BackColor = System.Drawing.Color.White
        Me.TabCadastros.Controls.Add(Me.pnCadastros)
        Me.TabCadastros.Location = New System.Drawing.Point(4, 32)
        Me.TabCadastros.Name = "TabCadastros"
        Me.TabCadastros.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastros.Size = New System.Drawing.Size(1005, 467)
        Me.TabCadastros.TabIndex = 1
        Me.TabCadastros.Text = "Dados do Cadastro"
        '
        'pnCadastros
        '
        Me.pnCadastros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.chkFolha)
        Me.pnCadastros.Controls.Add(Me.chkBancos)
        Me.pnCadastros.Controls.Add(Me.SolarLabel16)
        Me.pnCadastros.Controls.Add(Me.SolarLabel15)
        Me.pnCadastros.Controls.Add(Me.SolarLabel14)
        Me.pnCadastros.Controls.Add(Me.SolarLabel13)
        Me.pnCadastros.Controls.Add(Me.SolarLabel12)
        Me.pnCadastros.Controls.Add(Me.SolarLabel11)
        Me.pnCadastros.Controls.Add(Me.SolarLabel10)
        Me.pnCadastros.Controls.Add(Me.txtCConta)
        Me.pnCadastros.Controls.Add(Me.pnMostra)
        Me.pnCadastros.Controls.Add(Me.SolarLabel9)
        Me.pnCadastros.Controls.Add(Me.txtObs)
        Me.pnCadastros.Controls.Add(Me.SolarLabel8)
        Me.pnCadastros.Controls.Add(Me.txtDica)
        Me.pnCadastros.Controls.Add(Me.SolarLabel6)
        Me.pnCadastros.Controls.Add(Me.txtClass4)
        Me.pnCadastros.Controls.Add(Me.SolarLabel7)
        Me.pnCadastros.Controls.Add(Me.txtClass3)
        Me.pnCadastros.Controls.Add(Me.SolarLabel5)
        Me.pnCadastros.Controls.Add(Me.txtClass2)
        Me.pnCadastros.Controls.Add(Me.SolarLabel4)
        Me.pnCadastros.Controls.Add(Me.txtClass1)
        Me.pnCadastros.Controls.Add(Me.SolarLabel3)
        Me.pnCadastros.Controls.Add(Me.cboTipo_)
        Me.pnCadastros.Controls.Add(Me.SolarLabel2)
        Me.pnCadastros.Controls.Add(Me.cboNatu_)
        Me.pnCadastros.Controls.Add(Me.SolarLabel1)
        Me.pnCadastros.Controls.Add(Me.txtNConta)
        Me.pnCadastros.Controls.Add(Me.MetroLabel7)
        Me.pnCadastros.Controls.Add(Me.lblIDConta)
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(999, 461)
        Me.pnCadastros.TabIndex = 0
        '
        'chkFolha
        '
        Me.chkFolha.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkFolha.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkFolha.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkFolha.Location = New System.Drawing.Point(559, 225)
        Me.chkFolha.Name = "chkFolha"
        Me.chkFolha.Size = New System.Drawing.Size(136, 17)
        Me.chkFolha.TabIndex = 77996
        Me.chkFolha.Text = "Folha de Pagamento"
        '
        'chkBancos
        '
        Me.chkBancos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkBancos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkBancos.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkBancos.Location = New System.Drawing.Point(417, 225)
        Me.chkBancos.Name = "chkBancos"
        Me.chkBancos.Size = New System.Drawing.Size(136, 17)
        Me.chkBancos.TabIndex = 77995
        Me.chkBancos.Text = "Movimento Bancário"
        '
        'SolarLabel16
        '
        Me.SolarLabel16.AutoSize = True
        Me.SolarLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel16.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel16.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel16.Location = New System.Drawing.Point(466, 31)
        Me.SolarLabel16.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel16.Name = "SolarLabel16"
        Me.SolarLabel16.Size = New System.Drawing.Size(67, 19)
        Me.SolarLabel16.TabIndex = 77994
        Me.SolarLabel16.Text = "Descrição"
        '
        'SolarLabel15
        '
        Me.SolarLabel15.AutoSize = True
        Me.SolarLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel15.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel15.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel15.Location = New System.Drawing.Point(431, 31)
        Me.SolarLabel15.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel15.Name = "SolarLabel15"
        Me.SolarLabel15.Size = New System.Drawing.Size(29, 19)
        Me.SolarLabel15.TabIndex = 77993
        Me.SolarLabel15.Text = "C4."
        '
        'SolarLabel14
        '
        Me.SolarLabel14.AutoSize = True
        Me.SolarLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel14.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel14.Location = New System.Drawing.Point(392, 31)
        Me.SolarLabel14.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel14.Name = "SolarLabel14"
        Me.SolarLabel14.Size = New System.Drawing.Size(29, 19)
        Me.SolarLabel14.TabIndex = 77992
        Me.SolarLabel14.Text = "C3."
        '
        'SolarLabel13
        '
        Me.SolarLabel13.AutoSize = True
        Me.SolarLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel13.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel13.Location = New System.Drawing.Point(362, 31)
        Me.SolarLabel13.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel13.Name = "SolarLabel13"
        Me.SolarLabel13.Size = New System.Drawing.Size(29, 19)
        Me.SolarLabel13.TabIndex = 77991
        Me.SolarLabel13.Text = "C2."
        '
        'SolarLabel12
        '
        Me.SolarLabel12.AutoSize = True
        Me.SolarLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel12.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel12.Location = New System.Drawing.Point(327, 31)
        Me.SolarLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel12.Name = "SolarLabel12"
        Me.SolarLabel12.Size = New System.Drawing.Size(29, 19)
        Me.SolarLabel12.TabIndex = 77990
        Me.SolarLabel12.Text = "C1."
        '
        'SolarLabel11
        '
        Me.SolarLabel11.AutoSize = True
        Me.SolarLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel11.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel11.Location = New System.Drawing.Point(255, 31)
        Me.SolarLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel11.Name = "SolarLabel11"
        Me.SolarLabel11.Size = New System.Drawing.Size(46, 19)
        Me.SolarLabel11.TabIndex = 77989
        Me.SolarLabel11.Text = "Conta"
        '
        'SolarLabel10
        '
        Me.SolarLabel10.AutoSize = True
        Me.SolarLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel10.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel10.Location = New System.Drawing.Point(209, 31)
        Me.SolarLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel10.Name = "SolarLabel10"
        Me.SolarLabel10.Size = New System.Drawing.Size(23, 19)
        Me.SolarLabel10.TabIndex = 77988
        Me.SolarLabel10.Text = "ID"
        '
        'txtCConta
        '
        Me.txtCConta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCConta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCConta.ArrowPersonalized = False
        Me.txtCConta.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standard
        Me.txtCConta.BackColor = System.Drawing.SystemColors.Window
        Me.txtCConta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCConta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCConta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCConta.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCConta.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCConta.Location = New System.Drawing.Point(181, 186)
        Me.txtCConta.MaxLength = 5
        Me.txtCConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCConta.MEUDecimais = 2
        Me.txtCConta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCConta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCConta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCConta.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCConta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCConta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtCConta.Name = "txtCConta"
        Me.txtCConta.PassaFoco = Me.txtNConta
        Me.txtCConta.Size = New System.Drawing.Size(86, 25)
        Me.txtCConta.SizeHeight = 25
        Me.txtCConta.TabIndex = 4
        Me.txtCConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCConta.UF = Nothing
        Me.txtCConta.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCConta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Default_
        Me.txtCConta.WaterMarkText = "Opcional"
        '
        'txtNConta
        '
        Me.txtNConta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNConta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNConta.ArrowPersonalized = False
        Me.txtNConta.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standard
        Me.txtNConta.BackColor = System.Drawing.Color.Snow
        Me.txtNConta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNConta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNConta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNConta.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNConta.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNConta.Location = New System.Drawing.Point(273, 186)
        Me.txtNConta.MaxLength = 88888
        Me.txtNConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtNConta.MEUDecimais = 2
        Me.txtNConta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNConta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNConta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtNConta.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtNConta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtNConta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtNConta.Name = "txtNConta"
        Me.txtNConta.PassaFoco = Me.cboNatu_
        Me.txtNConta.Size = New System.Drawing.Size(703, 25)
        Me.txtNConta.SizeHeight = 25
        Me.txtNConta.TabIndex = 5
        Me.txtNConta.UF = Nothing
        Me.txtNConta.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNConta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Default_
        Me.txtNConta.WaterMarkText = "Obrigatório"
        '
        'cboNatu_
        '
        Me.cboNatu_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboNatu_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboNatu_.ArrowPersonalized = False
        Me.cboNatu_.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Standard
        Me.cboNatu_.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboNatu_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboNatu_.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNatu_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboNatu_.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboNatu_.FormattingEnabled = True
        Me.cboNatu_.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboNatu_.ItemHeight = 17
        Me.cboNatu_.Items.AddRange(New Object() {"DÉBITO", "CRÉDITO"})
        Me.cboNatu_.Location = New System.Drawing.Point(105, 217)
        Me.cboNatu_.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboNatu_.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboNatu_.MEULostFocusColor = System.Drawing.Color.White
        Me.cboNatu_.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboNatu_.MEUWatermark = "Obrigatório"
        Me.cboNatu_.Name = "cboNatu_"
        Me.cboNatu_.PassaFoco = Me.cboTipo_
        Me.cboNatu_.Size = New System.Drawing.Size(109, 25)
        Me.cboNatu_.SizeHeight = 25
        Me.cboNatu_.TabIndex = 6
        Me.cboNatu_.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboNatu_.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.SHOWS
        Me.cboNatu_.WaterMarkText = "Obrigatório"
        '
        'cboTipo_
        '
        Me.cboTipo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboTipo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipo_.ArrowPersonalized = False
        Me.cboTipo_.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Standard
        Me.cboTipo_.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo_.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo_.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipo_.FormattingEnabled = True
        Me.cboTipo_.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo_.ItemHeight = 17
        Me.cboTipo_.Items.AddRange(New Object() {"AGRUPADORA", "ANALÍTICA"})
        Me.cboTipo_.Location = New System.Drawing.Point(283, 217)
        Me.cboTipo_.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboTipo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo_.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo_.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboTipo_.MEUWatermark = "Obrigatório"
        Me.cboTipo_.Name = "cboTipo_"
        Me.cboTipo_.PassaFoco = Me.txtDica
        Me.cboTipo_.Size = New System.Drawing.Size(128, 25)
        Me.cboTipo_.SizeHeight = 25
        Me.cboTipo_.TabIndex = 7
        Me.cboTipo_.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo_.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.SHOWS
        Me.cboTipo_.WaterMarkText = "Obrigatório"
        '
        'txtDica
        '
        Me.txtDica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDica.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDica.ArrowPersonalized = False
        Me.txtDica.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standard
        Me.txtDica.BackColor = System.Drawing.SystemColors.Window
        Me.txtDica.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDica.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDica.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDica.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDica.Location = New System.Drawing.Point(105, 248)
        Me.txtDica.MaxLength = 88888
        Me.txtDica.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtDica.MEUDecimais = 2
        Me.txtDica.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDica.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDica.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtDica.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtDica.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtDica.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtDica.Name = "txtDica"
        Me.txtDica.PassaFoco = Me.txtObs
        Me.txtDica.Size = New System.Drawing.Size(871, 25)
        Me.txtDica.SizeHeight = 25
        Me.txtDica.TabIndex = 8
        Me.txtDica.UF = Nothing
        Me.txtDica.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDica.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Default_
        Me.txtDica.WaterMarkText = "Opcional"
        '
        'txtObs
        '
        Me.txtObs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs.ArrowPersonalized = False
        Me.txtObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standard
        Me.txtObs.BackColor = System.Drawing.SystemColors.Window
        Me.txtObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObs.Location = New System.Drawing.Point(127, 279)
        Me.txtObs.MaxLength = 88888
        Me.txtObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtObs.MEUDecimais = 2
        Me.txtObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObs.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.PassaFoco = Nothing
        Me.txtObs.Size = New System.Drawing.Size(849, 162)
        Me.txtObs.SizeHeight = 25
        Me.txtObs.TabIndex = 9
        Me.txtObs.UF = Nothing
        Me.txtObs.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Default_
        Me.txtObs.WaterMarkText = "Opcional"
        '
        'pnMostra
        '
        Me.pnMostra.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMostra.BackColor = System.Drawing.Color.White
        Me.pnMostra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnMostra.Controls.Add(Me.lstMostra)
        Me.pnMostra.Location = New System.Drawing.Point(212, 53)
        Me.pnMostra.Name = "pnMostra"
        Me.pnMostra.Size = New System.Drawing.Size(764, 117)
        Me.pnMostra.TabIndex = 77987
        '
        'lstMostra
        '
        Me.lstMostra.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstMostra.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstMostra.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMostra.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstMostra.FormattingEnabled = True
        Me.lstMostra.ItemHeight = 18
        Me.lstMostra.Location = New System.Drawing.Point(0, 0)
        Me.lstMostra.Name = "lstMostra"
        Me.lstMostra.Size = New System.Drawing.Size(762, 108)
        Me.lstMostra.Sorted = True
        Me.lstMostra.TabIndex = 77949
        '
        'SolarLabel9
        '
        Me.SolarLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel9.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel9.Location = New System.Drawing.Point(31, 279)
        Me.SolarLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(90, 19)
        Me.SolarLabel9.TabIndex = 77986
        Me.SolarLabel9.Text = "Observações:"
        '
        'SolarLabel8
        '
        Me.SolarLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(31, 248)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(38, 19)
        Me.SolarLabel8.TabIndex = 77984
        Me.SolarLabel8.Text = "Dica:"
        '
        'SolarLabel6
        '
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel6.Location = New System.Drawing.Point(31, 145)
        Me.SolarLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(103, 19)
        Me.SolarLabel6.TabIndex = 77982
        Me.SolarLabel6.Text = "Classificação 4 :"
        '
        'txtClass4
        '
        Me.txtClass4.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtClass4.ArrowPersonalized = False
        Me.txtClass4.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standard
        Me.txtClass4.BackColor = System.Drawing.SystemColors.Window
        Me.txtClass4.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtClass4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClass4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtClass4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtClass4.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtClass4.Location = New System.Drawing.Point(135, 145)
        Me.txtClass4.MaxLength = 3
        Me.txtClass4.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtClass4.MEUDecimais = 2
        Me.txtClass4.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtClass4.MEULostFocusColor = System.Drawing.Color.White
        Me.txtClass4.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtClass4.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtClass4.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtClass4.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtClass4.Name = "txtClass4"
        Me.txtClass4.PassaFoco = Me.txtCConta
        Me.txtClass4.Size = New System.Drawing.Size(39, 25)
        Me.txtClass4.SizeHeight = 25
        Me.txtClass4.TabIndex = 3
        Me.txtClass4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtClass4.UF = Nothing
        Me.txtClass4.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtClass4.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Default_
        Me.txtClass4.WaterMarkText = "Opcional"
        '
        'SolarLabel7
        '
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(31, 114)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(103, 19)
        Me.SolarLabel7.TabIndex = 77980
        Me.SolarLabel7.Text = "Classificação 3 :"
        '
        'txtClass3
        '
        Me.txtClass3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtClass3.ArrowPersonalized = False
        Me.txtClass3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standard
        Me.txtClass3.BackColor = System.Drawing.Color.Snow
        Me.txtClass3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtClass3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClass3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtClass3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtClass3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtClass3.Location = New System.Drawing.Point(135, 114)
        Me.txtClass3.MaxLength = 2
        Me.txtClass3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtClass3.MEUDecimais = 2
        Me.txtClass3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtClass3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtClass3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtClass3.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtClass3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtClass3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtClass3.Name = "txtClass3"
        Me.txtClass3.PassaFoco = Me.txtClass4
        Me.txtClass3.Size = New System.Drawing.Size(39, 25)
        Me.txtClass3.SizeHeight = 25
        Me.txtClass3.TabIndex = 2
        Me.txtClass3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtClass3.UF = Nothing
        Me.txtClass3.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtClass3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Default_
        Me.txtClass3.WaterMarkText = "Obrigatório"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel5.Location = New System.Drawing.Point(31, 84)
        Me.SolarLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(103, 19)
        Me.SolarLabel5.TabIndex = 77978
        Me.SolarLabel5.Text = "Classificação 2 :"
        '
        'txtClass2
        '
        Me.txtClass2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtClass2.ArrowPersonalized = False
        Me.txtClass2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standard
        Me.txtClass2.BackColor = System.Drawing.Color.Snow
        Me.txtClass2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtClass2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClass2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtClass2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtClass2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtClass2.Location = New System.Drawing.Point(135, 84)
        Me.txtClass2.MaxLength = 2
        Me.txtClass2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtClass2.MEUDecimais = 2
        Me.txtClass2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtClass2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtClass2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtClass2.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtClass2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtClass2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtClass2.Name = "txtClass2"
        Me.txtClass2.PassaFoco = Me.txtClass3
        Me.txtClass2.Size = New System.Drawing.Size(39, 25)
        Me.txtClass2.SizeHeight = 25
        Me.txtClass2.TabIndex = 1
        Me.txtClass2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtClass2.UF = Nothing
        Me.txtClass2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtClass2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Default_
        Me.txtClass2.WaterMarkText = "Obrigatório"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(31, 53)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(103, 19)
        Me.SolarLabel4.TabIndex = 77976
        Me.SolarLabel4.Text = "Classificação 1 :"
        '
        'txtClass1
        '
        Me.txtClass1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtClass1.ArrowPersonalized = False
        Me.txtClass1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standard
        Me.txtClass1.BackColor = System.Drawing.Color.Snow
        Me.txtClass1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtClass1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClass1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtClass1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtClass1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtClass1.Location = New System.Drawing.Point(135, 53)
        Me.txtClass1.MaxLength = 1
        Me.txtClass1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtClass1.MEUDecimais = 2
        Me.txtClass1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtClass1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtClass1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtClass1.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtClass1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtClass1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtClass1.Name = "txtClass1"
        Me.txtClass1.PassaFoco = Me.txtClass2
        Me.txtClass1.Size = New System.Drawing.Size(39, 25)
        Me.txtClass1.SizeHeight = 25
        Me.txtClass1.TabIndex = 0
        Me.txtClass1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtClass1.UF = Nothing
        Me.txtClass1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtClass1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Default_
        Me.txtClass1.WaterMarkText = "Obrigatório"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(225, 220)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(42, 19)
        Me.SolarLabel3.TabIndex = 77974
        Me.SolarLabel3.Text = "Tipo :"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(31, 217)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(71, 19)
        Me.SolarLabel2.TabIndex = 77972
        Me.SolarLabel2.Text = "Natureza :"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(31, 186)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(148, 19)
        Me.SolarLabel1.TabIndex = 77869
        Me.SolarLabel1.Text = "Identificação da Conta:"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(31, 31)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(168, 19)
        Me.MetroLabel7.TabIndex = 77868
        Me.MetroLabel7.Text = "Dados da Conta Gerencial"
        '
        'lblIDConta
        '
        Me.lblIDConta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIDConta.AutoSize = True
        Me.lblIDConta.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblIDConta.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblIDConta.ForeColor = System.Drawing.Color.Red
        Me.lblIDConta.Location = New System.Drawing.Point(775, 22)
        Me.lblIDConta.Name = "lblIDConta"
        Me.lblIDConta.Size = New System.Drawing.Size(201, 19)
        Me.lblIDConta.TabIndex = 77863
        Me.lblIDConta.Text = "Conta Gerencial Código :00000"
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1013, 42)
        Me.SolarBarraMenu.TabIndex = 77947
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(404, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Plano de Contas Gerencial"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(956, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.planoDeContasGerencialBranco128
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
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 588)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1013, 28)
        Me.SolarPanel1.TabIndex = 77946
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(662, 7)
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
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 546)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(1009, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 546)
        Me.Label1.TabIndex = 78179
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.AutoSize = True
        Me.Button1.BackColor = System.Drawing.Color.LightGray
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.Button1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(520, 552)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "&Repetir"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'frmPlanoDeContaGerencial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1013, 616)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.tabContas)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.SolarPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPlanoDeContaGerencial"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Plano de Contas Gerencial"
        Me.tabContas.ResumeLayout(False)
        Me.tabRelacao.ResumeLayout(False)
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCadastros.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.pnMostra.ResumeLayout(False)
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
