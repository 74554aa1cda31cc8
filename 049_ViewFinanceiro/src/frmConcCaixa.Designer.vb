<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConcCaixa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConcCaixa))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCConta = New Solar.Core.SolarTextBox_()
        Me.dtMov = New System.Windows.Forms.DateTimePicker()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.txtNatu = New Solar.Core.SolarTextBox_()
        Me.txtOrigem = New Solar.Core.SolarTextBox_()
        Me.txtForma = New Solar.Core.SolarTextBox_()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblOrigem = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDTEmis = New System.Windows.Forms.Label()
        Me.dtDTEmis = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtValor = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtObs = New Solar.Core.SolarTextBox_()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboStatus = New Solar.Core.SolarComboBox_()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.mskHora = New System.Windows.Forms.MaskedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtDComp = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtVenc = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape19 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picEditDEmis = New System.Windows.Forms.PictureBox()
        Me.picEditOrigem = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEditDEmis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEditOrigem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'tm1
        '
        '
        'txtCConta
        '
        Me.txtCConta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCConta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCConta.ArrowPersonalized = False
        Me.txtCConta.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtCConta.BackColor = System.Drawing.Color.Snow
        Me.txtCConta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCConta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCConta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCConta.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCConta.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtCConta.Location = New System.Drawing.Point(8, 334)
        Me.txtCConta.MaxLength = 888888
        Me.txtCConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtCConta.MEUDecimais = 2
        Me.txtCConta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCConta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCConta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCConta.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCConta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCConta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtCConta.Name = "txtCConta"
        Me.txtCConta.PassaFoco = Me.dtMov
        Me.txtCConta.Size = New System.Drawing.Size(673, 25)
        Me.txtCConta.SizeHeight = 25
        Me.txtCConta.TabIndex = 3
        Me.txtCConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCConta, "Conta Gerencial do pagamento ou recebimento." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apague o Co" & _
        "nteúdo e pressione ENTER para abrir a caixa de PESQUISA.")
        Me.txtCConta.UF = Nothing
        Me.txtCConta.Visible = False
        Me.txtCConta.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCConta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtCConta.WaterMarkText = "Conta Gerencial do Lançamento"
        '
        'dtMov
        '
        Me.dtMov.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtMov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMov.Location = New System.Drawing.Point(8, 80)
        Me.dtMov.Name = "dtMov"
        Me.dtMov.Size = New System.Drawing.Size(107, 25)
        Me.dtMov.TabIndex = 4
        '
        'txtCClifor
        '
        Me.txtCClifor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtCClifor.BackColor = System.Drawing.Color.Snow
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCClifor.Enabled = False
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtCClifor.Location = New System.Drawing.Point(182, 27)
        Me.txtCClifor.MaxLength = 888888
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(499, 25)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 2
        Me.txtCClifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Dados da pessoa (cliente ou fornecedor) para o qual ou do qual o recurso foi pago " & _
        "ou recebido.")
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtCClifor.WaterMarkText = "PESSOA (CLIENTE/FORNECEDOR)"
        '
        'txtNatu
        '
        Me.txtNatu.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNatu.ArrowPersonalized = False
        Me.txtNatu.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtNatu.BackColor = System.Drawing.Color.White
        Me.txtNatu.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNatu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNatu.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNatu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNatu.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtNatu.Location = New System.Drawing.Point(139, 27)
        Me.txtNatu.MaxLength = 1
        Me.txtNatu.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtNatu.MEUDecimais = 2
        Me.txtNatu.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNatu.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNatu.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtNatu.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtNatu.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtNatu.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letra
        Me.txtNatu.Name = "txtNatu"
        Me.txtNatu.PassaFoco = Me.txtCConta
        Me.txtNatu.Size = New System.Drawing.Size(37, 25)
        Me.txtNatu.SizeHeight = 25
        Me.txtNatu.TabIndex = 1
        Me.txtNatu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNatu, "Só serão aceitos valores de um caracter que sejam iguais a D ou C, sendo que C re" & _
        "fere-se a lançamento do tipo crédito e D lançamentos do tipo débito.")
        Me.txtNatu.UF = Nothing
        Me.txtNatu.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNatu.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtNatu.WaterMarkText = "Tipo"
        '
        'txtOrigem
        '
        Me.txtOrigem.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOrigem.ArrowPersonalized = False
        Me.txtOrigem.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtOrigem.BackColor = System.Drawing.Color.White
        Me.txtOrigem.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtOrigem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOrigem.Font = New System.Drawing.Font("Segoe UI", 19.25!)
        Me.txtOrigem.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtOrigem.Location = New System.Drawing.Point(267, 45)
        Me.txtOrigem.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtOrigem.MEUDecimais = 2
        Me.txtOrigem.MEUFocusColor = System.Drawing.Color.MediumSeaGreen
        Me.txtOrigem.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOrigem.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtOrigem.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtOrigem.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtOrigem.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letra
        Me.txtOrigem.Name = "txtOrigem"
        Me.txtOrigem.PassaFoco = Nothing
        Me.txtOrigem.Size = New System.Drawing.Size(156, 35)
        Me.txtOrigem.SizeHeight = 25
        Me.txtOrigem.TabIndex = 78208
        Me.txtOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtOrigem, "Código de Origem que identifica a união dos lançamentos vinculados a ele")
        Me.txtOrigem.UF = Nothing
        Me.txtOrigem.Visible = False
        Me.txtOrigem.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtOrigem.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtOrigem.WaterMarkText = "Origem"
        '
        'txtForma
        '
        Me.txtForma.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtForma.ArrowPersonalized = False
        Me.txtForma.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtForma.BackColor = System.Drawing.Color.White
        Me.txtForma.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtForma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForma.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtForma.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtForma.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtForma.Location = New System.Drawing.Point(410, 80)
        Me.txtForma.MaxLength = 888888
        Me.txtForma.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtForma.MEUDecimais = 2
        Me.txtForma.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtForma.MEULostFocusColor = System.Drawing.Color.White
        Me.txtForma.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtForma.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtForma.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtForma.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letra
        Me.txtForma.Name = "txtForma"
        Me.txtForma.PassaFoco = Me.txtNatu
        Me.txtForma.Size = New System.Drawing.Size(271, 25)
        Me.txtForma.SizeHeight = 25
        Me.txtForma.TabIndex = 8
        Me.txtForma.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtForma, "Como o Recurso Entrou ou Saiu do Caixa.")
        Me.txtForma.UF = Nothing
        Me.txtForma.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtForma.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtForma.WaterMarkText = "forma"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label3.Location = New System.Drawing.Point(725, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(4, 402)
        Me.Label3.TabIndex = 78195
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 402)
        Me.lblLeft.TabIndex = 78194
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblID.ForeColor = System.Drawing.Color.Red
        Me.lblID.Location = New System.Drawing.Point(54, 45)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(92, 36)
        Me.lblID.TabIndex = 78196
        Me.lblID.Text = "0"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label14.Location = New System.Drawing.Point(12, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 36)
        Me.Label14.TabIndex = 78198
        Me.Label14.Text = "ID:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(152, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 36)
        Me.Label1.TabIndex = 78199
        Me.Label1.Text = "ORIGEM:"
        '
        'lblOrigem
        '
        Me.lblOrigem.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblOrigem.ForeColor = System.Drawing.Color.Red
        Me.lblOrigem.Location = New System.Drawing.Point(267, 45)
        Me.lblOrigem.Name = "lblOrigem"
        Me.lblOrigem.Size = New System.Drawing.Size(156, 36)
        Me.lblOrigem.TabIndex = 78200
        Me.lblOrigem.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(729, 472)
        Me.ShapeContainer1.TabIndex = 78201
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 20
        Me.LineShape1.X2 = 703
        Me.LineShape1.Y1 = 85
        Me.LineShape1.Y2 = 85
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(443, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 36)
        Me.Label2.TabIndex = 78202
        Me.Label2.Text = "DATA:"
        '
        'lblDTEmis
        '
        Me.lblDTEmis.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblDTEmis.ForeColor = System.Drawing.Color.Red
        Me.lblDTEmis.Location = New System.Drawing.Point(526, 45)
        Me.lblDTEmis.Name = "lblDTEmis"
        Me.lblDTEmis.Size = New System.Drawing.Size(166, 36)
        Me.lblDTEmis.TabIndex = 78203
        Me.lblDTEmis.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dtDTEmis
        '
        Me.dtDTEmis.CalendarFont = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.dtDTEmis.Font = New System.Drawing.Font("Segoe UI", 15.25!, System.Drawing.FontStyle.Bold)
        Me.dtDTEmis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDTEmis.Location = New System.Drawing.Point(526, 45)
        Me.dtDTEmis.Name = "dtDTEmis"
        Me.dtDTEmis.Size = New System.Drawing.Size(158, 35)
        Me.dtDTEmis.TabIndex = 78209
        Me.dtDTEmis.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(5, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 16)
        Me.Label4.TabIndex = 78210
        Me.Label4.Text = "Documento"
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label5.Location = New System.Drawing.Point(18, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(4, 334)
        Me.Label5.TabIndex = 78211
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label6.Location = New System.Drawing.Point(136, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 78213
        Me.Label6.Text = "Tipo"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label7.Location = New System.Drawing.Point(179, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(244, 16)
        Me.Label7.TabIndex = 78216
        Me.Label7.Text = "Cliente / Fornecedor da Operação"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.txtValor)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.btnGravar)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txtObs)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.cboStatus)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.txtForma)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.mskHora)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.dtDComp)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.dtVenc)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.dtMov)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtCConta)
        Me.Panel1.Controls.Add(Me.txtCClifor)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtDoc)
        Me.Panel1.Controls.Add(Me.txtNatu)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ShapeContainer2)
        Me.Panel1.Location = New System.Drawing.Point(23, 89)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(692, 355)
        Me.Panel1.TabIndex = 78217
        '
        'txtValor
        '
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 15.25!, System.Drawing.FontStyle.Bold)
        Me.txtValor.ForeColor = System.Drawing.Color.Red
        Me.txtValor.Location = New System.Drawing.Point(7, 192)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(141, 36)
        Me.txtValor.TabIndex = 78236
        Me.txtValor.Text = "0,00"
        Me.txtValor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label9.Location = New System.Drawing.Point(7, 156)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(137, 36)
        Me.Label9.TabIndex = 78235
        Me.Label9.Text = "VALOR R$"
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.Green
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = My.Resources.Resources.okBranco32
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(470, 305)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(211, 45)
        Me.btnGravar.TabIndex = 11
        Me.btnGravar.Text = "Gravar Alterações."
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label17.Location = New System.Drawing.Point(146, 111)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(93, 16)
        Me.Label17.TabIndex = 78234
        Me.Label17.Text = "Observação"
        '
        'txtObs
        '
        Me.txtObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs.ArrowPersonalized = False
        Me.txtObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtObs.BackColor = System.Drawing.Color.White
        Me.txtObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtObs.Location = New System.Drawing.Point(149, 130)
        Me.txtObs.MaxLength = 888888
        Me.txtObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtObs.MEUDecimais = 2
        Me.txtObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtObs.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letra
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.PassaFoco = Me.txtNatu
        Me.txtObs.Size = New System.Drawing.Size(532, 165)
        Me.txtObs.SizeHeight = 25
        Me.txtObs.TabIndex = 10
        Me.txtObs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtObs.UF = Nothing
        Me.txtObs.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtObs.WaterMarkText = "Documento"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label16.Location = New System.Drawing.Point(5, 111)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 16)
        Me.Label16.TabIndex = 78232
        Me.Label16.Text = "Status"
        '
        'cboStatus
        '
        Me.cboStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboStatus.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboStatus.ArrowPersonalized = False
        Me.cboStatus.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Padrão
        Me.cboStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboStatus.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboStatus.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Regular
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboStatus.ItemHeight = 17
        Me.cboStatus.Items.AddRange(New Object() {"CONCILIAR", "CONCILIADO"})
        Me.cboStatus.Location = New System.Drawing.Point(8, 130)
        Me.cboStatus.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Não
        Me.cboStatus.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboStatus.MEULostFocusColor = System.Drawing.Color.White
        Me.cboStatus.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboStatus.MEUWatermark = "Opcional"
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.PassaFoco = Me.dtMov
        Me.cboStatus.Size = New System.Drawing.Size(135, 25)
        Me.cboStatus.SizeHeight = 25
        Me.cboStatus.TabIndex = 9
        Me.cboStatus.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboStatus.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nenhum
        Me.cboStatus.WaterMarkText = "Opcional"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label15.Location = New System.Drawing.Point(407, 62)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 16)
        Me.Label15.TabIndex = 78230
        Me.Label15.Text = "Forma"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label13.Location = New System.Drawing.Point(344, 61)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 16)
        Me.Label13.TabIndex = 78228
        Me.Label13.Text = "Hora"
        '
        'mskHora
        '
        Me.mskHora.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.mskHora.Location = New System.Drawing.Point(347, 80)
        Me.mskHora.Mask = "##:##:##"
        Me.mskHora.Name = "mskHora"
        Me.mskHora.Size = New System.Drawing.Size(56, 25)
        Me.mskHora.TabIndex = 7
        Me.mskHora.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label12.Location = New System.Drawing.Point(231, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 16)
        Me.Label12.TabIndex = 78226
        Me.Label12.Text = "Compensar"
        '
        'dtDComp
        '
        Me.dtDComp.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtDComp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDComp.Location = New System.Drawing.Point(234, 80)
        Me.dtDComp.Name = "dtDComp"
        Me.dtDComp.Size = New System.Drawing.Size(107, 25)
        Me.dtDComp.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label11.Location = New System.Drawing.Point(118, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 16)
        Me.Label11.TabIndex = 78224
        Me.Label11.Text = "Vencimento"
        '
        'dtVenc
        '
        Me.dtVenc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtVenc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVenc.Location = New System.Drawing.Point(121, 80)
        Me.dtVenc.Name = "dtVenc"
        Me.dtVenc.Size = New System.Drawing.Size(107, 25)
        Me.dtVenc.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label10.Location = New System.Drawing.Point(5, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 16)
        Me.Label10.TabIndex = 78222
        Me.Label10.Text = "Movimento"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label8.Location = New System.Drawing.Point(5, 315)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 16)
        Me.Label8.TabIndex = 78218
        Me.Label8.Text = "Conta Gerencial"
        Me.Label8.Visible = False
        '
        'txtDoc
        '
        Me.txtDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDoc.ArrowPersonalized = False
        Me.txtDoc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtDoc.BackColor = System.Drawing.Color.White
        Me.txtDoc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDoc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtDoc.Location = New System.Drawing.Point(8, 27)
        Me.txtDoc.MaxLength = 888888
        Me.txtDoc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtDoc.MEUDecimais = 2
        Me.txtDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDoc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtDoc.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtDoc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtDoc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letra
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.PassaFoco = Me.txtNatu
        Me.txtDoc.Size = New System.Drawing.Size(125, 25)
        Me.txtDoc.SizeHeight = 25
        Me.txtDoc.TabIndex = 0
        Me.txtDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDoc.UF = Nothing
        Me.txtDoc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDoc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtDoc.WaterMarkText = "Documento"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape19})
        Me.ShapeContainer2.Size = New System.Drawing.Size(692, 355)
        Me.ShapeContainer2.TabIndex = 78237
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape19
        '
        Me.LineShape19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape19.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape19.Name = "LineShape19"
        Me.LineShape19.X1 = -153
        Me.LineShape19.X2 = 846
        Me.LineShape19.Y1 = 297
        Me.LineShape19.Y2 = 297
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 444)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(729, 28)
        Me.SolarPanel1.TabIndex = 78193
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(441, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(729, 42)
        Me.SolarBarraMenu.TabIndex = 78192
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(50, 1)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(458, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Conciliar Lançamento em Caixa"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(672, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.checklist
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'picEditDEmis
        '
        Me.picEditDEmis.Image = My.Resources.Resources.lapisPreto16
        Me.picEditDEmis.Location = New System.Drawing.Point(698, 54)
        Me.picEditDEmis.Name = "picEditDEmis"
        Me.picEditDEmis.Size = New System.Drawing.Size(16, 24)
        Me.picEditDEmis.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picEditDEmis.TabIndex = 78205
        Me.picEditDEmis.TabStop = False
        Me.picEditDEmis.Tag = "a"
        Me.picEditDEmis.Visible = False
        '
        'picEditOrigem
        '
        Me.picEditOrigem.Image = My.Resources.Resources.lapisPreto16
        Me.picEditOrigem.Location = New System.Drawing.Point(429, 54)
        Me.picEditOrigem.Name = "picEditOrigem"
        Me.picEditOrigem.Size = New System.Drawing.Size(16, 24)
        Me.picEditOrigem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picEditOrigem.TabIndex = 78204
        Me.picEditOrigem.TabStop = False
        Me.picEditOrigem.Tag = "a"
        Me.picEditOrigem.Visible = False
        '
        'frmConcCaixa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(729, 472)
        Me.Controls.Add(Me.lblDTEmis)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.picEditDEmis)
        Me.Controls.Add(Me.picEditOrigem)
        Me.Controls.Add(Me.lblOrigem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.txtOrigem)
        Me.Controls.Add(Me.dtDTEmis)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConcCaixa"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conciliar Lançamento em Caixa"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEditDEmis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEditOrigem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As Timer
    Friend WithEvents tm1 As Timer
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label3 As Label
    Friend WithEvents lblLeft As Label
    Friend WithEvents lblUsuario As Label
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Private WithEvents lblVersao As Label
    Friend WithEvents NsLabel1 As Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As Button
    Friend WithEvents NsControlButton1 As Button
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblID As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblOrigem As Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label2 As Label
    Friend WithEvents lblDTEmis As Label
    Public WithEvents picEditOrigem As PictureBox
    Public WithEvents picEditDEmis As PictureBox
    Friend WithEvents txtOrigem As Solar.Core.SolarTextBox_
    Friend WithEvents dtDTEmis As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Public WithEvents txtDoc As Solar.Core.SolarTextBox_
    Public WithEvents txtNatu As Solar.Core.SolarTextBox_
    Friend WithEvents Label6 As Label
    Public WithEvents txtCClifor As Solar.Core.SolarTextBox_
    Friend WithEvents Label7 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label8 As Label
    Public WithEvents txtCConta As Solar.Core.SolarTextBox_
    Friend WithEvents dtMov As DateTimePicker
    Friend WithEvents Label11 As Label
    Friend WithEvents dtVenc As DateTimePicker
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents dtDComp As DateTimePicker
    Friend WithEvents Label13 As Label
    Friend WithEvents mskHora As MaskedTextBox
    Friend WithEvents Label17 As Label
    Public WithEvents txtObs As Solar.Core.SolarTextBox_
    Friend WithEvents Label16 As Label
    Public WithEvents cboStatus As Solar.Core.SolarComboBox_
    Friend WithEvents Label15 As Label
    Public WithEvents txtForma As Solar.Core.SolarTextBox_
    Friend WithEvents btnGravar As Button
    Friend WithEvents txtValor As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape19 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class
