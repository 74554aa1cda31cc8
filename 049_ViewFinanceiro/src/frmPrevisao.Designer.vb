<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrevisao
    Inherits System.Windows.Forms.Form

    'Form esta substituindo o método Dispose para limpar a lista de componentes.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrevisao))
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.mskdMov = New Solar.Core.SolarTextBox_()
        Me.txtConversa = New Solar.Core.SolarTextBox_()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtCliente = New Solar.Core.SolarTextBox_()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.txtUsuário = New Solar.Core.SolarTextBox_()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dvDocumentos = New System.Windows.Forms.DataGridView()
        Me.Detalhes = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataHora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Previsao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Informacoes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.dtPrevisao = New Solar.Core.SolarDataPicker_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(833, 518)
        Me.ShapeContainer1.TabIndex = 77956
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LineShape3.BorderWidth = 6
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 14
        Me.LineShape3.X2 = 15
        Me.LineShape3.Y1 = 135
        Me.LineShape3.Y2 = 485
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 26
        Me.LineShape2.X2 = 825
        Me.LineShape2.Y1 = 111
        Me.LineShape2.Y2 = 111
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LineShape1.BorderWidth = 6
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 12
        Me.LineShape1.X2 = 13
        Me.LineShape1.Y1 = 55
        Me.LineShape1.Y2 = 121
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(19, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 17)
        Me.Label3.TabIndex = 78129
        Me.Label3.Text = "Movimentação"
        '
        'mskdMov
        '
        Me.mskdMov.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.mskdMov.ArrowPersonalized = False
        Me.mskdMov.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.mskdMov.BackColor = System.Drawing.SystemColors.Window
        Me.mskdMov.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.mskdMov.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskdMov.Enabled = False
        Me.mskdMov.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.mskdMov.FontSize = CType(3, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.mskdMov.Location = New System.Drawing.Point(22, 75)
        Me.mskdMov.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.mskdMov.MEUDecimais = 2
        Me.mskdMov.MEUFocusColor = System.Drawing.Color.Gold
        Me.mskdMov.MEULostFocusColor = System.Drawing.Color.White
        Me.mskdMov.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.mskdMov.MEUPassaFoco = CType(1, Solar.Core.SimNao)
        Me.mskdMov.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.mskdMov.MEUTipodeCampo = CType(6, Solar.Core.SolarTextBox_.TipoCampo)
        Me.mskdMov.Name = "mskdMov"
        Me.mskdMov.PassaFoco = Nothing
        Me.mskdMov.Size = New System.Drawing.Size(104, 27)
        Me.mskdMov.SizeHeight = 25
        Me.mskdMov.TabIndex = 78162
        Me.ToolTip1.SetToolTip(Me.mskdMov, "Quando está ocorrendo a movimentação")
        Me.mskdMov.UF = Nothing
        Me.mskdMov.WaterMarkColor = System.Drawing.Color.Silver
        Me.mskdMov.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.mskdMov.WaterMarkText = ""
        '
        'txtConversa
        '
        Me.txtConversa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConversa.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtConversa.ArrowPersonalized = False
        Me.txtConversa.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtConversa.BackColor = System.Drawing.SystemColors.Window
        Me.txtConversa.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtConversa.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtConversa.FontSize = CType(3, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtConversa.Location = New System.Drawing.Point(22, 166)
        Me.txtConversa.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtConversa.MEUDecimais = 2
        Me.txtConversa.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtConversa.MEULostFocusColor = System.Drawing.Color.White
        Me.txtConversa.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtConversa.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtConversa.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtConversa.MEUTipodeCampo = CType(6, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtConversa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtConversa.Multiline = True
        Me.txtConversa.Name = "txtConversa"
        Me.txtConversa.PassaFoco = Me.Button1
        Me.txtConversa.Size = New System.Drawing.Size(803, 122)
        Me.txtConversa.SizeHeight = 25
        Me.txtConversa.TabIndex = 78138
        Me.ToolTip1.SetToolTip(Me.txtConversa, "Arqui escreva como foi seu contato com o cliente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Seja minucioso nas informações pois isto irá gerar um " & _
        "Histórico para o analista.")
        Me.txtConversa.UF = Nothing
        Me.txtConversa.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtConversa.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtConversa.WaterMarkText = ""
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.Green
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.okBranco32
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(540, 115)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(158, 45)
        Me.Button1.TabIndex = 78158
        Me.Button1.Text = "Gravar Informação."
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txtCliente
        '
        Me.txtCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCliente.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCliente.ArrowPersonalized = False
        Me.txtCliente.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtCliente.BackColor = System.Drawing.SystemColors.Window
        Me.txtCliente.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCliente.Enabled = False
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCliente.FontSize = CType(3, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtCliente.Location = New System.Drawing.Point(445, 75)
        Me.txtCliente.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtCliente.MEUDecimais = 2
        Me.txtCliente.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCliente.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCliente.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtCliente.MEUPassaFoco = CType(1, Solar.Core.SimNao)
        Me.txtCliente.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtCliente.MEUTipodeCampo = CType(6, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.PassaFoco = Nothing
        Me.txtCliente.Size = New System.Drawing.Size(380, 27)
        Me.txtCliente.SizeHeight = 25
        Me.txtCliente.TabIndex = 78135
        Me.ToolTip1.SetToolTip(Me.txtCliente, "Quem é o usuário de Sistema que está operando esta solicitação")
        Me.txtCliente.UF = Nothing
        Me.txtCliente.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCliente.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtCliente.WaterMarkText = ""
        '
        'txtDoc
        '
        Me.txtDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDoc.ArrowPersonalized = False
        Me.txtDoc.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtDoc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDoc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoc.Enabled = False
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtDoc.FontSize = CType(3, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtDoc.Location = New System.Drawing.Point(325, 75)
        Me.txtDoc.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtDoc.MEUDecimais = 2
        Me.txtDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDoc.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtDoc.MEUPassaFoco = CType(1, Solar.Core.SimNao)
        Me.txtDoc.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtDoc.MEUTipodeCampo = CType(6, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.PassaFoco = Nothing
        Me.txtDoc.Size = New System.Drawing.Size(114, 27)
        Me.txtDoc.SizeHeight = 25
        Me.txtDoc.TabIndex = 78133
        Me.ToolTip1.SetToolTip(Me.txtDoc, "Documento vinculado a esta movimentação")
        Me.txtDoc.UF = Nothing
        Me.txtDoc.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDoc.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtDoc.WaterMarkText = ""
        '
        'txtUsuário
        '
        Me.txtUsuário.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUsuário.ArrowPersonalized = False
        Me.txtUsuário.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtUsuário.BackColor = System.Drawing.SystemColors.Window
        Me.txtUsuário.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUsuário.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUsuário.Enabled = False
        Me.txtUsuário.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtUsuário.FontSize = CType(3, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtUsuário.Location = New System.Drawing.Point(132, 75)
        Me.txtUsuário.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtUsuário.MEUDecimais = 2
        Me.txtUsuário.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUsuário.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUsuário.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtUsuário.MEUPassaFoco = CType(1, Solar.Core.SimNao)
        Me.txtUsuário.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtUsuário.MEUTipodeCampo = CType(6, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtUsuário.Name = "txtUsuário"
        Me.txtUsuário.PassaFoco = Nothing
        Me.txtUsuário.Size = New System.Drawing.Size(187, 27)
        Me.txtUsuário.SizeHeight = 25
        Me.txtUsuário.TabIndex = 78131
        Me.ToolTip1.SetToolTip(Me.txtUsuário, "Quem é o usuário de Sistema que está operando esta solicitação")
        Me.txtUsuário.UF = Nothing
        Me.txtUsuário.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtUsuário.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtUsuário.WaterMarkText = ""
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(132, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 17)
        Me.Label1.TabIndex = 78132
        Me.Label1.Text = "Usuário do Sistema"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(322, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 17)
        Me.Label2.TabIndex = 78134
        Me.Label2.Text = "Documento"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label4.Location = New System.Drawing.Point(442, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 17)
        Me.Label4.TabIndex = 78136
        Me.Label4.Text = "Cliente "
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label5.Location = New System.Drawing.Point(22, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(297, 28)
        Me.Label5.TabIndex = 78137
        Me.Label5.Text = "Sua conversa com o Cliente"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(701, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 17)
        Me.Label6.TabIndex = 78140
        Me.Label6.Text = "Previsão para :"
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label7.Location = New System.Drawing.Point(21, 291)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(805, 28)
        Me.Label7.TabIndex = 78141
        Me.Label7.Text = "Históricos de Conversas com o Cliente Relacionada ao Documento."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dvDocumentos
        '
        Me.dvDocumentos.AllowUserToAddRows = False
        Me.dvDocumentos.AllowUserToDeleteRows = False
        Me.dvDocumentos.AllowUserToResizeRows = False
        Me.dvDocumentos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dvDocumentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dvDocumentos.BackgroundColor = System.Drawing.Color.White
        Me.dvDocumentos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dvDocumentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dvDocumentos.ColumnHeadersHeight = 40
        Me.dvDocumentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Detalhes, Me.DataHora, Me.Previsao, Me.Informacoes, Me.ID, Me.OUsuario, Me.CClifor, Me.NClifor, Me.Doc})
        Me.dvDocumentos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dvDocumentos.EnableHeadersVisualStyles = False
        Me.dvDocumentos.GridColor = System.Drawing.Color.White
        Me.dvDocumentos.Location = New System.Drawing.Point(22, 322)
        Me.dvDocumentos.MultiSelect = False
        Me.dvDocumentos.Name = "dvDocumentos"
        Me.dvDocumentos.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dvDocumentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvDocumentos.Size = New System.Drawing.Size(803, 162)
        Me.dvDocumentos.TabIndex = 78159
        '
        'Detalhes
        '
        Me.Detalhes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Detalhes.DataPropertyName = "Detalhes"
        Me.Detalhes.HeaderText = "#"
        Me.Detalhes.Image = My.Resources.Resources.previsaoderecebimento16preto
        Me.Detalhes.Name = "Detalhes"
        Me.Detalhes.ReadOnly = True
        Me.Detalhes.Width = 40
        '
        'DataHora
        '
        Me.DataHora.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataHora.DataPropertyName = "DataHora"
        DataGridViewCellStyle3.Format = "G"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataHora.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataHora.HeaderText = "Data Hora"
        Me.DataHora.Name = "DataHora"
        Me.DataHora.ReadOnly = True
        Me.DataHora.Width = 200
        '
        'Previsao
        '
        Me.Previsao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Previsao.DataPropertyName = "Previsao"
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Previsao.DefaultCellStyle = DataGridViewCellStyle4
        Me.Previsao.HeaderText = "Previsão"
        Me.Previsao.Name = "Previsao"
        Me.Previsao.ReadOnly = True
        '
        'Informacoes
        '
        Me.Informacoes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Informacoes.DataPropertyName = "Informacoes"
        Me.Informacoes.HeaderText = "Informações"
        Me.Informacoes.Name = "Informacoes"
        Me.Informacoes.ReadOnly = True
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 43
        '
        'OUsuario
        '
        Me.OUsuario.DataPropertyName = "Usuaio"
        Me.OUsuario.HeaderText = "Usuario"
        Me.OUsuario.Name = "OUsuario"
        Me.OUsuario.ReadOnly = True
        Me.OUsuario.Visible = False
        Me.OUsuario.Width = 68
        '
        'CClifor
        '
        Me.CClifor.DataPropertyName = "CClifor"
        Me.CClifor.HeaderText = "CClifor"
        Me.CClifor.Name = "CClifor"
        Me.CClifor.ReadOnly = True
        Me.CClifor.Visible = False
        Me.CClifor.Width = 62
        '
        'NClifor
        '
        Me.NClifor.DataPropertyName = "NClifor"
        Me.NClifor.HeaderText = "NClifor"
        Me.NClifor.Name = "NClifor"
        Me.NClifor.ReadOnly = True
        Me.NClifor.Visible = False
        Me.NClifor.Width = 63
        '
        'Doc
        '
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Doc"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        Me.Doc.Visible = False
        Me.Doc.Width = 52
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.DataPropertyName = "Detalhes"
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.previsaoderecebimento16preto
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Width = 40
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.Silver
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.vassouraBranco32
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(376, 115)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(158, 45)
        Me.Button2.TabIndex = 78161
        Me.Button2.Text = "Limpar Selecionado"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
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
        Me.lblMensagem.Location = New System.Drawing.Point(56, 368)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(709, 98)
        Me.lblMensagem.TabIndex = 78160
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'dtPrevisao
        '
        Me.dtPrevisao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtPrevisao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtPrevisao.ArrowPersonalized = False
        Me.dtPrevisao.ArrowStyle = CType(0, Solar.Core.SolarDataPicker_.enumArrowStyle)
        Me.dtPrevisao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtPrevisao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtPrevisao.FontSize = CType(0, Solar.Core.SolarDataPicker_.MetroDatePickerSize)
        Me.dtPrevisao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPrevisao.Location = New System.Drawing.Point(704, 135)
        Me.dtPrevisao.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtPrevisao.MEULostFocusColor = System.Drawing.Color.White
        Me.dtPrevisao.MEUPassaFoco = CType(1, Solar.Core.SolarDataPicker_.SimNao)
        Me.dtPrevisao.Name = "dtPrevisao"
        Me.dtPrevisao.Size = New System.Drawing.Size(117, 25)
        Me.dtPrevisao.SizeHeight = 25
        Me.dtPrevisao.TabIndex = 78139
        Me.dtPrevisao.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtPrevisao.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtPrevisao.WaterMarkText = "Opcional"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 490)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(833, 28)
        Me.SolarPanel1.TabIndex = 77955
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(545, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(833, 42)
        Me.SolarBarraMenu.TabIndex = 77954
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(50, 1)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(458, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Previsão..."
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(776, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.previsaoderecebimento128Branco
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 448)
        Me.lblLeft.TabIndex = 78178
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label8.Location = New System.Drawing.Point(829, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(4, 448)
        Me.Label8.TabIndex = 78179
        '
        'frmPrevisao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(833, 518)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.mskdMov)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.dvDocumentos)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dtPrevisao)
        Me.Controls.Add(Me.txtConversa)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDoc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtUsuário)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPrevisao"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Previsão..."
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUsuário As Solar.Core.SolarTextBox_
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDoc As Solar.Core.SolarTextBox_
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCliente As Solar.Core.SolarTextBox_
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtConversa As Solar.Core.SolarTextBox_
    Friend WithEvents dtPrevisao As Solar.Core.SolarDataPicker_
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents dvDocumentos As System.Windows.Forms.DataGridView
    Friend WithEvents UsuarioReg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents mskdMov As Solar.Core.SolarTextBox_
    Friend WithEvents Detalhes As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataHora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Previsao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Informacoes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Doc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
