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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtFin = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.dtIni = New Solar.Core.SolarDataPicker_()
        Me.KachClazz1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optVerN = New System.Windows.Forms.RadioButton()
        Me.optVerS = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtOrigem = New Solar.Core.SolarTextBox_()
        Me.btnImprimir = New Solar.Core.SolarUIButton()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.txtBanco = New Solar.Core.SolarTextBox_()
        Me.txtValor = New Solar.Core.SolarTextBox_()
        Me.txtObs = New Solar.Core.SolarTextBox_()
        Me.txtOrigemRecurso = New Solar.Core.SolarTextBox_()
        Me.txtFavorecido = New Solar.Core.SolarTextBox_()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboAgrupar = New Solar.Core.SolarComboBox_()
        Me.btnDesistir = New Solar.Core.SolarUIButton()
        Me.cboSituacao = New Solar.Core.SolarComboBox_()
        Me.cboModelo = New Solar.Core.SolarComboBox_()
        Me.cboTipo = New Solar.Core.SolarComboBox_()
        Me.cboOrdenar = New Solar.Core.SolarComboBox_()
        Me.cboFiltrar = New Solar.Core.SolarComboBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NsGroupBox1.SuspendLayout()
        Me.NsGroupBox2.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(841, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 232)
        Me.Label1.TabIndex = 78189
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 232)
        Me.lblLeft.TabIndex = 78188
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.dtFin)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel5)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel4)
        Me.NsGroupBox1.Controls.Add(Me.dtIni)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(7, 48)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(363, 61)
        Me.NsGroupBox1.TabIndex = 78190
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Que estejam entre o período informado"
        '
        'dtFin
        '
        Me.dtFin.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFin.ArrowPersonalized = False
        Me.dtFin.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.AutoFormato
        Me.dtFin.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFin.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFin.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFin.Location = New System.Drawing.Point(230, 23)
        Me.dtFin.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFin.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFin.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFin.Name = "dtFin"
        Me.dtFin.Size = New System.Drawing.Size(123, 25)
        Me.dtFin.SizeHeight = 25
        Me.dtFin.TabIndex = 1
        Me.dtFin.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtFin.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFin.WaterMarkText = "Opcional"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SolarLabel5.Location = New System.Drawing.Point(186, 27)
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
        Me.SolarLabel4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SolarLabel4.Location = New System.Drawing.Point(5, 27)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(48, 19)
        Me.SolarLabel4.TabIndex = 12
        Me.SolarLabel4.Text = "Início :"
        '
        'dtIni
        '
        Me.dtIni.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtIni.ArrowPersonalized = False
        Me.dtIni.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.AutoFormato
        Me.dtIni.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtIni.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtIni.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIni.Location = New System.Drawing.Point(59, 23)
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
        'KachClazz1
        '
        Me.KachClazz1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz1.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KachClazz1.Location = New System.Drawing.Point(368, 58)
        Me.KachClazz1.Name = "KachClazz1"
        Me.KachClazz1.Size = New System.Drawing.Size(88, 23)
        Me.KachClazz1.TabIndex = 15
        Me.KachClazz1.Text = "Filtrar por"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(507, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 23)
        Me.Label2.TabIndex = 78200
        Me.Label2.Text = "Na Ordem de.."
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.optVerN)
        Me.NsGroupBox2.Controls.Add(Me.optVerS)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(356, 220)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(228, 48)
        Me.NsGroupBox2.TabIndex = 78201
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Visualizar antes de Imprimir"
        '
        'optVerN
        '
        Me.optVerN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVerN.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optVerN.Location = New System.Drawing.Point(155, 26)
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
        Me.optVerS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optVerS.Location = New System.Drawing.Point(92, 26)
        Me.optVerS.Name = "optVerS"
        Me.optVerS.Size = New System.Drawing.Size(58, 16)
        Me.optVerS.TabIndex = 0
        Me.optVerS.TabStop = True
        Me.optVerS.Text = "Sim"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(4, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 16)
        Me.Label3.TabIndex = 78203
        Me.Label3.Text = "Pessoa Favorecida"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(282, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 16)
        Me.Label4.TabIndex = 78205
        Me.Label4.Text = "Pessoa Origem"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'tm1
        '
        '
        'txtOrigem
        '
        Me.txtOrigem.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOrigem.ArrowPersonalized = False
        Me.txtOrigem.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.AutoFormato
        Me.txtOrigem.BackColor = System.Drawing.Color.Snow
        Me.txtOrigem.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOrigem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrigem.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOrigem.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOrigem.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtOrigem.Location = New System.Drawing.Point(154, 239)
        Me.txtOrigem.MaxLength = 888888
        Me.txtOrigem.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtOrigem.MEUDecimais = 2
        Me.txtOrigem.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOrigem.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOrigem.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtOrigem.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtOrigem.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtOrigem.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.String
        Me.txtOrigem.Name = "txtOrigem"
        Me.txtOrigem.PassaFoco = Me.btnImprimir
        Me.txtOrigem.Size = New System.Drawing.Size(140, 25)
        Me.txtOrigem.SizeHeight = 25
        Me.txtOrigem.TabIndex = 9
        Me.txtOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtOrigem, "Em alguns lançamentos pode ocorrer do número que está buscando estar no campo Ori" & _
        "gem e não no campo Documento.")
        Me.txtOrigem.UF = Nothing
        Me.txtOrigem.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtOrigem.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.FocoLostFoco
        Me.txtOrigem.WaterMarkText = "Origem"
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
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnImprimir.ForeColor = System.Drawing.Color.White
        Me.btnImprimir.Image = My.Resources.Resources.okBranco321
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnImprimir.Location = New System.Drawing.Point(715, 220)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(122, 48)
        Me.btnImprimir.TabIndex = 10
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'txtDoc
        '
        Me.txtDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDoc.ArrowPersonalized = False
        Me.txtDoc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.AutoFormato
        Me.txtDoc.BackColor = System.Drawing.Color.Snow
        Me.txtDoc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDoc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDoc.Location = New System.Drawing.Point(8, 239)
        Me.txtDoc.MaxLength = 888888
        Me.txtDoc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtDoc.MEUDecimais = 2
        Me.txtDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDoc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDoc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDoc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtDoc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.String
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.PassaFoco = Me.btnImprimir
        Me.txtDoc.Size = New System.Drawing.Size(140, 25)
        Me.txtDoc.SizeHeight = 25
        Me.txtDoc.TabIndex = 8
        Me.txtDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDoc, "Número do Documento")
        Me.txtDoc.UF = Nothing
        Me.txtDoc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDoc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.FocoLostFoco
        Me.txtDoc.WaterMarkText = "Documento"
        '
        'txtBanco
        '
        Me.txtBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBanco.ArrowPersonalized = False
        Me.txtBanco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.AutoFormato
        Me.txtBanco.BackColor = System.Drawing.Color.Snow
        Me.txtBanco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBanco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBanco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBanco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBanco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtBanco.Location = New System.Drawing.Point(565, 136)
        Me.txtBanco.MaxLength = 888888
        Me.txtBanco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtBanco.MEUDecimais = 2
        Me.txtBanco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBanco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBanco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtBanco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBanco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtBanco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.InteiroLongo
        Me.txtBanco.Name = "txtBanco"
        Me.txtBanco.PassaFoco = Me.btnImprimir
        Me.txtBanco.Size = New System.Drawing.Size(273, 25)
        Me.txtBanco.SizeHeight = 25
        Me.txtBanco.TabIndex = 2
        Me.txtBanco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtBanco, "Banco ")
        Me.txtBanco.UF = Nothing
        Me.txtBanco.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBanco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.FocoLostFoco
        Me.txtBanco.WaterMarkText = "Banco "
        '
        'txtValor
        '
        Me.txtValor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValor.ArrowPersonalized = False
        Me.txtValor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.AutoFormato
        Me.txtValor.BackColor = System.Drawing.Color.Snow
        Me.txtValor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtValor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtValor.Location = New System.Drawing.Point(356, 186)
        Me.txtValor.MaxLength = 888888
        Me.txtValor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtValor.MEUDecimais = 2
        Me.txtValor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtValor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtValor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtValor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtValor.Name = "txtValor"
        Me.txtValor.PassaFoco = Me.btnImprimir
        Me.txtValor.Size = New System.Drawing.Size(111, 25)
        Me.txtValor.SizeHeight = 25
        Me.txtValor.TabIndex = 4
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtValor, "Valor Pago ou Recebido")
        Me.txtValor.UF = Nothing
        Me.txtValor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtValor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.FocoLostFoco
        Me.txtValor.WaterMarkText = "0,00"
        '
        'txtObs
        '
        Me.txtObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs.ArrowPersonalized = False
        Me.txtObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.AutoFormato
        Me.txtObs.BackColor = System.Drawing.Color.Snow
        Me.txtObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObs.Location = New System.Drawing.Point(7, 186)
        Me.txtObs.MaxLength = 888888
        Me.txtObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtObs.MEUDecimais = 2
        Me.txtObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtObs.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.String
        Me.txtObs.Name = "txtObs"
        Me.txtObs.PassaFoco = Me.btnImprimir
        Me.txtObs.Size = New System.Drawing.Size(343, 25)
        Me.txtObs.SizeHeight = 25
        Me.txtObs.TabIndex = 3
        Me.txtObs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtObs, "Encontrar correspondências na Observação do Documento")
        Me.txtObs.UF = Nothing
        Me.txtObs.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.FocoLostFoco
        Me.txtObs.WaterMarkText = "Parte da Observação"
        '
        'txtOrigemRecurso
        '
        Me.txtOrigemRecurso.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOrigemRecurso.ArrowPersonalized = False
        Me.txtOrigemRecurso.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.AutoFormato
        Me.txtOrigemRecurso.BackColor = System.Drawing.Color.Snow
        Me.txtOrigemRecurso.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOrigemRecurso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrigemRecurso.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOrigemRecurso.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOrigemRecurso.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtOrigemRecurso.Location = New System.Drawing.Point(285, 136)
        Me.txtOrigemRecurso.MaxLength = 888888
        Me.txtOrigemRecurso.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtOrigemRecurso.MEUDecimais = 2
        Me.txtOrigemRecurso.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOrigemRecurso.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOrigemRecurso.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtOrigemRecurso.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtOrigemRecurso.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtOrigemRecurso.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.InteiroLongo
        Me.txtOrigemRecurso.Name = "txtOrigemRecurso"
        Me.txtOrigemRecurso.PassaFoco = Me.btnImprimir
        Me.txtOrigemRecurso.Size = New System.Drawing.Size(273, 25)
        Me.txtOrigemRecurso.SizeHeight = 25
        Me.txtOrigemRecurso.TabIndex = 1
        Me.txtOrigemRecurso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtOrigemRecurso, "Quem se efetuou o pagamento ou Recebimento")
        Me.txtOrigemRecurso.UF = Nothing
        Me.txtOrigemRecurso.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtOrigemRecurso.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.FocoLostFoco
        Me.txtOrigemRecurso.WaterMarkText = "Origem do Recurso"
        '
        'txtFavorecido
        '
        Me.txtFavorecido.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFavorecido.ArrowPersonalized = False
        Me.txtFavorecido.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.AutoFormato
        Me.txtFavorecido.BackColor = System.Drawing.Color.Snow
        Me.txtFavorecido.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFavorecido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFavorecido.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFavorecido.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFavorecido.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFavorecido.Location = New System.Drawing.Point(8, 136)
        Me.txtFavorecido.MaxLength = 888888
        Me.txtFavorecido.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtFavorecido.MEUDecimais = 2
        Me.txtFavorecido.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFavorecido.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFavorecido.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtFavorecido.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFavorecido.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtFavorecido.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.InteiroLongo
        Me.txtFavorecido.Name = "txtFavorecido"
        Me.txtFavorecido.PassaFoco = Me.btnImprimir
        Me.txtFavorecido.Size = New System.Drawing.Size(271, 25)
        Me.txtFavorecido.SizeHeight = 25
        Me.txtFavorecido.TabIndex = 0
        Me.txtFavorecido.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFavorecido, "Quem se beneficiou com o pagamento ou Recebimento")
        Me.txtFavorecido.UF = Nothing
        Me.txtFavorecido.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFavorecido.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.FocoLostFoco
        Me.txtFavorecido.WaterMarkText = "Favorecido"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(5, 167)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(173, 16)
        Me.Label5.TabIndex = 78207
        Me.Label5.Text = "Observação no Documento"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(354, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 78209
        Me.Label6.Text = "Valor"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(470, 167)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 16)
        Me.Label7.TabIndex = 78211
        Me.Label7.Text = "Tipo"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(733, 167)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 16)
        Me.Label8.TabIndex = 78213
        Me.Label8.Text = "Modelo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(610, 167)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 16)
        Me.Label9.TabIndex = 78215
        Me.Label9.Text = "Situação"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(562, 117)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 16)
        Me.Label10.TabIndex = 78217
        Me.Label10.Text = "Banco"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(6, 220)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 16)
        Me.Label11.TabIndex = 78219
        Me.Label11.Text = "Documento"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(152, 220)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 16)
        Me.Label12.TabIndex = 78221
        Me.Label12.Text = "Origem"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(700, 59)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(133, 23)
        Me.Label13.TabIndex = 78223
        Me.Label13.Text = "Agrupar"
        '
        'cboAgrupar
        '
        Me.cboAgrupar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboAgrupar.ArrowPersonalized = False
        Me.cboAgrupar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.AutoFormato
        Me.cboAgrupar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboAgrupar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgrupar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboAgrupar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboAgrupar.FormattingEnabled = True
        Me.cboAgrupar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboAgrupar.Items.AddRange(New Object() {"Listagem", "Vencimento", "Compensação", "Favorecido", "Origem", "Tipo"})
        Me.cboAgrupar.Location = New System.Drawing.Point(704, 84)
        Me.cboAgrupar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboAgrupar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboAgrupar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboAgrupar.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboAgrupar.MEUWatermark = "Opcional"
        Me.cboAgrupar.Name = "cboAgrupar"
        Me.cboAgrupar.PassaFoco = Me.btnImprimir
        Me.cboAgrupar.Size = New System.Drawing.Size(133, 25)
        Me.cboAgrupar.SizeHeight = 27
        Me.cboAgrupar.TabIndex = 78222
        Me.cboAgrupar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboAgrupar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.BlurFoco_LostFoco
        Me.cboAgrupar.WaterMarkText = "Opcional"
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
        Me.btnDesistir.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnDesistir.ForeColor = System.Drawing.Color.White
        Me.btnDesistir.Image = My.Resources.Resources.sair32branco1
        Me.btnDesistir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDesistir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDesistir.Location = New System.Drawing.Point(590, 220)
        Me.btnDesistir.Name = "btnDesistir"
        Me.btnDesistir.Size = New System.Drawing.Size(122, 48)
        Me.btnDesistir.TabIndex = 11
        Me.btnDesistir.Text = "Desistir"
        Me.btnDesistir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnDesistir.UseVisualStyleBackColor = False
        '
        'cboSituacao
        '
        Me.cboSituacao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboSituacao.ArrowPersonalized = False
        Me.cboSituacao.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.AutoFormato
        Me.cboSituacao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSituacao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboSituacao.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboSituacao.FormattingEnabled = True
        Me.cboSituacao.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboSituacao.Items.AddRange(New Object() {"Todos", "Compensados", "Não Comensados"})
        Me.cboSituacao.Location = New System.Drawing.Point(613, 186)
        Me.cboSituacao.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboSituacao.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboSituacao.MEULostFocusColor = System.Drawing.Color.White
        Me.cboSituacao.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboSituacao.MEUWatermark = "Opcional"
        Me.cboSituacao.Name = "cboSituacao"
        Me.cboSituacao.PassaFoco = Me.btnImprimir
        Me.cboSituacao.Size = New System.Drawing.Size(117, 25)
        Me.cboSituacao.SizeHeight = 27
        Me.cboSituacao.TabIndex = 6
        Me.cboSituacao.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboSituacao.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.BlurFoco_LostFoco
        Me.cboSituacao.WaterMarkText = "Opcional"
        '
        'cboModelo
        '
        Me.cboModelo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboModelo.ArrowPersonalized = False
        Me.cboModelo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.AutoFormato
        Me.cboModelo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboModelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboModelo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboModelo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboModelo.FormattingEnabled = True
        Me.cboModelo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboModelo.Items.AddRange(New Object() {"Todos", "Cheques"})
        Me.cboModelo.Location = New System.Drawing.Point(736, 186)
        Me.cboModelo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboModelo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboModelo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboModelo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboModelo.MEUWatermark = "Opcional"
        Me.cboModelo.Name = "cboModelo"
        Me.cboModelo.PassaFoco = Me.btnImprimir
        Me.cboModelo.Size = New System.Drawing.Size(101, 25)
        Me.cboModelo.SizeHeight = 27
        Me.cboModelo.TabIndex = 7
        Me.cboModelo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboModelo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.BlurFoco_LostFoco
        Me.cboModelo.WaterMarkText = "Opcional"
        '
        'cboTipo
        '
        Me.cboTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipo.ArrowPersonalized = False
        Me.cboTipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.AutoFormato
        Me.cboTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo.Items.AddRange(New Object() {"Todos", "Pagamento", "Recebimentos"})
        Me.cboTipo.Location = New System.Drawing.Point(473, 186)
        Me.cboTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboTipo.MEUWatermark = "Opcional"
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.PassaFoco = Me.btnImprimir
        Me.cboTipo.Size = New System.Drawing.Size(133, 25)
        Me.cboTipo.SizeHeight = 27
        Me.cboTipo.TabIndex = 5
        Me.cboTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.BlurFoco_LostFoco
        Me.cboTipo.WaterMarkText = "Opcional"
        '
        'cboOrdenar
        '
        Me.cboOrdenar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboOrdenar.ArrowPersonalized = False
        Me.cboOrdenar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.AutoFormato
        Me.cboOrdenar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboOrdenar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrdenar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboOrdenar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboOrdenar.FormattingEnabled = True
        Me.cboOrdenar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboOrdenar.Items.AddRange(New Object() {"Movimento", "Vencimento", "Emissão", "Valor", "Documento", "Favorecido", "Tipo", "Compensação", "ID"})
        Me.cboOrdenar.Location = New System.Drawing.Point(511, 83)
        Me.cboOrdenar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboOrdenar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboOrdenar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboOrdenar.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboOrdenar.MEUWatermark = "Opcional"
        Me.cboOrdenar.Name = "cboOrdenar"
        Me.cboOrdenar.PassaFoco = Me.btnImprimir
        Me.cboOrdenar.Size = New System.Drawing.Size(133, 25)
        Me.cboOrdenar.SizeHeight = 27
        Me.cboOrdenar.TabIndex = 13
        Me.cboOrdenar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboOrdenar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.BlurFoco_LostFoco
        Me.cboOrdenar.WaterMarkText = "Opcional"
        '
        'cboFiltrar
        '
        Me.cboFiltrar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltrar.ArrowPersonalized = False
        Me.cboFiltrar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.AutoFormato
        Me.cboFiltrar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltrar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltrar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboFiltrar.FormattingEnabled = True
        Me.cboFiltrar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltrar.Items.AddRange(New Object() {"Movimento", "Emissão", "Vencimento", "Compensação "})
        Me.cboFiltrar.Location = New System.Drawing.Point(373, 83)
        Me.cboFiltrar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboFiltrar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrar.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboFiltrar.MEUWatermark = "Opcional"
        Me.cboFiltrar.Name = "cboFiltrar"
        Me.cboFiltrar.PassaFoco = Me.btnImprimir
        Me.cboFiltrar.Size = New System.Drawing.Size(133, 25)
        Me.cboFiltrar.SizeHeight = 27
        Me.cboFiltrar.TabIndex = 12
        Me.cboFiltrar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.BlurFoco_LostFoco
        Me.cboFiltrar.WaterMarkText = "Opcional"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 274)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(845, 28)
        Me.SolarPanel1.TabIndex = 78187
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUsuario.Location = New System.Drawing.Point(494, 7)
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
        Me.lblVersao.ImeMode = System.Windows.Forms.ImeMode.NoControl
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(845, 42)
        Me.SolarBarraMenu.TabIndex = 78186
        '
        'lblRotulo
        '
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRotulo.Location = New System.Drawing.Point(50, 0)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(442, 37)
        Me.lblRotulo.TabIndex = 18
        Me.lblRotulo.Text = "Relatório de Movimento Bancário"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(788, 9)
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
        Me.NsControlButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Image = CType(resources.GetObject("NsControlButton2.Image"), System.Drawing.Image)
        Me.NsControlButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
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
        Me.NsControlButton1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.NsControlButton1.ForeColor = System.Drawing.Color.White
        Me.NsControlButton1.Image = CType(resources.GetObject("NsControlButton1.Image"), System.Drawing.Image)
        Me.NsControlButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78140
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.printerBranco1282
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmParametro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(845, 302)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboAgrupar)
        Me.Controls.Add(Me.btnDesistir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtOrigem)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtDoc)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtBanco)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboSituacao)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboModelo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cboTipo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtValor)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtObs)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtOrigemRecurso)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFavorecido)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboOrdenar)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.KachClazz1)
        Me.Controls.Add(Me.cboFiltrar)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmParametro"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de Movimento Bancário"
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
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
    Friend WithEvents dtFin As Solar.Core.SolarDataPicker_
    Friend WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Friend WithEvents dtIni As Solar.Core.SolarDataPicker_
    Friend WithEvents cboOrdenar As Solar.Core.SolarComboBox_
    Friend WithEvents KachClazz1 As System.Windows.Forms.Label
    Friend WithEvents cboFiltrar As Solar.Core.SolarComboBox_
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optVerN As System.Windows.Forms.RadioButton
    Friend WithEvents optVerS As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtFavorecido As Solar.Core.SolarTextBox_
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtOrigemRecurso As Solar.Core.SolarTextBox_
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtObs As Solar.Core.SolarTextBox_
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents txtValor As Solar.Core.SolarTextBox_
    Friend WithEvents cboTipo As Solar.Core.SolarComboBox_
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboModelo As Solar.Core.SolarComboBox_
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboSituacao As Solar.Core.SolarComboBox_
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents txtBanco As Solar.Core.SolarTextBox_
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents txtDoc As Solar.Core.SolarTextBox_
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents txtOrigem As Solar.Core.SolarTextBox_
    Friend WithEvents btnDesistir As Solar.Core.SolarUIButton
    Friend WithEvents btnImprimir As Solar.Core.SolarUIButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboAgrupar As Solar.Core.SolarComboBox_
End Class
