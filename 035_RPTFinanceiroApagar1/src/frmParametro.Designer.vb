<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParametro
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametro))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboAgrupar = New Solar.Core.SolarComboBox_()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.txtCConta = New Solar.Core.SolarTextBox_()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optVerN = New System.Windows.Forms.RadioButton()
        Me.optVerS = New System.Windows.Forms.RadioButton()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtFin = New Solar.Core.SolarDataPicker_()
        Me.KachClazz1 = New System.Windows.Forms.Label()
        Me.cboFiltrar = New Solar.Core.SolarComboBox_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.dtIni = New Solar.Core.SolarDataPicker_()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnFiltro = New Solar.Core.SolarPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboCCusto = New Solar.Core.SolarComboBox_()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnDesistir = New Solar.Core.SolarUIButton()
        Me.btnImprimir = New Solar.Core.SolarUIButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.NsGroupBox2.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFiltro.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboAgrupar
        '
        Me.cboAgrupar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboAgrupar.ArrowPersonalized = False
        Me.cboAgrupar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Downward
        Me.cboAgrupar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboAgrupar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboAgrupar, "cboAgrupar")
        Me.cboAgrupar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboAgrupar.FormattingEnabled = True
        Me.cboAgrupar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboAgrupar.Items.AddRange(New Object() {resources.GetString("cboAgrupar.Items"), resources.GetString("cboAgrupar.Items1"), resources.GetString("cboAgrupar.Items2"), resources.GetString("cboAgrupar.Items3")})
        Me.cboAgrupar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Travado
        Me.cboAgrupar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboAgrupar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboAgrupar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboAgrupar.MEUWatermark = "Opcional"
        Me.cboAgrupar.Name = "cboAgrupar"
        Me.cboAgrupar.PassaFoco = Nothing
        Me.cboAgrupar.SizeHeight = 27
        Me.ToolTip1.SetToolTip(Me.cboAgrupar, resources.GetString("cboAgrupar.ToolTip"))
        Me.cboAgrupar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboAgrupar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NoTextMsg
        Me.cboAgrupar.WaterMarkText = "Opcional"
        '
        'txtCClifor
        '
        resources.ApplyResources(Me.txtCClifor, "txtCClifor")
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Downward
        Me.txtCClifor.BackColor = System.Drawing.Color.Snow
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Travado
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NaoObrigatorio
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpCodigo
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.SizeHeight = 25
        Me.ToolTip1.SetToolTip(Me.txtCClifor, resources.GetString("txtCClifor.ToolTip"))
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.WaterMarkMsg
        Me.txtCClifor.WaterMarkText = "Fornecedor"
        '
        'txtCConta
        '
        resources.ApplyResources(Me.txtCConta, "txtCConta")
        Me.txtCConta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCConta.ArrowPersonalized = False
        Me.txtCConta.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Downward
        Me.txtCConta.BackColor = System.Drawing.Color.Snow
        Me.txtCConta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCConta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCConta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCConta.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Travado
        Me.txtCConta.MEUDecimais = 2
        Me.txtCConta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCConta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCConta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NaoObrigatorio
        Me.txtCConta.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCConta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCConta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpCodigo
        Me.txtCConta.Name = "txtCConta"
        Me.txtCConta.PassaFoco = Nothing
        Me.txtCConta.SizeHeight = 25
        Me.ToolTip1.SetToolTip(Me.txtCConta, resources.GetString("txtCConta.ToolTip"))
        Me.txtCConta.UF = Nothing
        Me.txtCConta.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCConta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.WaterMarkMsg
        Me.txtCConta.WaterMarkText = "Conta Gerencial"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'Timer1
        '
        '
        'NsGroupBox2
        '
        resources.ApplyResources(Me.NsGroupBox2, "NsGroupBox2")
        Me.NsGroupBox2.Controls.Add(Me.optVerN)
        Me.NsGroupBox2.Controls.Add(Me.optVerS)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.TabStop = False
        '
        'optVerN
        '
        resources.ApplyResources(Me.optVerN, "optVerN")
        Me.optVerN.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerN.Name = "optVerN"
        '
        'optVerS
        '
        Me.optVerS.Checked = True
        resources.ApplyResources(Me.optVerS, "optVerS")
        Me.optVerS.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerS.Name = "optVerS"
        Me.optVerS.TabStop = True
        '
        'NsGroupBox1
        '
        resources.ApplyResources(Me.NsGroupBox1, "NsGroupBox1")
        Me.NsGroupBox1.Controls.Add(Me.cboAgrupar)
        Me.NsGroupBox1.Controls.Add(Me.dtFin)
        Me.NsGroupBox1.Controls.Add(Me.KachClazz1)
        Me.NsGroupBox1.Controls.Add(Me.cboFiltrar)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel5)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel4)
        Me.NsGroupBox1.Controls.Add(Me.dtIni)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.TabStop = False
        '
        'dtFin
        '
        Me.dtFin.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFin.ArrowPersonalized = False
        Me.dtFin.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Downward
        Me.dtFin.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        resources.ApplyResources(Me.dtFin, "dtFin")
        Me.dtFin.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFin.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFin.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFin.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFin.Name = "dtFin"
        Me.dtFin.SizeHeight = 25
        Me.dtFin.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtFin.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFin.WaterMarkText = "Opcional"
        '
        'KachClazz1
        '
        resources.ApplyResources(Me.KachClazz1, "KachClazz1")
        Me.KachClazz1.Name = "KachClazz1"
        '
        'cboFiltrar
        '
        resources.ApplyResources(Me.cboFiltrar, "cboFiltrar")
        Me.cboFiltrar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltrar.ArrowPersonalized = False
        Me.cboFiltrar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Downward
        Me.cboFiltrar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltrar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboFiltrar.FormattingEnabled = True
        Me.cboFiltrar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltrar.Items.AddRange(New Object() {resources.GetString("cboFiltrar.Items"), resources.GetString("cboFiltrar.Items1"), resources.GetString("cboFiltrar.Items2")})
        Me.cboFiltrar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Travado
        Me.cboFiltrar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboFiltrar.MEUWatermark = "Opcional"
        Me.cboFiltrar.Name = "cboFiltrar"
        Me.cboFiltrar.PassaFoco = Nothing
        Me.cboFiltrar.SizeHeight = 27
        Me.cboFiltrar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NoTextMsg
        Me.cboFiltrar.WaterMarkText = "Opcional"
        '
        'SolarLabel5
        '
        resources.ApplyResources(Me.SolarLabel5, "SolarLabel5")
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel5.Name = "SolarLabel5"
        '
        'SolarLabel4
        '
        resources.ApplyResources(Me.SolarLabel4, "SolarLabel4")
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel4.Name = "SolarLabel4"
        '
        'dtIni
        '
        Me.dtIni.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtIni.ArrowPersonalized = False
        Me.dtIni.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Downward
        Me.dtIni.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        resources.ApplyResources(Me.dtIni, "dtIni")
        Me.dtIni.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIni.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtIni.MEULostFocusColor = System.Drawing.Color.White
        Me.dtIni.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtIni.Name = "dtIni"
        Me.dtIni.SizeHeight = 25
        Me.dtIni.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtIni.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtIni.WaterMarkText = "Opcional"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        resources.ApplyResources(Me.lblLeft, "lblLeft")
        Me.lblLeft.Name = "lblLeft"
        '
        'Timer2
        '
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        resources.ApplyResources(Me.SolarPanel1, "SolarPanel1")
        Me.SolarPanel1.Name = "SolarPanel1"
        '
        'lblUsuario
        '
        resources.ApplyResources(Me.lblUsuario, "lblUsuario")
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Name = "lblUsuario"
        '
        'lblVersao
        '
        resources.ApplyResources(Me.lblVersao, "lblVersao")
        Me.lblVersao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVersao.ForeColor = System.Drawing.Color.White
        Me.lblVersao.Name = "lblVersao"
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.lblRotulo)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        resources.ApplyResources(Me.SolarBarraMenu, "SolarBarraMenu")
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        '
        'lblRotulo
        '
        resources.ApplyResources(Me.lblRotulo, "lblRotulo")
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Name = "lblRotulo"
        '
        'SolarPanel2
        '
        resources.ApplyResources(Me.SolarPanel2, "SolarPanel2")
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Name = "SolarPanel2"
        '
        'NsControlButton2
        '
        resources.ApplyResources(Me.NsControlButton2, "NsControlButton2")
        Me.NsControlButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.UseVisualStyleBackColor = False
        '
        'NsControlButton1
        '
        resources.ApplyResources(Me.NsControlButton1, "NsControlButton1")
        Me.NsControlButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton1.ForeColor = System.Drawing.Color.White
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.printerBranco128
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'pnFiltro
        '
        Me.pnFiltro.BackColor = System.Drawing.Color.White
        Me.pnFiltro.Controls.Add(Me.RadioButton2)
        Me.pnFiltro.Controls.Add(Me.RadioButton1)
        Me.pnFiltro.Controls.Add(Me.Label3)
        Me.pnFiltro.Controls.Add(Me.cboCCusto)
        Me.pnFiltro.Controls.Add(Me.Label2)
        Me.pnFiltro.Controls.Add(Me.txtCClifor)
        Me.pnFiltro.Controls.Add(Me.Label5)
        Me.pnFiltro.Controls.Add(Me.txtCConta)
        resources.ApplyResources(Me.pnFiltro, "pnFiltro")
        Me.pnFiltro.Name = "pnFiltro"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Name = "Label3"
        '
        'cboCCusto
        '
        resources.ApplyResources(Me.cboCCusto, "cboCCusto")
        Me.cboCCusto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCCusto.ArrowPersonalized = False
        Me.cboCCusto.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Downward
        Me.cboCCusto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCCusto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCCusto.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboCCusto.FormattingEnabled = True
        Me.cboCCusto.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCCusto.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Travado
        Me.cboCCusto.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCCusto.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCCusto.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboCCusto.MEUWatermark = "Opcional"
        Me.cboCCusto.Name = "cboCCusto"
        Me.cboCCusto.PassaFoco = Me.txtCClifor
        Me.cboCCusto.SizeHeight = 25
        Me.cboCCusto.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCCusto.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NoTextMsg
        Me.cboCCusto.WaterMarkText = "Opcional"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Name = "Label2"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Name = "Label5"
        '
        'btnDesistir
        '
        resources.ApplyResources(Me.btnDesistir, "btnDesistir")
        Me.btnDesistir.BackColor = System.Drawing.Color.SteelBlue
        Me.btnDesistir.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDesistir.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDesistir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDesistir.FlatAppearance.BorderSize = 0
        Me.btnDesistir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDesistir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDesistir.ForeColor = System.Drawing.Color.White
        Me.btnDesistir.Image = My.Resources.Resources.sair32branco
        Me.btnDesistir.Name = "btnDesistir"
        Me.btnDesistir.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        resources.ApplyResources(Me.btnImprimir, "btnImprimir")
        Me.btnImprimir.BackColor = System.Drawing.Color.SteelBlue
        Me.btnImprimir.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnImprimir.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.FlatAppearance.BorderSize = 0
        Me.btnImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnImprimir.ForeColor = System.Drawing.Color.White
        Me.btnImprimir.Image = My.Resources.Resources.okBranco32
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton2.Name = "RadioButton2"
        Me.ToolTip1.SetToolTip(Me.RadioButton2, resources.GetString("RadioButton2.ToolTip"))
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RadioButton1, resources.GetString("RadioButton1.ToolTip"))
        '
        'frmParametro
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnDesistir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.pnFiltro)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmParametro"
        Me.Opacity = 0R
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
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optVerN As System.Windows.Forms.RadioButton
    Friend WithEvents optVerS As System.Windows.Forms.RadioButton
    Friend WithEvents btnDesistir As Solar.Core.SolarUIButton
    Friend WithEvents btnImprimir As Solar.Core.SolarUIButton
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtFin As Solar.Core.SolarDataPicker_
    Friend WithEvents KachClazz1 As System.Windows.Forms.Label
    Friend WithEvents cboFiltrar As Solar.Core.SolarComboBox_
    Friend WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Friend WithEvents dtIni As Solar.Core.SolarDataPicker_
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents pnFiltro As Solar.Core.SolarPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtCClifor As Solar.Core.SolarTextBox_
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtCConta As Solar.Core.SolarTextBox_
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents cboCCusto As Solar.Core.SolarComboBox_
    Friend WithEvents cboAgrupar As Solar.Core.SolarComboBox_
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
End Class
