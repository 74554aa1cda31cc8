<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParametro1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametro1))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optN = New System.Windows.Forms.RadioButton()
        Me.optS = New System.Windows.Forms.RadioButton()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.dtIni = New Solar.Core.SolarDataPicker_()
        Me.btnDesistir = New Solar.Core.SolarUIButton()
        Me.btnImprimir = New Solar.Core.SolarUIButton()
        Me.KachClazz1 = New System.Windows.Forms.Label()
        Me.cboFiltrar = New Solar.Core.SolarComboBox_()
        Me.NsGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.optdebitos = New System.Windows.Forms.RadioButton()
        Me.optCreditos = New System.Windows.Forms.RadioButton()
        Me.optOriginal = New System.Windows.Forms.RadioButton()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox1.SuspendLayout()
        Me.NsGroupBox2.SuspendLayout()
        Me.NsGroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label2.Location = New System.Drawing.Point(543, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(4, 195)
        Me.Label2.TabIndex = 78183
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 195)
        Me.lblLeft.TabIndex = 78182
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 237)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(547, 28)
        Me.SolarPanel1.TabIndex = 78181
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(196, 7)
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
        Me.SolarBarraMenu.Controls.Add(Me.lblRotulo)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(547, 42)
        Me.SolarBarraMenu.TabIndex = 78180
        '
        'lblRotulo
        '
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Location = New System.Drawing.Point(49, 2)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(387, 37)
        Me.lblRotulo.TabIndex = 18
        Me.lblRotulo.Text = "Análise Financeira"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(490, 9)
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
        Me.NsControlButton2.TabIndex = 78141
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
        Me.NsControlButton1.TabIndex = 78140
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
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.NsGroupBox2)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel5)
        Me.NsGroupBox1.Controls.Add(Me.dtFim)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel4)
        Me.NsGroupBox1.Controls.Add(Me.dtIni)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(7, 44)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(533, 83)
        Me.NsGroupBox1.TabIndex = 78184
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Que esteam dentro do período informado"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Controls.Add(Me.optN)
        Me.NsGroupBox2.Controls.Add(Me.optS)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(360, 8)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(164, 67)
        Me.NsGroupBox2.TabIndex = 18
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Visualizar Antes de imprimir"
        '
        'optN
        '
        Me.optN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optN.Location = New System.Drawing.Point(106, 41)
        Me.optN.Name = "optN"
        Me.optN.Size = New System.Drawing.Size(54, 16)
        Me.optN.TabIndex = 1
        Me.optN.Text = "Não"
        '
        'optS
        '
        Me.optS.Checked = True
        Me.optS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optS.Location = New System.Drawing.Point(46, 41)
        Me.optS.Name = "optS"
        Me.optS.Size = New System.Drawing.Size(54, 16)
        Me.optS.TabIndex = 0
        Me.optS.TabStop = True
        Me.optS.Text = "Sim"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.Location = New System.Drawing.Point(188, 46)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(38, 19)
        Me.SolarLabel5.TabIndex = 17
        Me.SolarLabel5.Text = "Fim :"
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Normal
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(232, 43)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(123, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 15
        Me.dtFim.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.Location = New System.Drawing.Point(7, 46)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(48, 19)
        Me.SolarLabel4.TabIndex = 16
        Me.SolarLabel4.Text = "Início :"
        '
        'dtIni
        '
        Me.dtIni.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtIni.ArrowPersonalized = False
        Me.dtIni.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Normal
        Me.dtIni.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtIni.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtIni.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIni.Location = New System.Drawing.Point(61, 42)
        Me.dtIni.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtIni.MEULostFocusColor = System.Drawing.Color.White
        Me.dtIni.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtIni.Name = "dtIni"
        Me.dtIni.Size = New System.Drawing.Size(123, 25)
        Me.dtIni.SizeHeight = 25
        Me.dtIni.TabIndex = 14
        Me.dtIni.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtIni.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtIni.WaterMarkText = "Opcional"
        '
        'btnDesistir
        '
        Me.btnDesistir.BackColor = System.Drawing.Color.SteelBlue
        Me.btnDesistir.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDesistir.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDesistir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDesistir.FlatAppearance.BorderSize = 0
        Me.btnDesistir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDesistir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDesistir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesistir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesistir.ForeColor = System.Drawing.Color.White
        Me.btnDesistir.Image = My.Resources.Resources.sair32branco
        Me.btnDesistir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDesistir.Location = New System.Drawing.Point(298, 183)
        Me.btnDesistir.Name = "btnDesistir"
        Me.btnDesistir.Size = New System.Drawing.Size(119, 48)
        Me.btnDesistir.TabIndex = 78186
        Me.btnDesistir.Text = "Desistir"
        Me.btnDesistir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnDesistir.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        Me.btnImprimir.BackColor = System.Drawing.Color.SteelBlue
        Me.btnImprimir.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnImprimir.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.FlatAppearance.BorderSize = 0
        Me.btnImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.White
        Me.btnImprimir.Image = My.Resources.Resources.okBranco32
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(420, 183)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(119, 48)
        Me.btnImprimir.TabIndex = 78185
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'KachClazz1
        '
        Me.KachClazz1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz1.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz1.Location = New System.Drawing.Point(392, 126)
        Me.KachClazz1.Name = "KachClazz1"
        Me.KachClazz1.Size = New System.Drawing.Size(88, 23)
        Me.KachClazz1.TabIndex = 78188
        Me.KachClazz1.Text = "Filtrar por :"
        '
        'cboFiltrar
        '
        Me.cboFiltrar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltrar.ArrowPersonalized = False
        Me.cboFiltrar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cboFiltrar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltrar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltrar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboFiltrar.FormattingEnabled = True
        Me.cboFiltrar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltrar.Items.AddRange(New Object() {"Movimento", "Emissão", "Vencimento"})
        Me.cboFiltrar.Location = New System.Drawing.Point(396, 152)
        Me.cboFiltrar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboFiltrar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboFiltrar.MEUWatermark = "Opcional"
        Me.cboFiltrar.Name = "cboFiltrar"
        Me.cboFiltrar.PassaFoco = Nothing
        Me.cboFiltrar.Size = New System.Drawing.Size(143, 25)
        Me.cboFiltrar.SizeHeight = 27
        Me.cboFiltrar.TabIndex = 78187
        Me.cboFiltrar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.[New]
        Me.cboFiltrar.WaterMarkText = "Opcional"
        '
        'NsGroupBox3
        '
        Me.NsGroupBox3.Controls.Add(Me.optdebitos)
        Me.NsGroupBox3.Controls.Add(Me.optCreditos)
        Me.NsGroupBox3.Controls.Add(Me.optOriginal)
        Me.NsGroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox3.Location = New System.Drawing.Point(7, 164)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(281, 67)
        Me.NsGroupBox3.TabIndex = 78189
        Me.NsGroupBox3.TabStop = False
        Me.NsGroupBox3.Text = "Ordenar - Isto é opcional "
        Me.NsGroupBox3.Visible = False
        '
        'optdebitos
        '
        Me.optdebitos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optdebitos.Location = New System.Drawing.Point(210, 41)
        Me.optdebitos.Name = "optdebitos"
        Me.optdebitos.Size = New System.Drawing.Size(65, 16)
        Me.optdebitos.TabIndex = 2
        Me.optdebitos.Text = "Débitos"
        '
        'optCreditos
        '
        Me.optCreditos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCreditos.Location = New System.Drawing.Point(115, 41)
        Me.optCreditos.Name = "optCreditos"
        Me.optCreditos.Size = New System.Drawing.Size(79, 16)
        Me.optCreditos.TabIndex = 1
        Me.optCreditos.Text = "Créditos"
        '
        'optOriginal
        '
        Me.optOriginal.Checked = True
        Me.optOriginal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optOriginal.Location = New System.Drawing.Point(7, 41)
        Me.optOriginal.Name = "optOriginal"
        Me.optOriginal.Size = New System.Drawing.Size(116, 17)
        Me.optOriginal.TabIndex = 0
        Me.optOriginal.TabStop = True
        Me.optOriginal.Text = "Movimento"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'frmParametro1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(547, 265)
        Me.Controls.Add(Me.NsGroupBox3)
        Me.Controls.Add(Me.KachClazz1)
        Me.Controls.Add(Me.cboFiltrar)
        Me.Controls.Add(Me.btnDesistir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmParametro1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parâmetros de Impressão"
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents lblRotulo As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optN As System.Windows.Forms.RadioButton
    Friend WithEvents optS As System.Windows.Forms.RadioButton
    Friend WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Friend WithEvents dtFim As Solar.Core.SolarDataPicker_
    Friend WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Friend WithEvents dtIni As Solar.Core.SolarDataPicker_
    Friend WithEvents btnDesistir As Solar.Core.SolarUIButton
    Friend WithEvents btnImprimir As Solar.Core.SolarUIButton
    Friend WithEvents KachClazz1 As System.Windows.Forms.Label
    Friend WithEvents cboFiltrar As Solar.Core.SolarComboBox_
    Friend WithEvents NsGroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optdebitos As System.Windows.Forms.RadioButton
    Friend WithEvents optCreditos As System.Windows.Forms.RadioButton
    Friend WithEvents optOriginal As System.Windows.Forms.RadioButton
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
