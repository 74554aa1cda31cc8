Partial Class frmSpedContribuicoes
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSpedContribuicoes))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.btnTransportador = New System.Windows.Forms.Button()
        Me.btnPbs = New System.Windows.Forms.Button()
        Me.btnParcelamento = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtFim = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dgvFluxo = New System.Windows.Forms.DataGridView()
        Me.txtEFD = New Solar.Core.SolarTextBox_()
        Me.txtBanco = New Solar.Core.SolarTextBox_()
        Me.Pb = New Solar.Core.ProgressbarWithPercentage()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.picInfoCoi = New System.Windows.Forms.PictureBox()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.btnBuscarFoto = New Solar.Core.SolarUIButtonRodape()
        CType(Me.dgvFluxo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label3.Location = New System.Drawing.Point(597, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(4, 435)
        Me.Label3.TabIndex = 78195
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 435)
        Me.lblLeft.TabIndex = 78194
        '
        'btnTransportador
        '
        Me.btnTransportador.BackColor = System.Drawing.Color.SteelBlue
        Me.btnTransportador.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTransportador.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTransportador.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.btnTransportador.ForeColor = System.Drawing.Color.White
        Me.btnTransportador.Image = CType(resources.GetObject("btnTransportador.Image"), System.Drawing.Image)
        Me.btnTransportador.Location = New System.Drawing.Point(25, 286)
        Me.btnTransportador.Name = "btnTransportador"
        Me.btnTransportador.Size = New System.Drawing.Size(183, 136)
        Me.btnTransportador.TabIndex = 78396
        Me.btnTransportador.Text = "Gerar Arquivo"
        Me.btnTransportador.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTransportador.UseVisualStyleBackColor = False
        '
        'btnPbs
        '
        Me.btnPbs.BackColor = System.Drawing.Color.Red
        Me.btnPbs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPbs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPbs.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.btnPbs.ForeColor = System.Drawing.Color.White
        Me.btnPbs.Image = CType(resources.GetObject("btnPbs.Image"), System.Drawing.Image)
        Me.btnPbs.Location = New System.Drawing.Point(208, 286)
        Me.btnPbs.Name = "btnPbs"
        Me.btnPbs.Size = New System.Drawing.Size(200, 136)
        Me.btnPbs.TabIndex = 78395
        Me.btnPbs.Text = " Clique para Fechar"
        Me.btnPbs.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPbs.UseVisualStyleBackColor = False
        '
        'btnParcelamento
        '
        Me.btnParcelamento.BackColor = System.Drawing.Color.Green
        Me.btnParcelamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnParcelamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnParcelamento.Font = New System.Drawing.Font("Segoe UI Black", 9.25!, System.Drawing.FontStyle.Bold)
        Me.btnParcelamento.ForeColor = System.Drawing.Color.White
        Me.btnParcelamento.Image = CType(resources.GetObject("btnParcelamento.Image"), System.Drawing.Image)
        Me.btnParcelamento.Location = New System.Drawing.Point(408, 286)
        Me.btnParcelamento.Name = "btnParcelamento"
        Me.btnParcelamento.Size = New System.Drawing.Size(183, 136)
        Me.btnParcelamento.TabIndex = 78394
        Me.btnParcelamento.Text = "Enviar para o Contador"
        Me.btnParcelamento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnParcelamento.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label5.Location = New System.Drawing.Point(14, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(4, 403)
        Me.Label5.TabIndex = 78397
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.RosyBrown
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(24, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(565, 20)
        Me.Label2.TabIndex = 78401
        Me.Label2.Text = "Destino do Arquivo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Red
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(24, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(567, 31)
        Me.Label1.TabIndex = 78398
        Me.Label1.Text = "Base de Dados"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Red
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(24, 171)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(567, 31)
        Me.Label18.TabIndex = 78408
        Me.Label18.Text = "Periodo do Arquivo Fiscal"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(326, 207)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(267, 21)
        Me.Label11.TabIndex = 78407
        Me.Label11.Text = "Fim"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dtFim
        '
        Me.dtFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(326, 231)
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(265, 49)
        Me.dtFim.TabIndex = 78405
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Green
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(24, 207)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(271, 21)
        Me.Label10.TabIndex = 78406
        Me.Label10.Text = "Início"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dtInicio
        '
        Me.dtInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(25, 231)
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(270, 49)
        Me.dtInicio.TabIndex = 78404
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 461)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Total de Registros: 0"
        '
        'dgvFluxo
        '
        Me.dgvFluxo.AllowDrop = True
        Me.dgvFluxo.AllowUserToAddRows = False
        Me.dgvFluxo.AllowUserToDeleteRows = False
        Me.dgvFluxo.AllowUserToResizeRows = False
        Me.dgvFluxo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvFluxo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvFluxo.BackgroundColor = System.Drawing.Color.White
        Me.dgvFluxo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFluxo.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFluxo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvFluxo.ColumnHeadersHeight = 43
        Me.dgvFluxo.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFluxo.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvFluxo.EnableHeadersVisualStyles = False
        Me.dgvFluxo.GridColor = System.Drawing.Color.White
        Me.dgvFluxo.Location = New System.Drawing.Point(301, 207)
        Me.dgvFluxo.Name = "dgvFluxo"
        Me.dgvFluxo.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFluxo.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvFluxo.RowHeadersWidth = 45
        Me.dgvFluxo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvFluxo.Size = New System.Drawing.Size(19, 44)
        Me.dgvFluxo.TabIndex = 78409
        Me.dgvFluxo.Visible = False
        '
        'txtEFD
        '
        Me.txtEFD.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEFD.ArrowPersonalized = False
        Me.txtEFD.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtEFD.BackColor = System.Drawing.Color.Snow
        Me.txtEFD.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEFD.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEFD.Enabled = False
        Me.txtEFD.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEFD.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtEFD.Location = New System.Drawing.Point(25, 141)
        Me.txtEFD.MaxLength = 888888
        Me.txtEFD.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.F
        Me.txtEFD.MEUDecimais = 2
        Me.txtEFD.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEFD.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEFD.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtEFD.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtEFD.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtEFD.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextBox
        Me.txtEFD.Name = "txtEFD"
        Me.txtEFD.PassaFoco = Nothing
        Me.txtEFD.Size = New System.Drawing.Size(535, 25)
        Me.txtEFD.SizeHeight = 25
        Me.txtEFD.TabIndex = 78402
        Me.txtEFD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtEFD.UF = Nothing
        Me.txtEFD.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtEFD.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Material
        Me.txtEFD.WaterMarkText = "Local que o Arquivo será Guardado"
        '
        'txtBanco
        '
        Me.txtBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBanco.ArrowPersonalized = False
        Me.txtBanco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtBanco.BackColor = System.Drawing.Color.Snow
        Me.txtBanco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBanco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBanco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBanco.Enabled = False
        Me.txtBanco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBanco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtBanco.Location = New System.Drawing.Point(25, 90)
        Me.txtBanco.MaxLength = 888888
        Me.txtBanco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.F
        Me.txtBanco.MEUDecimais = 2
        Me.txtBanco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBanco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBanco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtBanco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBanco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtBanco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextBox
        Me.txtBanco.Name = "txtBanco"
        Me.txtBanco.PassaFoco = Nothing
        Me.txtBanco.Size = New System.Drawing.Size(535, 25)
        Me.txtBanco.SizeHeight = 25
        Me.txtBanco.TabIndex = 78399
        Me.txtBanco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBanco.UF = Nothing
        Me.txtBanco.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBanco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Material
        Me.txtBanco.WaterMarkText = "Escolha um Banco de Dados"
        '
        'Pb
        '
        Me.Pb.DisplayFormat = ""
        Me.Pb.Location = New System.Drawing.Point(26, 428)
        Me.Pb.Name = "Pb"
        Me.Pb.OverlayTextColor = System.Drawing.Color.Black
        Me.Pb.Percentage = 0R
        Me.Pb.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pb.Size = New System.Drawing.Size(565, 30)
        Me.Pb.Step = 1
        Me.Pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pb.TabIndex = 78393
        Me.Pb.TextColor = System.Drawing.Color.DimGray
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.picInfoCoi)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 477)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(601, 28)
        Me.SolarPanel1.TabIndex = 78193
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(307, 6)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(216, 17)
        Me.lblUsuario.TabIndex = 78409
        Me.lblUsuario.Text = "VALIDADE DA LICENÇA : __/__/____"
        '
        'picInfoCoi
        '
        Me.picInfoCoi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfoCoi.Image = CType(resources.GetObject("picInfoCoi.Image"), System.Drawing.Image)
        Me.picInfoCoi.Location = New System.Drawing.Point(208, 4)
        Me.picInfoCoi.Name = "picInfoCoi"
        Me.picInfoCoi.Size = New System.Drawing.Size(29, 21)
        Me.picInfoCoi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInfoCoi.TabIndex = 78408
        Me.picInfoCoi.TabStop = False
        Me.picInfoCoi.Visible = False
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(601, 42)
        Me.SolarBarraMenu.TabIndex = 78192
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(50, 1)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(496, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Gerador de Arquivo Sped Contribuições"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(544, 9)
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
        Me.NsControlButton2.Image = CType(resources.GetObject("NsControlButton2.Image"), System.Drawing.Image)
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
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
        Me.NsControlButton1.Image = CType(resources.GetObject("NsControlButton1.Image"), System.Drawing.Image)
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78130
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'SolarUIButtonRodape1
        '
        Me.SolarUIButtonRodape1.AutoSize = True
        Me.SolarUIButtonRodape1.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape1.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape1.Image = CType(resources.GetObject("SolarUIButtonRodape1.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(566, 140)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 78403
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'btnBuscarFoto
        '
        Me.btnBuscarFoto.AutoSize = True
        Me.btnBuscarFoto.BackColor = System.Drawing.Color.LightGray
        Me.btnBuscarFoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarFoto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBuscarFoto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnBuscarFoto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnBuscarFoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscarFoto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscarFoto.ForeColor = System.Drawing.Color.Black
        Me.btnBuscarFoto.Image = CType(resources.GetObject("btnBuscarFoto.Image"), System.Drawing.Image)
        Me.btnBuscarFoto.Location = New System.Drawing.Point(566, 89)
        Me.btnBuscarFoto.Name = "btnBuscarFoto"
        Me.btnBuscarFoto.Size = New System.Drawing.Size(25, 25)
        Me.btnBuscarFoto.TabIndex = 78400
        Me.btnBuscarFoto.UseVisualStyleBackColor = False
        '
        'frmSpedContribuicoes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(601, 505)
        Me.Controls.Add(Me.dgvFluxo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.dtFim)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.dtInicio)
        Me.Controls.Add(Me.SolarUIButtonRodape1)
        Me.Controls.Add(Me.txtEFD)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnBuscarFoto)
        Me.Controls.Add(Me.txtBanco)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnTransportador)
        Me.Controls.Add(Me.btnPbs)
        Me.Controls.Add(Me.btnParcelamento)
        Me.Controls.Add(Me.Pb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSpedContribuicoes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gerador de Arquivo Sped Contribuições"
        CType(Me.dgvFluxo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
