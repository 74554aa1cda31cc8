Imports System.ComponentModel

Partial Class frmRecebimento
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecebimento))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picCalc = New System.Windows.Forms.PictureBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.txtLiteral = New Solar.Core.SolarTextBox_()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.btnValor = New Solar.Core.SolarUIButton()
        Me.btnDatas = New Solar.Core.SolarUIButton()
        Me.btnProcessar = New Solar.Core.SolarUIButton()
        Me.txtNParc = New Solar.Core.SolarTextBox_()
        Me.txtJuros = New Solar.Core.SolarTextBox_()
        Me.txtDias = New Solar.Core.SolarTextBox_()
        Me.txtCParc = New Solar.Core.SolarTextBox_()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.btnManipularApagar = New Solar.Core.SolarUIButton()
        Me.chkPergunt = New System.Windows.Forms.CheckBox()
        Me.dgParcelas = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.mskDEmis = New System.Windows.Forms.MaskedTextBox()
        Me.lblALancar = New System.Windows.Forms.Label()
        Me.lblAviso = New System.Windows.Forms.Label()
        Me.ngGroupCOI = New System.Windows.Forms.GroupBox()
        Me.chkPF = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.optComposto = New System.Windows.Forms.RadioButton()
        Me.optSimples = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.txtAVista = New Solar.Core.SolarTextBox_()
        Me.lblTApagar = New Solar.Core.SolarTextBox_()
        Me.txtAPrazo = New Solar.Core.SolarTextBox_()
        Me.txtAcres = New Solar.Core.SolarTextBox_()
        Me.txtTotal = New Solar.Core.SolarTextBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Parcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        CType(Me.picCalc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgParcelas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ngGroupCOI.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picCalc
        '
        Me.picCalc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCalc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCalc.Location = New System.Drawing.Point(527, 10)
        Me.picCalc.Name = "picCalc"
        Me.picCalc.Size = New System.Drawing.Size(64, 53)
        Me.picCalc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCalc.TabIndex = 78111
        Me.picCalc.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCalc, "Calculadora")
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBox1.Location = New System.Drawing.Point(10, 17)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(126, 17)
        Me.CheckBox1.TabIndex = 78179
        Me.CheckBox1.Text = "Omitir Faturas NFe"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, resources.GetString("CheckBox1.ToolTip"))
        '
        'txtDoc
        '
        Me.txtDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDoc.ArrowPersonalized = False
        Me.txtDoc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtDoc.BackColor = System.Drawing.Color.Snow
        Me.txtDoc.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDoc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtDoc.Location = New System.Drawing.Point(523, 556)
        Me.txtDoc.MaxLength = 9
        Me.txtDoc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtDoc.MEUDecimais = 2
        Me.txtDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDoc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDoc.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtDoc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtDoc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.nenhum
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.PassaFoco = Nothing
        Me.txtDoc.Size = New System.Drawing.Size(101, 25)
        Me.txtDoc.SizeHeight = 25
        Me.txtDoc.TabIndex = 78122
        Me.txtDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDoc, "Número do Documento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Você poderá estar alterando este n" & _
        "umero para um padrão mais conhecido por sua empresa." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pode até se" & _
        "r o número de uma das notas Fiscais.")
        Me.txtDoc.UF = Nothing
        Me.txtDoc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDoc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtDoc.WaterMarkText = ""
        '
        'txtLiteral
        '
        Me.txtLiteral.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtLiteral.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtLiteral.ArrowPersonalized = False
        Me.txtLiteral.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtLiteral.BackColor = System.Drawing.SystemColors.Window
        Me.txtLiteral.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtLiteral.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLiteral.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLiteral.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtLiteral.Location = New System.Drawing.Point(-110, 556)
        Me.txtLiteral.MaxLength = 888888
        Me.txtLiteral.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Marcar
        Me.txtLiteral.MEUDecimais = 2
        Me.txtLiteral.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtLiteral.MEULostFocusColor = System.Drawing.Color.White
        Me.txtLiteral.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Marcar
        Me.txtLiteral.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtLiteral.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtLiteral.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.nenhum
        Me.txtLiteral.Multiline = True
        Me.txtLiteral.Name = "txtLiteral"
        Me.txtLiteral.PassaFoco = Me.btnGravar
        Me.txtLiteral.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLiteral.Size = New System.Drawing.Size(153, 28)
        Me.txtLiteral.SizeHeight = 25
        Me.txtLiteral.TabIndex = 78108
        Me.ToolTip1.SetToolTip(Me.txtLiteral, "Se Digitar algo neste campo, o sistema assumirá o conteúdo aqui descrito" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "como sendo a forma" & _
        " de recebimento padrão deste documento, independente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de como você parcelou " & _
        "acima.")
        Me.txtLiteral.UF = Nothing
        Me.txtLiteral.Visible = False
        Me.txtLiteral.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtLiteral.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtLiteral.WaterMarkText = "Referência"
        '
        'btnGravar
        '
        Me.btnGravar.AutoSize = True
        Me.btnGravar.BackColor = System.Drawing.Color.LightGray
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnGravar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.Black
        Me.btnGravar.Location = New System.Drawing.Point(309, 532)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(208, 50)
        Me.btnGravar.TabIndex = 78109
        Me.btnGravar.Text = "&Gravar"
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'btnValor
        '
        Me.btnValor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnValor.BackColor = System.Drawing.Color.SteelBlue
        Me.btnValor.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnValor.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnValor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnValor.FlatAppearance.BorderSize = 0
        Me.btnValor.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnValor.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnValor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValor.ForeColor = System.Drawing.Color.White
        Me.btnValor.Image = CType(resources.GetObject("btnValor.Image"), System.Drawing.Image)
        Me.btnValor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnValor.Location = New System.Drawing.Point(597, 544)
        Me.btnValor.Name = "btnValor"
        Me.btnValor.Size = New System.Drawing.Size(188, 42)
        Me.btnValor.TabIndex = 78109
        Me.btnValor.Text = "Arredondar Valores"
        Me.btnValor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnValor, "Clique aqui para Arredondar os Valores do Parcelamento")
        Me.btnValor.UseVisualStyleBackColor = False
        Me.btnValor.Visible = False
        '
        'btnDatas
        '
        Me.btnDatas.BackColor = System.Drawing.Color.SteelBlue
        Me.btnDatas.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDatas.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDatas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDatas.FlatAppearance.BorderSize = 0
        Me.btnDatas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDatas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDatas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDatas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDatas.ForeColor = System.Drawing.Color.White
        Me.btnDatas.Image = CType(resources.GetObject("btnDatas.Image"), System.Drawing.Image)
        Me.btnDatas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDatas.Location = New System.Drawing.Point(227, 69)
        Me.btnDatas.Name = "btnDatas"
        Me.btnDatas.Size = New System.Drawing.Size(176, 42)
        Me.btnDatas.TabIndex = 78108
        Me.btnDatas.Text = "Arredondar Datas"
        Me.btnDatas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDatas, "Clique aqui para Arredondar as Datas de Vencimento para o Mesmo DIA " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "da prim" & _
        "eira parcela.")
        Me.btnDatas.UseVisualStyleBackColor = False
        '
        'btnProcessar
        '
        Me.btnProcessar.BackColor = System.Drawing.Color.SteelBlue
        Me.btnProcessar.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnProcessar.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnProcessar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProcessar.FlatAppearance.BorderSize = 0
        Me.btnProcessar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnProcessar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnProcessar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcessar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcessar.ForeColor = System.Drawing.Color.White
        Me.btnProcessar.Image = CType(resources.GetObject("btnProcessar.Image"), System.Drawing.Image)
        Me.btnProcessar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcessar.Location = New System.Drawing.Point(7, 69)
        Me.btnProcessar.Name = "btnProcessar"
        Me.btnProcessar.Size = New System.Drawing.Size(188, 42)
        Me.btnProcessar.TabIndex = 78107
        Me.btnProcessar.Text = "Processar parcelas"
        Me.btnProcessar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnProcessar, "Clique aqui para Processar seu Parcelamento")
        Me.btnProcessar.UseVisualStyleBackColor = False
        '
        'txtNParc
        '
        Me.txtNParc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNParc.ArrowPersonalized = False
        Me.txtNParc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtNParc.BackColor = System.Drawing.Color.Snow
        Me.txtNParc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNParc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNParc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNParc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNParc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtNParc.Location = New System.Drawing.Point(354, 38)
        Me.txtNParc.MaxLength = 888888
        Me.txtNParc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Marcar
        Me.txtNParc.MEUDecimais = 2
        Me.txtNParc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNParc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNParc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNParc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNParc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNParc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.QuatroDecimais
        Me.txtNParc.Name = "txtNParc"
        Me.txtNParc.PassaFoco = Nothing
        Me.txtNParc.Size = New System.Drawing.Size(54, 25)
        Me.txtNParc.SizeHeight = 25
        Me.txtNParc.TabIndex = 1
        Me.txtNParc.Text = "0"
        Me.txtNParc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNParc, "Número de Parcelas")
        Me.txtNParc.UF = Nothing
        Me.txtNParc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNParc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtNParc.WaterMarkText = "0"
        '
        'txtJuros
        '
        Me.txtJuros.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtJuros.ArrowPersonalized = False
        Me.txtJuros.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtJuros.BackColor = System.Drawing.Color.Snow
        Me.txtJuros.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtJuros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJuros.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtJuros.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtJuros.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtJuros.Location = New System.Drawing.Point(459, 38)
        Me.txtJuros.MaxLength = 888888
        Me.txtJuros.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Marcar
        Me.txtJuros.MEUDecimais = 2
        Me.txtJuros.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtJuros.MEULostFocusColor = System.Drawing.Color.White
        Me.txtJuros.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtJuros.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtJuros.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtJuros.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MoedaBrasileira
        Me.txtJuros.Name = "txtJuros"
        Me.txtJuros.PassaFoco = Me.btnProcessar
        Me.txtJuros.Size = New System.Drawing.Size(37, 25)
        Me.txtJuros.SizeHeight = 25
        Me.txtJuros.TabIndex = 3
        Me.txtJuros.Text = "0,00"
        Me.txtJuros.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtJuros, "Taxa de Juros ")
        Me.txtJuros.UF = Nothing
        Me.txtJuros.Visible = False
        Me.txtJuros.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtJuros.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtJuros.WaterMarkText = "0"
        '
        'txtDias
        '
        Me.txtDias.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDias.ArrowPersonalized = False
        Me.txtDias.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtDias.BackColor = System.Drawing.Color.Snow
        Me.txtDias.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDias.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDias.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDias.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtDias.Location = New System.Drawing.Point(414, 38)
        Me.txtDias.MaxLength = 888888
        Me.txtDias.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Marcar
        Me.txtDias.MEUDecimais = 2
        Me.txtDias.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDias.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDias.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDias.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDias.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDias.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.QuatroDecimais
        Me.txtDias.Name = "txtDias"
        Me.txtDias.PassaFoco = Nothing
        Me.txtDias.Size = New System.Drawing.Size(39, 25)
        Me.txtDias.SizeHeight = 25
        Me.txtDias.TabIndex = 2
        Me.txtDias.Text = "0"
        Me.txtDias.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDias, "Intervalo de Dias entre as Parcelas  chave de configuração : 149)")
        Me.txtDias.UF = Nothing
        Me.txtDias.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDias.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtDias.WaterMarkText = "0"
        '
        'txtCParc
        '
        Me.txtCParc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCParc.ArrowPersonalized = False
        Me.txtCParc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCParc.BackColor = System.Drawing.Color.Snow
        Me.txtCParc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCParc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCParc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCParc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCParc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtCParc.Location = New System.Drawing.Point(9, 38)
        Me.txtCParc.MaxLength = 888888
        Me.txtCParc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Marcar
        Me.txtCParc.MEUDecimais = 2
        Me.txtCParc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCParc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCParc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCParc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCParc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCParc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.QuatroDecimais
        Me.txtCParc.Name = "txtCParc"
        Me.txtCParc.PassaFoco = Nothing
        Me.txtCParc.Size = New System.Drawing.Size(339, 25)
        Me.txtCParc.SizeHeight = 25
        Me.txtCParc.TabIndex = 0
        Me.txtCParc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCParc, "Você pode alterar o valor padrão deste " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "campo, alterando o valor da chave de conf" & _
        "iguração = 71" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para o valor que desejar." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Obs: A chave de Configuração 136 sobrepõe a chave 71")
        Me.txtCParc.UF = Nothing
        Me.txtCParc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCParc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtCParc.WaterMarkText = "Defina a Forma de Recebiento"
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
        Me.ToolTip1.SetToolTip(Me.NsControlButton2, "Minimizar o Formulário")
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
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'btnManipularApagar
        '
        Me.btnManipularApagar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnManipularApagar.BackColor = System.Drawing.Color.Teal
        Me.btnManipularApagar.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnManipularApagar.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnManipularApagar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnManipularApagar.FlatAppearance.BorderSize = 0
        Me.btnManipularApagar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnManipularApagar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnManipularApagar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManipularApagar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManipularApagar.ForeColor = System.Drawing.Color.White
        Me.btnManipularApagar.Image = Global.Solar.Form.Base.My.Resources.Resources.AtualizarValoresBranco321
        Me.btnManipularApagar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnManipularApagar.Location = New System.Drawing.Point(449, 69)
        Me.btnManipularApagar.Name = "btnManipularApagar"
        Me.btnManipularApagar.Size = New System.Drawing.Size(176, 42)
        Me.btnManipularApagar.TabIndex = 78180
        Me.btnManipularApagar.Tag = "m"
        Me.btnManipularApagar.Text = "Manipular A Pagar"
        Me.btnManipularApagar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnManipularApagar, "Clique AQUI PARA ENTRAR EM MODO DE EDIÇÃO DO CONTAS A PAGAR.")
        Me.btnManipularApagar.UseVisualStyleBackColor = False
        Me.btnManipularApagar.Visible = False
        '
        'chkPergunt
        '
        Me.chkPergunt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkPergunt.Location = New System.Drawing.Point(142, 17)
        Me.chkPergunt.Name = "chkPergunt"
        Me.chkPergunt.Size = New System.Drawing.Size(126, 17)
        Me.chkPergunt.TabIndex = 78182
        Me.chkPergunt.Text = "Sempre perguntar quando houver entrada ?"
        Me.ToolTip1.SetToolTip(Me.chkPergunt, "Se marcado esta opção. Sempre que houver Entrada em Dinheiro o sistema irá fazer " & _
        "uma pergunta ao usuário." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Manipulado pela chave de Configuração 648")
        '
        'dgParcelas
        '
        Me.dgParcelas.AllowUserToAddRows = False
        Me.dgParcelas.AllowUserToDeleteRows = False
        Me.dgParcelas.AllowUserToResizeRows = False
        Me.dgParcelas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgParcelas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgParcelas.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllHeaders
        Me.dgParcelas.BackgroundColor = System.Drawing.Color.White
        Me.dgParcelas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgParcelas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgParcelas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgParcelas.ColumnHeadersHeight = 41
        Me.dgParcelas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Documento, Me.Parcela, Me.Dias, Me.Vencimento, Me.Valor, Me.Tipo})
        Me.dgParcelas.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgParcelas.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgParcelas.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.dgParcelas.EnableHeadersVisualStyles = False
        Me.dgParcelas.GridColor = System.Drawing.Color.White
        Me.dgParcelas.Location = New System.Drawing.Point(0, 159)
        Me.dgParcelas.MultiSelect = False
        Me.dgParcelas.Name = "dgParcelas"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgParcelas.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgParcelas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgParcelas.Size = New System.Drawing.Size(631, 307)
        Me.dgParcelas.TabIndex = 78053
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(-116, 534)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 19)
        Me.Label3.TabIndex = 78107
        Me.Label3.Text = "Imprimir LITERAL"
        Me.Label3.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(4, 476)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(104, 14)
        Me.Label34.TabIndex = 78111
        Me.Label34.Text = "Valor do Documento"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(111, 476)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 14)
        Me.Label4.TabIndex = 78113
        Me.Label4.Text = "Valor dos Juros"
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(306, 476)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 14)
        Me.Label5.TabIndex = 78115
        Me.Label5.Text = "Valor Parcelado"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(413, 476)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 14)
        Me.Label6.TabIndex = 78117
        Me.Label6.Text = "Valor à Vista"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(545, 478)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 14)
        Me.Label7.TabIndex = 78119
        Me.Label7.Text = "Total Calculado"
        '
        'mskDEmis
        '
        Me.mskDEmis.Enabled = False
        Me.mskDEmis.Location = New System.Drawing.Point(524, 530)
        Me.mskDEmis.Mask = "00/00/0000"
        Me.mskDEmis.Name = "mskDEmis"
        Me.mskDEmis.Size = New System.Drawing.Size(100, 20)
        Me.mskDEmis.TabIndex = 78121
        Me.mskDEmis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mskDEmis.ValidatingType = GetType(Date)
        '
        'lblALancar
        '
        Me.lblALancar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblALancar.AutoSize = True
        Me.lblALancar.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblALancar.ForeColor = System.Drawing.Color.Navy
        Me.lblALancar.Location = New System.Drawing.Point(427, 500)
        Me.lblALancar.Name = "lblALancar"
        Me.lblALancar.Size = New System.Drawing.Size(0, 14)
        Me.lblALancar.TabIndex = 78123
        Me.lblALancar.Visible = False
        '
        'lblAviso
        '
        Me.lblAviso.Font = New System.Drawing.Font("Arial", 5.5!)
        Me.lblAviso.ForeColor = System.Drawing.Color.Red
        Me.lblAviso.Location = New System.Drawing.Point(4, 526)
        Me.lblAviso.Name = "lblAviso"
        Me.lblAviso.Size = New System.Drawing.Size(182, 60)
        Me.lblAviso.TabIndex = 78126
        Me.lblAviso.Text = "Valor dos Juros"
        Me.lblAviso.Visible = False
        '
        'ngGroupCOI
        '
        Me.ngGroupCOI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ngGroupCOI.BackColor = System.Drawing.Color.White
        Me.ngGroupCOI.Controls.Add(Me.chkPergunt)
        Me.ngGroupCOI.Controls.Add(Me.btnManipularApagar)
        Me.ngGroupCOI.Controls.Add(Me.CheckBox1)
        Me.ngGroupCOI.Controls.Add(Me.picCalc)
        Me.ngGroupCOI.Controls.Add(Me.chkPF)
        Me.ngGroupCOI.Controls.Add(Me.btnDatas)
        Me.ngGroupCOI.Controls.Add(Me.btnProcessar)
        Me.ngGroupCOI.Controls.Add(Me.Label2)
        Me.ngGroupCOI.Controls.Add(Me.txtNParc)
        Me.ngGroupCOI.Controls.Add(Me.optComposto)
        Me.ngGroupCOI.Controls.Add(Me.optSimples)
        Me.ngGroupCOI.Controls.Add(Me.Label1)
        Me.ngGroupCOI.Controls.Add(Me.Label44)
        Me.ngGroupCOI.Controls.Add(Me.txtJuros)
        Me.ngGroupCOI.Controls.Add(Me.txtDias)
        Me.ngGroupCOI.Controls.Add(Me.SolarUIButtonRodape1)
        Me.ngGroupCOI.Controls.Add(Me.txtCParc)
        Me.ngGroupCOI.Controls.Add(Me.ShapeContainer2)
        Me.ngGroupCOI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ngGroupCOI.ForeColor = System.Drawing.Color.SteelBlue
        Me.ngGroupCOI.Location = New System.Drawing.Point(0, 42)
        Me.ngGroupCOI.Name = "ngGroupCOI"
        Me.ngGroupCOI.Size = New System.Drawing.Size(631, 117)
        Me.ngGroupCOI.TabIndex = 77972
        Me.ngGroupCOI.TabStop = False
        Me.ngGroupCOI.Text = "Forma de Recebimento (Defina a Forma de Recebimento para Esta Operação)"
        '
        'chkPF
        '
        Me.chkPF.Checked = True
        Me.chkPF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPF.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkPF.Location = New System.Drawing.Point(502, 4)
        Me.chkPF.Name = "chkPF"
        Me.chkPF.Size = New System.Drawing.Size(126, 17)
        Me.chkPF.TabIndex = 78110
        Me.chkPF.Text = "Parcelas Fixas"
        Me.chkPF.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(350, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 19)
        Me.Label2.TabIndex = 78106
        Me.Label2.Text = "Parcelas"
        '
        'optComposto
        '
        Me.optComposto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optComposto.Location = New System.Drawing.Point(502, 47)
        Me.optComposto.Name = "optComposto"
        Me.optComposto.Size = New System.Drawing.Size(90, 16)
        Me.optComposto.TabIndex = 78104
        Me.optComposto.Text = "Composto"
        Me.optComposto.Visible = False
        '
        'optSimples
        '
        Me.optSimples.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optSimples.Location = New System.Drawing.Point(502, 24)
        Me.optSimples.Name = "optSimples"
        Me.optSimples.Size = New System.Drawing.Size(90, 16)
        Me.optSimples.TabIndex = 78103
        Me.optSimples.Text = "Simples"
        Me.optSimples.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(455, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 19)
        Me.Label1.TabIndex = 78102
        Me.Label1.Text = "Juros"
        Me.Label1.Visible = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(410, 16)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(35, 19)
        Me.Label44.TabIndex = 78101
        Me.Label44.Text = "Dias"
        '
        'SolarUIButtonRodape1
        '
        Me.SolarUIButtonRodape1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(597, 38)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 77992
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 17)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(625, 97)
        Me.ShapeContainer2.TabIndex = 78112
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 520
        Me.LineShape2.X2 = 624
        Me.LineShape2.Y1 = 49
        Me.LineShape2.Y2 = 49
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(631, 616)
        Me.ShapeContainer1.TabIndex = 78127
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -4
        Me.LineShape1.X2 = 632
        Me.LineShape1.Y1 = 474
        Me.LineShape1.Y2 = 474
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 546)
        Me.lblLeft.TabIndex = 78177
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(627, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 546)
        Me.lblRight.TabIndex = 78178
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
        Me.lblMensagem.Location = New System.Drawing.Point(36, 229)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(556, 148)
        Me.lblMensagem.TabIndex = 78125
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'txtAVista
        '
        Me.txtAVista.ArrowColor = System.Drawing.Color.Yellow
        Me.txtAVista.ArrowPersonalized = False
        Me.txtAVista.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtAVista.BackColor = System.Drawing.SystemColors.Window
        Me.txtAVista.BorderColor = System.Drawing.Color.Red
        Me.txtAVista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAVista.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAVista.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAVista.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAVista.Location = New System.Drawing.Point(416, 495)
        Me.txtAVista.MaxLength = 888888
        Me.txtAVista.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtAVista.MEUDecimais = 2
        Me.txtAVista.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAVista.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAVista.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Marcar
        Me.txtAVista.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtAVista.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtAVista.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MoedaBrasileira
        Me.txtAVista.Name = "txtAVista"
        Me.txtAVista.PassaFoco = Nothing
        Me.txtAVista.Size = New System.Drawing.Size(101, 25)
        Me.txtAVista.SizeHeight = 25
        Me.txtAVista.TabIndex = 78118
        Me.txtAVista.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAVista.UF = Nothing
        Me.txtAVista.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtAVista.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtAVista.WaterMarkText = "0,00"
        '
        'lblTApagar
        '
        Me.lblTApagar.ArrowColor = System.Drawing.Color.Yellow
        Me.lblTApagar.ArrowPersonalized = False
        Me.lblTApagar.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.lblTApagar.BackColor = System.Drawing.SystemColors.Window
        Me.lblTApagar.BorderColor = System.Drawing.Color.Red
        Me.lblTApagar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTApagar.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.lblTApagar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblTApagar.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.lblTApagar.Location = New System.Drawing.Point(523, 495)
        Me.lblTApagar.MaxLength = 888888
        Me.lblTApagar.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.lblTApagar.MEUDecimais = 2
        Me.lblTApagar.MEUFocusColor = System.Drawing.Color.Gold
        Me.lblTApagar.MEULostFocusColor = System.Drawing.Color.White
        Me.lblTApagar.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Marcar
        Me.lblTApagar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.lblTApagar.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.lblTApagar.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MoedaBrasileira
        Me.lblTApagar.Name = "lblTApagar"
        Me.lblTApagar.PassaFoco = Nothing
        Me.lblTApagar.Size = New System.Drawing.Size(101, 25)
        Me.lblTApagar.SizeHeight = 25
        Me.lblTApagar.TabIndex = 78120
        Me.lblTApagar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblTApagar.UF = Nothing
        Me.lblTApagar.WaterMarkColor = System.Drawing.Color.Silver
        Me.lblTApagar.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.lblTApagar.WaterMarkText = "0,00"
        '
        'txtAPrazo
        '
        Me.txtAPrazo.ArrowColor = System.Drawing.Color.Yellow
        Me.txtAPrazo.ArrowPersonalized = False
        Me.txtAPrazo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtAPrazo.BackColor = System.Drawing.SystemColors.Window
        Me.txtAPrazo.BorderColor = System.Drawing.Color.Red
        Me.txtAPrazo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAPrazo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAPrazo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAPrazo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAPrazo.Location = New System.Drawing.Point(309, 495)
        Me.txtAPrazo.MaxLength = 888888
        Me.txtAPrazo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtAPrazo.MEUDecimais = 2
        Me.txtAPrazo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAPrazo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAPrazo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Marcar
        Me.txtAPrazo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtAPrazo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtAPrazo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MoedaBrasileira
        Me.txtAPrazo.Name = "txtAPrazo"
        Me.txtAPrazo.PassaFoco = Nothing
        Me.txtAPrazo.Size = New System.Drawing.Size(101, 25)
        Me.txtAPrazo.SizeHeight = 25
        Me.txtAPrazo.TabIndex = 78116
        Me.txtAPrazo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAPrazo.UF = Nothing
        Me.txtAPrazo.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtAPrazo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtAPrazo.WaterMarkText = "0,00"
        '
        'txtAcres
        '
        Me.txtAcres.ArrowColor = System.Drawing.Color.Yellow
        Me.txtAcres.ArrowPersonalized = False
        Me.txtAcres.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtAcres.BackColor = System.Drawing.SystemColors.Window
        Me.txtAcres.BorderColor = System.Drawing.Color.Red
        Me.txtAcres.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAcres.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAcres.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAcres.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAcres.Location = New System.Drawing.Point(114, 495)
        Me.txtAcres.MaxLength = 888888
        Me.txtAcres.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtAcres.MEUDecimais = 2
        Me.txtAcres.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAcres.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAcres.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Marcar
        Me.txtAcres.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtAcres.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtAcres.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MoedaBrasileira
        Me.txtAcres.Name = "txtAcres"
        Me.txtAcres.PassaFoco = Nothing
        Me.txtAcres.Size = New System.Drawing.Size(101, 25)
        Me.txtAcres.SizeHeight = 25
        Me.txtAcres.TabIndex = 78114
        Me.txtAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAcres.UF = Nothing
        Me.txtAcres.Visible = False
        Me.txtAcres.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtAcres.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtAcres.WaterMarkText = "0,00"
        '
        'txtTotal
        '
        Me.txtTotal.ArrowColor = System.Drawing.Color.Yellow
        Me.txtTotal.ArrowPersonalized = False
        Me.txtTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtTotal.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotal.BorderColor = System.Drawing.Color.Red
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtTotal.Location = New System.Drawing.Point(7, 495)
        Me.txtTotal.MaxLength = 888888
        Me.txtTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtTotal.MEUDecimais = 2
        Me.txtTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Marcar
        Me.txtTotal.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MoedaBrasileira
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.PassaFoco = Nothing
        Me.txtTotal.Size = New System.Drawing.Size(101, 25)
        Me.txtTotal.SizeHeight = 25
        Me.txtTotal.TabIndex = 78112
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTotal.UF = Nothing
        Me.txtTotal.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtTotal.WaterMarkText = "0,00"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 588)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(631, 28)
        Me.SolarPanel1.TabIndex = 77949
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(280, 7)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
        Me.lblUsuario.Visible = False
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(631, 42)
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
        Me.NsLabel1.Text = "Opções de Parcelamento"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(574, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'CheckBox3
        '
        Me.CheckBox3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.CheckBox3.Location = New System.Drawing.Point(188, 523)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(115, 34)
        Me.CheckBox3.TabIndex = 78181
        Me.CheckBox3.Text = "Impedir Arredondamento "
        '
        'Documento
        '
        Me.Documento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Documento.DataPropertyName = "Documento"
        Me.Documento.HeaderText = "Documento"
        Me.Documento.Name = "Documento"
        '
        'Parcela
        '
        Me.Parcela.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Parcela.DataPropertyName = "Parcela"
        DataGridViewCellStyle2.Format = "000"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Parcela.DefaultCellStyle = DataGridViewCellStyle2
        Me.Parcela.HeaderText = "Parcela"
        Me.Parcela.Name = "Parcela"
        Me.Parcela.ReadOnly = True
        Me.Parcela.Width = 62
        '
        'Dias
        '
        Me.Dias.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Dias.DataPropertyName = "Dias"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "000"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Dias.DefaultCellStyle = DataGridViewCellStyle3
        Me.Dias.HeaderText = "Dias"
        Me.Dias.Name = "Dias"
        Me.Dias.Width = 40
        '
        'Vencimento
        '
        Me.Vencimento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Vencimento.DataPropertyName = "Vencimento"
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Vencimento.DefaultCellStyle = DataGridViewCellStyle6
        Me.Vencimento.HeaderText = "Vencimento"
        Me.Vencimento.Name = "Vencimento"
        Me.Vencimento.Width = 92
        '
        'Valor
        '
        Me.Valor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0,00"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle7
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.Width = 130
        '
        'Tipo
        '
        Me.Tipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Tipo.DataPropertyName = "Tipo"
        DataGridViewCellStyle8.NullValue = "Crediário"
        Me.Tipo.DefaultCellStyle = DataGridViewCellStyle8
        Me.Tipo.HeaderText = "Escolha"
        Me.Tipo.Items.AddRange(New Object() {"Dinheiro", "Transf.Bancária", "Cheque", "Boleto ", "Cartão de Crédito", "Cartão de Débito", "Crediário", "Duplicata", "Contrato"})
        Me.Tipo.Name = "Tipo"
        '
        'frmRecebimento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(631, 616)
        Me.Controls.Add(Me.btnValor)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblAviso)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.txtAVista)
        Me.Controls.Add(Me.lblALancar)
        Me.Controls.Add(Me.txtDoc)
        Me.Controls.Add(Me.mskDEmis)
        Me.Controls.Add(Me.lblTApagar)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtAPrazo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtAcres)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.txtLiteral)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ngGroupCOI)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.dgParcelas)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmRecebimento"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Forma de Recebimento"
        CType(Me.picCalc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgParcelas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ngGroupCOI.ResumeLayout(False)
        Me.ngGroupCOI.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
