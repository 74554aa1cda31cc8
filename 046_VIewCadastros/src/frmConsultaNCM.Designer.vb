<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsultaNCM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaNCM))
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.txtNCM_ = New Solar.Core.SolarTextBox_()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.MetroLabel2 = New Solar.Core.SolarLabel()
        Me.cboCofins_ = New Solar.Core.SolarComboBox_()
        Me.MetroLabel146 = New Solar.Core.SolarLabel()
        Me.cboPIS_ = New Solar.Core.SolarComboBox_()
        Me.optNNCM = New System.Windows.Forms.RadioButton()
        Me.optNCM = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(950, 42)
        Me.SolarBarraMenu.TabIndex = 77944
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(404, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Consulta Operações Internas"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(893, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.filtroBranco128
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
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 462)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(950, 28)
        Me.SolarPanel1.TabIndex = 77945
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
        'pnBusca
        '
        Me.pnBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.SolarLabel7)
        Me.pnBusca.Controls.Add(Me.txtNCM_)
        Me.pnBusca.Controls.Add(Me.lblResult)
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.MetroLabel2)
        Me.pnBusca.Controls.Add(Me.cboCofins_)
        Me.pnBusca.Controls.Add(Me.MetroLabel146)
        Me.pnBusca.Controls.Add(Me.cboPIS_)
        Me.pnBusca.Controls.Add(Me.optNNCM)
        Me.pnBusca.Controls.Add(Me.optNCM)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Location = New System.Drawing.Point(0, 42)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(950, 88)
        Me.pnBusca.TabIndex = 77952
        '
        'SolarLabel7
        '
        Me.SolarLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel7.Location = New System.Drawing.Point(785, 6)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(60, 19)
        Me.SolarLabel7.TabIndex = 77978
        Me.SolarLabel7.Text = "Código :"
        '
        'txtNCM_
        '
        Me.txtNCM_.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNCM_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNCM_.ArrowPersonalized = False
        Me.txtNCM_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Black
        Me.txtNCM_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNCM_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNCM_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNCM_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNCM_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNCM_.Location = New System.Drawing.Point(851, 6)
        Me.txtNCM_.MaxLength = 8
        Me.txtNCM_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Normal
        Me.txtNCM_.MEUDecimais = 2
        Me.txtNCM_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNCM_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNCM_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNCM_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNCM_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNCM_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeros
        Me.txtNCM_.Name = "txtNCM_"
        Me.txtNCM_.PassaFoco = Nothing
        Me.txtNCM_.Size = New System.Drawing.Size(85, 25)
        Me.txtNCM_.SizeHeight = 25
        Me.txtNCM_.TabIndex = 77977
        Me.txtNCM_.UF = Nothing
        Me.txtNCM_.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNCM_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtNCM_.WaterMarkText = "Código NCM"
        '
        'lblResult
        '
        Me.lblResult.BackColor = System.Drawing.Color.White
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblResult.Location = New System.Drawing.Point(555, 61)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(382, 23)
        Me.lblResult.TabIndex = 77976
        Me.lblResult.Visible = False
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(547, 19)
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
        Me.MetroLabel2.Location = New System.Drawing.Point(114, 58)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(54, 19)
        Me.MetroLabel2.TabIndex = 77972
        Me.MetroLabel2.Text = "Cofins :"
        '
        'cboCofins_
        '
        Me.cboCofins_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCofins_.ArrowPersonalized = False
        Me.cboCofins_.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Black
        Me.cboCofins_.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCofins_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCofins_.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCofins_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCofins_.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboCofins_.FormattingEnabled = True
        Me.cboCofins_.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCofins_.ItemHeight = 17
        Me.cboCofins_.Items.AddRange(New Object() {"", "01 Operação Tributável com Alíquota Básica", "02 Operação Tributável com Alíquota Diferenciada", "03 Operação Tributável com Alíquota por Unidade de Medida de Produto", "04 Operação Tributável Monofásica - Revenda a Alíquota Zero", "05 Operação Tributável por Substituição Tributária", "06 Operação Tributável a Alíquota Zero", "07 Operação Isenta da Contribuição", "08 Operação sem Incidência da Contribuição", "09 Operação com Suspensão da Contribuição", "49 Outras Operações de Saída", "50 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "51 Operação com Direito a Crédito – Vinculada Exclusivamente a Receita Não Tributada no Mercado Interno", "52 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita de Exportação", "53 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "54 Operação com Direito a Crédito - Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "55 Operação com Direito a Crédito - Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "56 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "60 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "61 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Não-Tributada no Mercado Interno", "62 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita de Exportação", "63 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "64 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "65 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "66 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "67 Crédito Presumido - Outras Operações", "70 Operação de Aquisição sem Direito a Crédito", "71 Operação de Aquisição com Isenção", "72 Operação de Aquisição com Suspensão", "73 Operação de Aquisição a Alíquota Zero", "74 Operação de Aquisição sem Incidência da Contribuição", "75 Operação de Aquisição por Substituição Tributária", "98 Outras Operações de Entrada", "99 Outras Operações"})
        Me.cboCofins_.Location = New System.Drawing.Point(169, 58)
        Me.cboCofins_.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Tudo
        Me.cboCofins_.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCofins_.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCofins_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboCofins_.MEUWatermark = "Opcional"
        Me.cboCofins_.Name = "cboCofins_"
        Me.cboCofins_.PassaFoco = Nothing
        Me.cboCofins_.Size = New System.Drawing.Size(372, 25)
        Me.cboCofins_.SizeHeight = 25
        Me.cboCofins_.TabIndex = 77971
        Me.cboCofins_.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCofins_.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Padrao
        Me.cboCofins_.WaterMarkText = "Opcional"
        '
        'MetroLabel146
        '
        Me.MetroLabel146.AutoSize = True
        Me.MetroLabel146.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel146.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel146.ForeColor = System.Drawing.Color.SteelBlue
        Me.MetroLabel146.Location = New System.Drawing.Point(114, 32)
        Me.MetroLabel146.Name = "MetroLabel146"
        Me.MetroLabel146.Size = New System.Drawing.Size(29, 19)
        Me.MetroLabel146.TabIndex = 77970
        Me.MetroLabel146.Text = "Pis:"
        '
        'cboPIS_
        '
        Me.cboPIS_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboPIS_.ArrowPersonalized = False
        Me.cboPIS_.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Black
        Me.cboPIS_.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboPIS_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboPIS_.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPIS_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboPIS_.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboPIS_.FormattingEnabled = True
        Me.cboPIS_.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboPIS_.ItemHeight = 17
        Me.cboPIS_.Items.AddRange(New Object() {"", "01 Operação Tributável com Alíquota Básica", "02 Operação Tributável com Alíquota Diferenciada", "03 Operação Tributável com Alíquota por Unidade de Medida de Produto", "04 Operação Tributável Monofásica - Revenda a Alíquota Zero", "05 Operação Tributável por Substituição Tributária", "06 Operação Tributável a Alíquota Zero", "07 Operação Isenta da Contribuição", "08 Operação sem Incidência da Contribuição", "09 Operação com Suspensão da Contribuição", "49 Outras Operações de Saída", "50 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "51 Operação com Direito a Crédito – Vinculada Exclusivamente a Receita Não Tributada no Mercado Interno", "52 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita de Exportação", "53 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "54 Operação com Direito a Crédito - Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "55 Operação com Direito a Crédito - Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "56 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "60 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "61 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Não-Tributada no Mercado Interno", "62 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita de Exportação", "63 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "64 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "65 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "66 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "67 Crédito Presumido - Outras Operações", "70 Operação de Aquisição sem Direito a Crédito", "71 Operação de Aquisição com Isenção", "72 Operação de Aquisição com Suspensão", "73 Operação de Aquisição a Alíquota Zero", "74 Operação de Aquisição sem Incidência da Contribuição", "75 Operação de Aquisição por Substituição Tributária", "98 Outras Operações de Entrada", "99 Outras Operações"})
        Me.cboPIS_.Location = New System.Drawing.Point(169, 28)
        Me.cboPIS_.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Tudo
        Me.cboPIS_.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboPIS_.MEULostFocusColor = System.Drawing.Color.White
        Me.cboPIS_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboPIS_.MEUWatermark = "Opcional"
        Me.cboPIS_.Name = "cboPIS_"
        Me.cboPIS_.PassaFoco = Nothing
        Me.cboPIS_.Size = New System.Drawing.Size(372, 25)
        Me.cboPIS_.SizeHeight = 25
        Me.cboPIS_.TabIndex = 77969
        Me.cboPIS_.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboPIS_.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Padrao
        Me.cboPIS_.WaterMarkText = "Opcional"
        '
        'optNNCM
        '
        Me.optNNCM.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNNCM.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNNCM.Location = New System.Drawing.Point(224, 6)
        Me.optNNCM.Name = "optNNCM"
        Me.optNNCM.Size = New System.Drawing.Size(155, 19)
        Me.optNNCM.TabIndex = 24
        Me.optNNCM.Text = "Descrição"
        '
        'optNCM
        '
        Me.optNCM.Checked = True
        Me.optNCM.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNCM.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNCM.Location = New System.Drawing.Point(117, 6)
        Me.optNCM.Name = "optNCM"
        Me.optNCM.Size = New System.Drawing.Size(101, 19)
        Me.optNCM.TabIndex = 22
        Me.optNCM.TabStop = True
        Me.optNCM.Text = "NCM Código"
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
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Black
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtParametro.Location = New System.Drawing.Point(555, 32)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeros
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(381, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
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
        Me.lblMensagem.Location = New System.Drawing.Point(49, 224)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(850, 105)
        Me.lblMensagem.TabIndex = 77954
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
        Me.lstResultado.Location = New System.Drawing.Point(0, 133)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(950, 324)
        Me.lstResultado.TabIndex = 77953
        '
        'tm1
        '
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(946, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 420)
        Me.lblRight.TabIndex = 78177
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 420)
        Me.lblLeft.TabIndex = 78178
        '
        'frmConsultaNCM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(950, 490)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.lstResultado)
        Me.Controls.Add(Me.pnBusca)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConsultaNCM"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta NCM"
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents pnBusca As Solar.Core.SolarPanel
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Private WithEvents MetroLabel2 As Solar.Core.SolarLabel
    Public WithEvents cboCofins_ As Solar.Core.SolarComboBox_
    Private WithEvents MetroLabel146 As Solar.Core.SolarLabel
    Public WithEvents cboPIS_ As Solar.Core.SolarComboBox_
    Friend WithEvents optNNCM As System.Windows.Forms.RadioButton
    Friend WithEvents optNCM As System.Windows.Forms.RadioButton
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtParametro As Solar.Core.SolarTextBox_
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents lstResultado As System.Windows.Forms.ListBox
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Private WithEvents SolarLabel7 As Solar.Core.SolarLabel
    Public WithEvents txtNCM_ As Solar.Core.SolarTextBox_
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
End Class
