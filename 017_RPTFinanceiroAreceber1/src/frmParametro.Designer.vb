<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParametrosN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametrosN))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.txtCConta = New Solar.Core.SolarTextBox_()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optVerN = New System.Windows.Forms.RadioButton()
        Me.optVerS = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkmdpr = New System.Windows.Forms.CheckBox()
        Me.chkEnd = New System.Windows.Forms.CheckBox()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboAgrupar = New Solar.Core.SolarComboBox_()
        Me.dtFin = New Solar.Core.SolarDataPicker_()
        Me.KachClazz1 = New System.Windows.Forms.Label()
        Me.cboFiltrar = New Solar.Core.SolarComboBox_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.dtIni = New Solar.Core.SolarDataPicker_()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnDesistir = New Solar.Core.SolarUIButton()
        Me.btnImprimir = New Solar.Core.SolarUIButton()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.chkme = New System.Windows.Forms.CheckBox()
        Me.chkmt = New System.Windows.Forms.CheckBox()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnFiltro = New Solar.Core.SolarPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboCCusto = New Solar.Core.SolarComboBox_()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NsGroupBox2.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFiltro.SuspendLayout()
        Me.SuspendLayout()
        '
        'tm1
        '
        '
        'ToolTip1
        '
        '
        'txtCClifor
        '
        Me.txtCClifor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCClifor.BackColor = System.Drawing.Color.Snow
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCClifor.Location = New System.Drawing.Point(9, 79)
        Me.txtCClifor.MaxLength = 888888
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(617, 25)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 78137
        Me.txtCClifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Você precisa definir uma Cliente para Gerar o relatório com base no mesmo.")
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Herdado_da_Empresa
        Me.txtCClifor.WaterMarkText = "Cliente"
        '
        'txtCConta
        '
        Me.txtCConta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCConta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCConta.ArrowPersonalized = False
        Me.txtCConta.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCConta.BackColor = System.Drawing.Color.Snow
        Me.txtCConta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCConta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCConta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCConta.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCConta.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCConta.Location = New System.Drawing.Point(9, 30)
        Me.txtCConta.MaxLength = 888888
        Me.txtCConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCConta.MEUDecimais = 2
        Me.txtCConta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCConta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCConta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCConta.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCConta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCConta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtCConta.Name = "txtCConta"
        Me.txtCConta.PassaFoco = Nothing
        Me.txtCConta.Size = New System.Drawing.Size(357, 25)
        Me.txtCConta.SizeHeight = 25
        Me.txtCConta.TabIndex = 78135
        Me.txtCConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCConta, "Você precisa definir uma conta Gerencial para Gerar o relatório com base na conta" & _
        " selecionada")
        Me.txtCConta.UF = Nothing
        Me.txtCConta.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCConta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Herdado_da_Empresa
        Me.txtCConta.WaterMarkText = "Conta Gerencial"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.optVerN)
        Me.NsGroupBox2.Controls.Add(Me.optVerS)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(409, 48)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(241, 52)
        Me.NsGroupBox2.TabIndex = 77960
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Visualizar Antes de imprimir"
        '
        'optVerN
        '
        Me.optVerN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVerN.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerN.Location = New System.Drawing.Point(158, 28)
        Me.optVerN.Name = "optVerN"
        Me.optVerN.Size = New System.Drawing.Size(58, 16)
        Me.optVerN.TabIndex = 1
        Me.optVerN.Text = "Não"
        '
        'optVerS
        '
        Me.optVerS.Checked = True
        Me.optVerS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVerS.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerS.Location = New System.Drawing.Point(96, 28)
        Me.optVerS.Name = "optVerS"
        Me.optVerS.Size = New System.Drawing.Size(58, 16)
        Me.optVerS.TabIndex = 0
        Me.optVerS.TabStop = True
        Me.optVerS.Text = "Sim"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(4, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 18)
        Me.Label1.TabIndex = 77963
        Me.Label1.Text = "Opções para Impressão"
        '
        'chkmdpr
        '
        Me.chkmdpr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkmdpr.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkmdpr.Location = New System.Drawing.Point(16, 113)
        Me.chkmdpr.Name = "chkmdpr"
        Me.chkmdpr.Size = New System.Drawing.Size(280, 20)
        Me.chkmdpr.TabIndex = 77966
        Me.chkmdpr.Text = "Mostrar Detalhes de Previsão de Recebimento"
        '
        'chkEnd
        '
        Me.chkEnd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkEnd.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkEnd.Location = New System.Drawing.Point(16, 69)
        Me.chkEnd.Name = "chkEnd"
        Me.chkEnd.Size = New System.Drawing.Size(366, 46)
        Me.chkEnd.TabIndex = 77967
        Me.chkEnd.Text = "Mostrar Endereço de Cobrança e Observações do Cadastro."
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 309)
        Me.lblLeft.TabIndex = 78178
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label2.Location = New System.Drawing.Point(658, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(4, 309)
        Me.Label2.TabIndex = 78179
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.Label6)
        Me.NsGroupBox1.Controls.Add(Me.cboAgrupar)
        Me.NsGroupBox1.Controls.Add(Me.dtFin)
        Me.NsGroupBox1.Controls.Add(Me.KachClazz1)
        Me.NsGroupBox1.Controls.Add(Me.cboFiltrar)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel5)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel4)
        Me.NsGroupBox1.Controls.Add(Me.dtIni)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(16, 288)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(634, 61)
        Me.NsGroupBox1.TabIndex = 78182
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Que estejam entre o período informado"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(507, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 23)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Agrupar"
        '
        'cboAgrupar
        '
        Me.cboAgrupar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboAgrupar.ArrowPersonalized = False
        Me.cboAgrupar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cboAgrupar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboAgrupar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgrupar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboAgrupar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboAgrupar.FormattingEnabled = True
        Me.cboAgrupar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboAgrupar.Items.AddRange(New Object() {"Clientes", "Vencimento"})
        Me.cboAgrupar.Location = New System.Drawing.Point(511, 24)
        Me.cboAgrupar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboAgrupar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboAgrupar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboAgrupar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboAgrupar.MEUWatermark = "Opcional"
        Me.cboAgrupar.Name = "cboAgrupar"
        Me.cboAgrupar.PassaFoco = Nothing
        Me.cboAgrupar.Size = New System.Drawing.Size(115, 25)
        Me.cboAgrupar.SizeHeight = 27
        Me.cboAgrupar.TabIndex = 17
        Me.cboAgrupar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboAgrupar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Herdado_da_Empresa
        Me.cboAgrupar.WaterMarkText = "Opcional"
        '
        'dtFin
        '
        Me.dtFin.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFin.ArrowPersonalized = False
        Me.dtFin.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Normal
        Me.dtFin.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFin.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFin.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFin.Location = New System.Drawing.Point(243, 23)
        Me.dtFin.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFin.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFin.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFin.Name = "dtFin"
        Me.dtFin.Size = New System.Drawing.Size(123, 25)
        Me.dtFin.SizeHeight = 25
        Me.dtFin.TabIndex = 16
        Me.dtFin.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtFin.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFin.WaterMarkText = "Opcional"
        '
        'KachClazz1
        '
        Me.KachClazz1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz1.Location = New System.Drawing.Point(372, 0)
        Me.KachClazz1.Name = "KachClazz1"
        Me.KachClazz1.Size = New System.Drawing.Size(68, 23)
        Me.KachClazz1.TabIndex = 15
        Me.KachClazz1.Text = "Filtrar por"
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
        Me.cboFiltrar.Location = New System.Drawing.Point(376, 23)
        Me.cboFiltrar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboFiltrar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboFiltrar.MEUWatermark = "Opcional"
        Me.cboFiltrar.Name = "cboFiltrar"
        Me.cboFiltrar.PassaFoco = Nothing
        Me.cboFiltrar.Size = New System.Drawing.Size(129, 25)
        Me.cboFiltrar.SizeHeight = 27
        Me.cboFiltrar.TabIndex = 13
        Me.cboFiltrar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Herdado_da_Empresa
        Me.cboFiltrar.WaterMarkText = "Opcional"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel5.Location = New System.Drawing.Point(199, 27)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(38, 19)
        Me.SolarLabel5.TabIndex = 13
        Me.SolarLabel5.Text = "Fim :"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel4.Location = New System.Drawing.Point(18, 27)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(48, 19)
        Me.SolarLabel4.TabIndex = 12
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
        Me.dtIni.Location = New System.Drawing.Point(72, 23)
        Me.dtIni.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtIni.MEULostFocusColor = System.Drawing.Color.White
        Me.dtIni.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtIni.Name = "dtIni"
        Me.dtIni.Size = New System.Drawing.Size(123, 25)
        Me.dtIni.SizeHeight = 25
        Me.dtIni.TabIndex = 0
        Me.dtIni.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtIni.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtIni.WaterMarkText = "Opcional"
        '
        'Timer1
        '
        '
        'btnDesistir
        '
        Me.btnDesistir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnDesistir.Location = New System.Drawing.Point(409, 106)
        Me.btnDesistir.Name = "btnDesistir"
        Me.btnDesistir.Size = New System.Drawing.Size(119, 48)
        Me.btnDesistir.TabIndex = 77962
        Me.btnDesistir.Text = "Desistir"
        Me.btnDesistir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnDesistir.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnImprimir.Location = New System.Drawing.Point(531, 106)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(119, 48)
        Me.btnImprimir.TabIndex = 77961
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Controls.Add(Me.chkme)
        Me.SolarPanel1.Controls.Add(Me.chkmt)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 351)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(662, 28)
        Me.SolarPanel1.TabIndex = 77955
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(311, 7)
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
        'chkme
        '
        Me.chkme.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkme.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkme.Location = New System.Drawing.Point(52, 8)
        Me.chkme.Name = "chkme"
        Me.chkme.Size = New System.Drawing.Size(166, 20)
        Me.chkme.TabIndex = 77965
        Me.chkme.Text = "Mostrar Email's"
        Me.chkme.Visible = False
        '
        'chkmt
        '
        Me.chkmt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkmt.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkmt.Location = New System.Drawing.Point(52, -4)
        Me.chkmt.Name = "chkmt"
        Me.chkmt.Size = New System.Drawing.Size(141, 20)
        Me.chkmt.TabIndex = 77964
        Me.chkmt.Text = "Mostrar Telefones e Email's"
        Me.chkmt.Visible = False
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(662, 42)
        Me.SolarBarraMenu.TabIndex = 77954
        '
        'lblRotulo
        '
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Location = New System.Drawing.Point(50, 4)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(378, 33)
        Me.lblRotulo.TabIndex = 18
        Me.lblRotulo.Text = "Relatório de Contas a Receber"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(605, 9)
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
        'pnFiltro
        '
        Me.pnFiltro.BackColor = System.Drawing.Color.White
        Me.pnFiltro.Controls.Add(Me.Label3)
        Me.pnFiltro.Controls.Add(Me.cboCCusto)
        Me.pnFiltro.Controls.Add(Me.Label4)
        Me.pnFiltro.Controls.Add(Me.txtCClifor)
        Me.pnFiltro.Controls.Add(Me.Label5)
        Me.pnFiltro.Controls.Add(Me.txtCConta)
        Me.pnFiltro.Location = New System.Drawing.Point(16, 160)
        Me.pnFiltro.Name = "pnFiltro"
        Me.pnFiltro.Size = New System.Drawing.Size(634, 122)
        Me.pnFiltro.TabIndex = 78189
        Me.pnFiltro.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(369, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 16)
        Me.Label3.TabIndex = 78140
        Me.Label3.Text = "Centro de Custos"
        '
        'cboCCusto
        '
        Me.cboCCusto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCCusto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCCusto.ArrowPersonalized = False
        Me.cboCCusto.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cboCCusto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCCusto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCCusto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCCusto.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboCCusto.FormattingEnabled = True
        Me.cboCCusto.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCCusto.ItemHeight = 17
        Me.cboCCusto.Location = New System.Drawing.Point(372, 30)
        Me.cboCCusto.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboCCusto.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCCusto.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCCusto.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboCCusto.MEUWatermark = "Opcional"
        Me.cboCCusto.Name = "cboCCusto"
        Me.cboCCusto.PassaFoco = Me.txtCClifor
        Me.cboCCusto.Size = New System.Drawing.Size(254, 25)
        Me.cboCCusto.SizeHeight = 25
        Me.cboCCusto.TabIndex = 78139
        Me.cboCCusto.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCCusto.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Herdado_da_Empresa
        Me.cboCCusto.WaterMarkText = "Opcional"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(6, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 16)
        Me.Label4.TabIndex = 78138
        Me.Label4.Text = "Fornecedor"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(6, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 78136
        Me.Label5.Text = "Conta Gerencial"
        '
        'frmParametro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(662, 379)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.chkEnd)
        Me.Controls.Add(Me.chkmdpr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnDesistir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.pnFiltro)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmParametro"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parâmetros"
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFiltro.ResumeLayout(False)
        Me.pnFiltro.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents lblRotulo As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optVerN As System.Windows.Forms.RadioButton
    Friend WithEvents optVerS As System.Windows.Forms.RadioButton
    Friend WithEvents btnDesistir As Solar.Core.SolarUIButton
    Friend WithEvents btnImprimir As Solar.Core.SolarUIButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkme As System.Windows.Forms.CheckBox
    Friend WithEvents chkmt As System.Windows.Forms.CheckBox
    Friend WithEvents chkmdpr As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnd As System.Windows.Forms.CheckBox
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtFin As Solar.Core.SolarDataPicker_
    Friend WithEvents KachClazz1 As System.Windows.Forms.Label
    Friend WithEvents cboFiltrar As Solar.Core.SolarComboBox_
    Friend WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Friend WithEvents dtIni As Solar.Core.SolarDataPicker_
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pnFiltro As Solar.Core.SolarPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents cboCCusto As Solar.Core.SolarComboBox_
    Public WithEvents txtCClifor As Solar.Core.SolarTextBox_
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtCConta As Solar.Core.SolarTextBox_
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboAgrupar As Solar.Core.SolarComboBox_
End Class
