<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEscolhaOS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEscolhaOS))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboManterPadrao = New Solar.Core.SolarComboBox_()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optNão = New System.Windows.Forms.RadioButton()
        Me.optSim = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.cboTipoImpressora = New Solar.Core.SolarComboBox_()
        Me.cboImprimir = New Solar.Core.SolarComboBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NsGroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label7.Location = New System.Drawing.Point(68, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(428, 31)
        Me.Label7.TabIndex = 78145
        Me.Label7.Text = "Escolha o Modelo de Impressão"
        '
        'cboManterPadrao
        '
        Me.cboManterPadrao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboManterPadrao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboManterPadrao.ArrowPersonalized = False
        Me.cboManterPadrao.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.PeDeCada
        Me.cboManterPadrao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboManterPadrao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboManterPadrao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboManterPadrao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboManterPadrao.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.cboManterPadrao.FormattingEnabled = True
        Me.cboManterPadrao.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboManterPadrao.ItemHeight = 17
        Me.cboManterPadrao.Items.AddRange(New Object() {" ", "SIM", "NÃO"})
        Me.cboManterPadrao.Location = New System.Drawing.Point(167, 23)
        Me.cboManterPadrao.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboManterPadrao.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboManterPadrao.MEULostFocusColor = System.Drawing.Color.White
        Me.cboManterPadrao.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboManterPadrao.MEUWatermark = "Opcional"
        Me.cboManterPadrao.Name = "cboManterPadrao"
        Me.cboManterPadrao.PassaFoco = Nothing
        Me.cboManterPadrao.Size = New System.Drawing.Size(71, 25)
        Me.cboManterPadrao.SizeHeight = 25
        Me.cboManterPadrao.TabIndex = 78196
        Me.ToolTip1.SetToolTip(Me.cboManterPadrao, "Se você escolher SIM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O Sistema entenderá que" & _
        " no seu caso, deve manter o padrão escolhido acima sempre" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e neste caso apen" & _
        "as perguntará pra você se deseja imprimir SIM ou NÃO.")
        Me.cboManterPadrao.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboManterPadrao.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Personalizada
        Me.cboManterPadrao.WaterMarkText = "Opcional"
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 379)
        Me.lblLeft.TabIndex = 78190
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(569, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 379)
        Me.Label1.TabIndex = 78191
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(68, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(391, 31)
        Me.Label2.TabIndex = 78193
        Me.Label2.Text = "Escolha o Tipo de Impressão"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.optNão)
        Me.NsGroupBox2.Controls.Add(Me.optSim)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(324, 230)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(172, 84)
        Me.NsGroupBox2.TabIndex = 78194
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Visualizar Antes de Imprimir"
        '
        'optNão
        '
        Me.optNão.Checked = True
        Me.optNão.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNão.Location = New System.Drawing.Point(100, 59)
        Me.optNão.Name = "optNão"
        Me.optNão.Size = New System.Drawing.Size(52, 19)
        Me.optNão.TabIndex = 8
        Me.optNão.TabStop = True
        Me.optNão.Text = "Não"
        '
        'optSim
        '
        Me.optSim.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optSim.Location = New System.Drawing.Point(100, 37)
        Me.optSim.Name = "optSim"
        Me.optSim.Size = New System.Drawing.Size(52, 19)
        Me.optSim.TabIndex = 7
        Me.optSim.Text = "Sim"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cboManterPadrao)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox1.Location = New System.Drawing.Point(74, 230)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(244, 84)
        Me.GroupBox1.TabIndex = 78195
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Definir como Padrão este tipo de Documento"
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton1.Location = New System.Drawing.Point(130, 59)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(52, 19)
        Me.RadioButton1.TabIndex = 8
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Não"
        '
        'RadioButton2
        '
        Me.RadioButton2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton2.Location = New System.Drawing.Point(42, 59)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(52, 19)
        Me.RadioButton2.TabIndex = 7
        Me.RadioButton2.Text = "Sim"
        '
        'Timer2
        '
        Me.Timer2.Interval = 10
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnGravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold)
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = My.Resources.Resources.okBranco32
        Me.btnGravar.Location = New System.Drawing.Point(71, 320)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(425, 95)
        Me.btnGravar.TabIndex = 78189
        Me.btnGravar.Text = "Clique aqui para Imprimir"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'cboTipoImpressora
        '
        Me.cboTipoImpressora.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipoImpressora.ArrowPersonalized = False
        Me.cboTipoImpressora.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.PeDeCada
        Me.cboTipoImpressora.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipoImpressora.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipoImpressora.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboTipoImpressora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoImpressora.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.cboTipoImpressora.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Grande
        Me.cboTipoImpressora.FormattingEnabled = True
        Me.cboTipoImpressora.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipoImpressora.ItemHeight = 28
        Me.cboTipoImpressora.Items.AddRange(New Object() {"Lazer", "Matricial", "Termica"})
        Me.cboTipoImpressora.Location = New System.Drawing.Point(74, 96)
        Me.cboTipoImpressora.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboTipoImpressora.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipoImpressora.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipoImpressora.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboTipoImpressora.MEUWatermark = "Opcional"
        Me.cboTipoImpressora.Name = "cboTipoImpressora"
        Me.cboTipoImpressora.PassaFoco = Nothing
        Me.cboTipoImpressora.Size = New System.Drawing.Size(422, 36)
        Me.cboTipoImpressora.SizeHeight = 25
        Me.cboTipoImpressora.TabIndex = 78192
        Me.cboTipoImpressora.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipoImpressora.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Personalizada
        Me.cboTipoImpressora.WaterMarkText = "Opcional"
        '
        'cboImprimir
        '
        Me.cboImprimir.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboImprimir.ArrowPersonalized = False
        Me.cboImprimir.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.PeDeCada
        Me.cboImprimir.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboImprimir.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImprimir.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImprimir.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.cboImprimir.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Grande
        Me.cboImprimir.FormattingEnabled = True
        Me.cboImprimir.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboImprimir.ItemHeight = 28
        Me.cboImprimir.Location = New System.Drawing.Point(74, 188)
        Me.cboImprimir.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboImprimir.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboImprimir.MEULostFocusColor = System.Drawing.Color.White
        Me.cboImprimir.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboImprimir.MEUWatermark = "Opcional"
        Me.cboImprimir.Name = "cboImprimir"
        Me.cboImprimir.PassaFoco = Nothing
        Me.cboImprimir.Size = New System.Drawing.Size(422, 36)
        Me.cboImprimir.SizeHeight = 25
        Me.cboImprimir.TabIndex = 78144
        Me.cboImprimir.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboImprimir.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Personalizada
        Me.cboImprimir.WaterMarkText = "Opcional"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 421)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(573, 28)
        Me.SolarPanel1.TabIndex = 77957
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(285, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(573, 42)
        Me.SolarBarraMenu.TabIndex = 77955
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(50, 1)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(458, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Formas de Impressão"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(516, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.printerBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmEscolhaOS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(573, 449)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.cboTipoImpressora)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.cboImprimir)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmEscolhaOS"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Escolha"
        Me.NsGroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents cboImprimir As Solar.Core.SolarComboBox_
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cboTipoImpressora As Solar.Core.SolarComboBox_
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optNão As System.Windows.Forms.RadioButton
    Friend WithEvents optSim As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Public WithEvents cboManterPadrao As Solar.Core.SolarComboBox_
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
