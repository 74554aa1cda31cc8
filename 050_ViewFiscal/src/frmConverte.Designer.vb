Partial Class frmConverte
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConverte))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkMostrat = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtFisico_ = New Solar.Core.SolarTextBox_()
        Me.txtFiscal_ = New Solar.Core.SolarTextBox_()
        Me.txtTotalSel = New Solar.Core.SolarTextBox_()
        Me.txtTotal = New Solar.Core.SolarTextBox_()
        Me.SolarTextBox1 = New Solar.Core.SolarTextBox_()
        Me.cboSituacao = New Solar.Core.SolarComboBox_()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.cbotipo = New Solar.Core.SolarComboBox_()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.dvDocumentos = New System.Windows.Forms.DataGridView()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.buceta = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Conv = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Converter = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Marcado = New System.Windows.Forms.DataGridViewImageColumn()
        Me.CLocal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CVend = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvProdutos = New System.Windows.Forms.DataGridView()
        Me.CProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qCOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Baixar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Retirado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUnCom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.deletar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.concluido = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PFISICO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PFISCAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblSelecionados = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblResultProdutos = New System.Windows.Forms.Label()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChromeCheckbox1 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.lblMensagemProdutos = New System.Windows.Forms.Button()
        Me.piCheck = New System.Windows.Forms.PictureBox()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.Pb2 = New Solar.Core.ProgressbarWithPercentage()
        Me.Pb = New Solar.Core.ProgressbarWithPercentage()
        Me.vTotProd = New Solar.Core.SolarTextBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblAguarde = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox1.SuspendLayout()
        CType(Me.piCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkMostrat
        '
        Me.chkMostrat.AutoSize = True
        Me.chkMostrat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMostrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMostrat.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkMostrat.Location = New System.Drawing.Point(315, 135)
        Me.chkMostrat.Name = "chkMostrat"
        Me.chkMostrat.Size = New System.Drawing.Size(205, 29)
        Me.chkMostrat.TabIndex = 78181
        Me.chkMostrat.Text = "Manter Produtos"
        Me.ToolTip1.SetToolTip(Me.chkMostrat, "Se marcado , mesmo que escolha outro tipo de documento, os itens dos documentos a" & _
        "nteriormente selecionados serão mantidos na conversão.")
        Me.chkMostrat.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.AutoSize = True
        Me.Button2.BackColor = System.Drawing.Color.LightGray
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.Button2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(848, 436)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.TabIndex = 78185
        Me.Button2.Text = "&Todos os Produtos"
        Me.ToolTip1.SetToolTip(Me.Button2, resources.GetString("Button2.ToolTip"))
        Me.Button2.UseVisualStyleBackColor = False
        '
        'txtFisico_
        '
        Me.txtFisico_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFisico_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFisico_.ArrowPersonalized = False
        Me.txtFisico_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.both
        Me.txtFisico_.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFisico_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFisico_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFisico_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFisico_.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtFisico_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtFisico_.ForeColor = System.Drawing.Color.Black
        Me.txtFisico_.Location = New System.Drawing.Point(387, 709)
        Me.txtFisico_.MaxLength = 8
        Me.txtFisico_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtFisico_.MEUDecimais = 2
        Me.txtFisico_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFisico_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFisico_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFisico_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFisico_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFisico_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.valor
        Me.txtFisico_.Name = "txtFisico_"
        Me.txtFisico_.PassaFoco = Nothing
        Me.txtFisico_.Size = New System.Drawing.Size(90, 25)
        Me.txtFisico_.SizeHeight = 25
        Me.txtFisico_.TabIndex = 78116
        Me.txtFisico_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtFisico_, "Disponível de Estoque Físico")
        Me.txtFisico_.UF = Nothing
        Me.txtFisico_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFisico_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtFisico_.WaterMarkText = ""
        '
        'txtFiscal_
        '
        Me.txtFiscal_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFiscal_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFiscal_.ArrowPersonalized = False
        Me.txtFiscal_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.both
        Me.txtFiscal_.BackColor = System.Drawing.Color.DarkGreen
        Me.txtFiscal_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFiscal_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiscal_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiscal_.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtFiscal_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtFiscal_.ForeColor = System.Drawing.Color.White
        Me.txtFiscal_.Location = New System.Drawing.Point(531, 709)
        Me.txtFiscal_.MaxLength = 8
        Me.txtFiscal_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtFiscal_.MEUDecimais = 2
        Me.txtFiscal_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFiscal_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFiscal_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFiscal_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFiscal_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFiscal_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.valor
        Me.txtFiscal_.Name = "txtFiscal_"
        Me.txtFiscal_.PassaFoco = Nothing
        Me.txtFiscal_.Size = New System.Drawing.Size(90, 25)
        Me.txtFiscal_.SizeHeight = 25
        Me.txtFiscal_.TabIndex = 78114
        Me.txtFiscal_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtFiscal_, "Disponível de Estoque Fiscal")
        Me.txtFiscal_.UF = Nothing
        Me.txtFiscal_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFiscal_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtFiscal_.WaterMarkText = ""
        '
        'txtTotalSel
        '
        Me.txtTotalSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalSel.ArrowColor = System.Drawing.Color.Yellow
        Me.txtTotalSel.ArrowPersonalized = False
        Me.txtTotalSel.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.both
        Me.txtTotalSel.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalSel.BorderColor = System.Drawing.Color.Navy
        Me.txtTotalSel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalSel.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotalSel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTotalSel.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtTotalSel.Location = New System.Drawing.Point(893, 141)
        Me.txtTotalSel.MaxLength = 888888
        Me.txtTotalSel.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtTotalSel.MEUDecimais = 2
        Me.txtTotalSel.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotalSel.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotalSel.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTotalSel.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTotalSel.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTotalSel.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.valor
        Me.txtTotalSel.Name = "txtTotalSel"
        Me.txtTotalSel.PassaFoco = Nothing
        Me.txtTotalSel.Size = New System.Drawing.Size(91, 25)
        Me.txtTotalSel.SizeHeight = 25
        Me.txtTotalSel.TabIndex = 78063
        Me.txtTotalSel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalSel, "Total das Operações de Saída Selecionadas")
        Me.txtTotalSel.UF = Nothing
        Me.txtTotalSel.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotalSel.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtTotalSel.WaterMarkText = "0,00"
        '
        'txtTotal
        '
        Me.txtTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotal.ArrowColor = System.Drawing.Color.Yellow
        Me.txtTotal.ArrowPersonalized = False
        Me.txtTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.both
        Me.txtTotal.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotal.BorderColor = System.Drawing.Color.Navy
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtTotal.Location = New System.Drawing.Point(1075, 141)
        Me.txtTotal.MaxLength = 888888
        Me.txtTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtTotal.MEUDecimais = 2
        Me.txtTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTotal.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.valor
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.PassaFoco = Nothing
        Me.txtTotal.Size = New System.Drawing.Size(91, 25)
        Me.txtTotal.SizeHeight = 25
        Me.txtTotal.TabIndex = 78061
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotal, "Total Geral do Peróido / Parâmetros")
        Me.txtTotal.UF = Nothing
        Me.txtTotal.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtTotal.WaterMarkText = "0,00"
        '
        'SolarTextBox1
        '
        Me.SolarTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarTextBox1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox1.ArrowPersonalized = False
        Me.SolarTextBox1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.both
        Me.SolarTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SolarTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.SolarTextBox1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.SolarTextBox1.Location = New System.Drawing.Point(981, 49)
        Me.SolarTextBox1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.SolarTextBox1.MEUDecimais = 2
        Me.SolarTextBox1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.SolarTextBox1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.SolarTextBox1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.SolarTextBox1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.todos
        Me.SolarTextBox1.Name = "SolarTextBox1"
        Me.SolarTextBox1.PassaFoco = Me.cboSituacao
        Me.SolarTextBox1.Size = New System.Drawing.Size(179, 27)
        Me.SolarTextBox1.SizeHeight = 25
        Me.SolarTextBox1.TabIndex = 78004
        Me.ToolTip1.SetToolTip(Me.SolarTextBox1, "Você pode Filtrar Documentos específicos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "E o sistema tentará localizar no GRID abaixo os docume" & _
        "ntos para que " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "você selecione ele caso desejar.")
        Me.SolarTextBox1.UF = Nothing
        Me.SolarTextBox1.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarTextBox1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.SolarTextBox1.WaterMarkText = "Documento Específico"
        '
        'cboSituacao
        '
        Me.cboSituacao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboSituacao.ArrowPersonalized = False
        Me.cboSituacao.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.both
        Me.cboSituacao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboSituacao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSituacao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboSituacao.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Regular
        Me.cboSituacao.FormattingEnabled = True
        Me.cboSituacao.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboSituacao.ItemHeight = 17
        Me.cboSituacao.Items.AddRange(New Object() {"Todos", "Convertidos", "A Converter"})
        Me.cboSituacao.Location = New System.Drawing.Point(261, 51)
        Me.cboSituacao.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboSituacao.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboSituacao.MEULostFocusColor = System.Drawing.Color.White
        Me.cboSituacao.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboSituacao.MEUWatermark = "Opcional"
        Me.cboSituacao.Name = "cboSituacao"
        Me.cboSituacao.PassaFoco = Me.dtFim
        Me.cboSituacao.Size = New System.Drawing.Size(157, 25)
        Me.cboSituacao.SizeHeight = 25
        Me.cboSituacao.TabIndex = 77997
        Me.ToolTip1.SetToolTip(Me.cboSituacao, "Se optado por TODOS, o sistema irá trazer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Convertidos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A Converter")
        Me.cboSituacao.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboSituacao.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.AutoDrop
        Me.cboSituacao.WaterMarkText = "Opcional"
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.both
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Regular
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(546, 50)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 77999
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.both
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtParametro.Location = New System.Drawing.Point(669, 49)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.todos
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Me.SolarTextBox1
        Me.txtParametro.Size = New System.Drawing.Size(306, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 78002
        Me.ToolTip1.SetToolTip(Me.txtParametro, "Se Deixar em Branco " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O Sistema Trará TODOS os documentos de acordo com os outros Filtros Selecio" & _
        "nados.")
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtParametro.WaterMarkText = "Informe o Nome da Pessoa  "
        '
        'cbotipo
        '
        Me.cbotipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbotipo.ArrowPersonalized = False
        Me.cbotipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.both
        Me.cbotipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbotipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbotipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cbotipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Regular
        Me.cbotipo.FormattingEnabled = True
        Me.cbotipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbotipo.ItemHeight = 17
        Me.cbotipo.Items.AddRange(New Object() {"Todos", "Ordem de Serviço (Fechada)", "Ordem de Serviço (Aberta)", "Pedido de Venda", "Orçamento / Proposta"})
        Me.cbotipo.Location = New System.Drawing.Point(7, 51)
        Me.cbotipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cbotipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbotipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cbotipo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cbotipo.MEUWatermark = "Opcional"
        Me.cbotipo.Name = "cbotipo"
        Me.cbotipo.PassaFoco = Me.cboSituacao
        Me.cbotipo.Size = New System.Drawing.Size(248, 25)
        Me.cbotipo.SizeHeight = 25
        Me.cbotipo.TabIndex = 77995
        Me.ToolTip1.SetToolTip(Me.cbotipo, "Se optado por TODOS, o sistema irá trazer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ordem de Ser" & _
        "viço (Fechada)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pedido de Venda" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orçamento / Proposta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "exceto" & _
        " Ordem de Serviço (Aberta)")
        Me.cbotipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbotipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.AutoDrop
        Me.cbotipo.WaterMarkText = "Opcional"
        '
        'NsControlButton2
        '
        Me.NsControlButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco1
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
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78130
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'dvDocumentos
        '
        Me.dvDocumentos.AllowUserToAddRows = False
        Me.dvDocumentos.AllowUserToDeleteRows = False
        Me.dvDocumentos.AllowUserToResizeRows = False
        Me.dvDocumentos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dvDocumentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dvDocumentos.BackgroundColor = System.Drawing.Color.White
        Me.dvDocumentos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dvDocumentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dvDocumentos.ColumnHeadersHeight = 31
        Me.dvDocumentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Doc, Me.DEmis, Me.CClifor, Me.NClifor, Me.VDoc, Me.buceta, Me.Conv, Me.Converter, Me.Marcado, Me.CLocal, Me.Status, Me.CVend, Me.Obs})
        Me.dvDocumentos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvDocumentos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dvDocumentos.EnableHeadersVisualStyles = False
        Me.dvDocumentos.GridColor = System.Drawing.Color.White
        Me.dvDocumentos.Location = New System.Drawing.Point(0, 174)
        Me.dvDocumentos.Name = "dvDocumentos"
        Me.dvDocumentos.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dvDocumentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvDocumentos.Size = New System.Drawing.Size(1176, 253)
        Me.dvDocumentos.TabIndex = 77999
        '
        'Doc
        '
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Documento"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        '
        'DEmis
        '
        Me.DEmis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmis.DataPropertyName = "DEmis"
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DEmis.DefaultCellStyle = DataGridViewCellStyle4
        Me.DEmis.HeaderText = "Emissão"
        Me.DEmis.Name = "DEmis"
        Me.DEmis.ReadOnly = True
        '
        'CClifor
        '
        Me.CClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CClifor.DataPropertyName = "CClifor"
        DataGridViewCellStyle5.Format = "00000"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.CClifor.DefaultCellStyle = DataGridViewCellStyle5
        Me.CClifor.HeaderText = "Código"
        Me.CClifor.Name = "CClifor"
        Me.CClifor.ReadOnly = True
        Me.CClifor.Width = 70
        '
        'NClifor
        '
        Me.NClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NClifor.DataPropertyName = "NClifor"
        Me.NClifor.HeaderText = "Pessoa"
        Me.NClifor.Name = "NClifor"
        Me.NClifor.ReadOnly = True
        '
        'VDoc
        '
        Me.VDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VDoc.DataPropertyName = "VDoc"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.VDoc.DefaultCellStyle = DataGridViewCellStyle6
        Me.VDoc.HeaderText = "Valor"
        Me.VDoc.Name = "VDoc"
        Me.VDoc.ReadOnly = True
        Me.VDoc.Width = 120
        '
        'buceta
        '
        Me.buceta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.buceta.DataPropertyName = "buceta"
        Me.buceta.HeaderText = "#"
        Me.buceta.Name = "buceta"
        Me.buceta.ReadOnly = True
        Me.buceta.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.buceta.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.buceta.Visible = False
        Me.buceta.Width = 40
        '
        'Conv
        '
        Me.Conv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Conv.DataPropertyName = "Conv"
        Me.Conv.HeaderText = "#"
        Me.Conv.Image = My.Resources.Resources.converterVermelho16
        Me.Conv.Name = "Conv"
        Me.Conv.ReadOnly = True
        Me.Conv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Conv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Conv.Visible = False
        Me.Conv.Width = 40
        '
        'Converter
        '
        Me.Converter.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Converter.DataPropertyName = "Converter"
        Me.Converter.HeaderText = "Marcar"
        Me.Converter.Name = "Converter"
        Me.Converter.ReadOnly = True
        Me.Converter.Width = 80
        '
        'Marcado
        '
        Me.Marcado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Marcado.DataPropertyName = "Marcado"
        Me.Marcado.HeaderText = "#"
        Me.Marcado.Image = My.Resources.Resources.uncheck
        Me.Marcado.Name = "Marcado"
        Me.Marcado.ReadOnly = True
        Me.Marcado.Visible = False
        Me.Marcado.Width = 40
        '
        'CLocal
        '
        Me.CLocal.DataPropertyName = "CLocal"
        Me.CLocal.HeaderText = "CLocal"
        Me.CLocal.Name = "CLocal"
        Me.CLocal.ReadOnly = True
        Me.CLocal.Visible = False
        Me.CLocal.Width = 83
        '
        'Status
        '
        Me.Status.DataPropertyName = "Status"
        Me.Status.HeaderText = "StatusI"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.Visible = False
        Me.Status.Width = 80
        '
        'CVend
        '
        Me.CVend.DataPropertyName = "CVend"
        Me.CVend.HeaderText = "CVend"
        Me.CVend.Name = "CVend"
        Me.CVend.ReadOnly = True
        Me.CVend.Visible = False
        Me.CVend.Width = 81
        '
        'Obs
        '
        Me.Obs.DataPropertyName = "Obs"
        Me.Obs.HeaderText = "Obs"
        Me.Obs.Name = "Obs"
        Me.Obs.ReadOnly = True
        Me.Obs.Visible = False
        Me.Obs.Width = 62
        '
        'dgvProdutos
        '
        Me.dgvProdutos.AllowUserToAddRows = False
        Me.dgvProdutos.AllowUserToDeleteRows = False
        Me.dgvProdutos.AllowUserToResizeRows = False
        Me.dgvProdutos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvProdutos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvProdutos.BackgroundColor = System.Drawing.Color.White
        Me.dgvProdutos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvProdutos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvProdutos.ColumnHeadersHeight = 39
        Me.dgvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CProd, Me.Ref, Me.NProd, Me.UN, Me.qCOM, Me.Baixar, Me.Retirado, Me.Saldo, Me.vUnCom, Me.vDesc, Me.vProd, Me.deletar, Me.Documento, Me.concluido, Me.id, Me.PFISICO, Me.PFISCAL, Me.MI})
        Me.dgvProdutos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProdutos.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvProdutos.EnableHeadersVisualStyles = False
        Me.dgvProdutos.GridColor = System.Drawing.Color.White
        Me.dgvProdutos.Location = New System.Drawing.Point(0, 467)
        Me.dgvProdutos.Name = "dgvProdutos"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvProdutos.Size = New System.Drawing.Size(1176, 229)
        Me.dgvProdutos.TabIndex = 78010
        '
        'CProd
        '
        Me.CProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProd.DataPropertyName = "CProd"
        DataGridViewCellStyle10.Format = "00000"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.CProd.DefaultCellStyle = DataGridViewCellStyle10
        Me.CProd.HeaderText = "Código"
        Me.CProd.Name = "CProd"
        Me.CProd.ReadOnly = True
        Me.CProd.Width = 80
        '
        'Ref
        '
        Me.Ref.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ref.DataPropertyName = "Ref"
        Me.Ref.HeaderText = "Referência"
        Me.Ref.Name = "Ref"
        Me.Ref.ReadOnly = True
        '
        'NProd
        '
        Me.NProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NProd.DataPropertyName = "NProd"
        Me.NProd.HeaderText = "Descrição do Produto"
        Me.NProd.Name = "NProd"
        Me.NProd.ReadOnly = True
        '
        'UN
        '
        Me.UN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UN.DataPropertyName = "UN"
        Me.UN.HeaderText = "UN"
        Me.UN.Name = "UN"
        Me.UN.ReadOnly = True
        Me.UN.ToolTipText = "Unidade de Medida"
        Me.UN.Width = 40
        '
        'qCOM
        '
        Me.qCOM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.qCOM.DataPropertyName = "Quant"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N4"
        Me.qCOM.DefaultCellStyle = DataGridViewCellStyle11
        Me.qCOM.HeaderText = "Quantidade"
        Me.qCOM.Name = "qCOM"
        Me.qCOM.ReadOnly = True
        '
        'Baixar
        '
        Me.Baixar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Baixar.DataPropertyName = "Baixar"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0,00"
        Me.Baixar.DefaultCellStyle = DataGridViewCellStyle12
        Me.Baixar.HeaderText = "Converter"
        Me.Baixar.Name = "Baixar"
        '
        'Retirado
        '
        Me.Retirado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Retirado.DataPropertyName = "Retirado"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0,00"
        Me.Retirado.DefaultCellStyle = DataGridViewCellStyle13
        Me.Retirado.HeaderText = "Convertido"
        Me.Retirado.Name = "Retirado"
        Me.Retirado.ReadOnly = True
        '
        'Saldo
        '
        Me.Saldo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = "0,00"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle14
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        '
        'vUnCom
        '
        Me.vUnCom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vUnCom.DataPropertyName = "VUn1"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N10"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.vUnCom.DefaultCellStyle = DataGridViewCellStyle15
        Me.vUnCom.HeaderText = "Valor"
        Me.vUnCom.Name = "vUnCom"
        Me.vUnCom.ReadOnly = True
        Me.vUnCom.ToolTipText = "Informar o valor unitário de comercialização do produto"
        Me.vUnCom.Width = 120
        '
        'vDesc
        '
        Me.vDesc.DataPropertyName = "ADesc"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0,00"
        Me.vDesc.DefaultCellStyle = DataGridViewCellStyle16
        Me.vDesc.HeaderText = "Desconto"
        Me.vDesc.Name = "vDesc"
        Me.vDesc.ReadOnly = True
        Me.vDesc.Width = 99
        '
        'vProd
        '
        Me.vProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vProd.DataPropertyName = "VTot"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        Me.vProd.DefaultCellStyle = DataGridViewCellStyle17
        Me.vProd.HeaderText = "Total"
        Me.vProd.Name = "vProd"
        Me.vProd.ReadOnly = True
        Me.vProd.Width = 120
        '
        'deletar
        '
        Me.deletar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.deletar.DataPropertyName = "deletar"
        Me.deletar.HeaderText = "#"
        Me.deletar.Image = My.Resources.Resources.lixeira16Preto
        Me.deletar.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.deletar.Name = "deletar"
        Me.deletar.ToolTipText = "Deletar Produto Desta Linha"
        Me.deletar.Width = 40
        '
        'Documento
        '
        Me.Documento.DataPropertyName = "Doc"
        Me.Documento.HeaderText = "Documento"
        Me.Documento.Name = "Documento"
        Me.Documento.Visible = False
        Me.Documento.Width = 113
        '
        'concluido
        '
        Me.concluido.DataPropertyName = "Desab"
        Me.concluido.HeaderText = "desab"
        Me.concluido.Name = "concluido"
        Me.concluido.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.concluido.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.concluido.Visible = False
        Me.concluido.Width = 77
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.Visible = False
        Me.id.Width = 46
        '
        'PFISICO
        '
        Me.PFISICO.DataPropertyName = "PFISICO"
        Me.PFISICO.HeaderText = "PFISICO"
        Me.PFISICO.Name = "PFISICO"
        Me.PFISICO.Visible = False
        Me.PFISICO.Width = 95
        '
        'PFISCAL
        '
        Me.PFISCAL.DataPropertyName = "PFISCAL"
        Me.PFISCAL.HeaderText = "PFISCAL"
        Me.PFISCAL.Name = "PFISCAL"
        Me.PFISCAL.Visible = False
        '
        'MI
        '
        Me.MI.DataPropertyName = "MI"
        Me.MI.HeaderText = "MI"
        Me.MI.Name = "MI"
        Me.MI.Visible = False
        Me.MI.Width = 49
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(988, 145)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(81, 19)
        Me.Label29.TabIndex = 78062
        Me.Label29.Text = "Total Geral :"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(766, 145)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 19)
        Me.Label7.TabIndex = 78064
        Me.Label7.Text = "Total Selecionado :"
        '
        'lblSelecionados
        '
        Me.lblSelecionados.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSelecionados.AutoSize = True
        Me.lblSelecionados.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelecionados.ForeColor = System.Drawing.Color.Navy
        Me.lblSelecionados.Location = New System.Drawing.Point(974, 443)
        Me.lblSelecionados.Name = "lblSelecionados"
        Me.lblSelecionados.Size = New System.Drawing.Size(117, 17)
        Me.lblSelecionados.TabIndex = 78069
        Me.lblSelecionados.Text = "Selecionado(s) : 0"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(5, 713)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(194, 17)
        Me.Label9.TabIndex = 78074
        Me.Label9.Text = "Total Produtos da Conversão :"
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnGravar.Location = New System.Drawing.Point(1050, 707)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(120, 30)
        Me.btnGravar.TabIndex = 78110
        Me.btnGravar.Text = "&Gravar"
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.AutoSize = True
        Me.Button1.BackColor = System.Drawing.Color.LightGray
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.Button1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(924, 707)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.TabIndex = 78112
        Me.Button1.Text = "&Desistir"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lblResultProdutos
        '
        Me.lblResultProdutos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResultProdutos.BackColor = System.Drawing.Color.White
        Me.lblResultProdutos.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResultProdutos.ForeColor = System.Drawing.Color.Navy
        Me.lblResultProdutos.Location = New System.Drawing.Point(663, 711)
        Me.lblResultProdutos.Name = "lblResultProdutos"
        Me.lblResultProdutos.Size = New System.Drawing.Size(242, 23)
        Me.lblResultProdutos.TabIndex = 78111
        Me.lblResultProdutos.Visible = False
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResult.BackColor = System.Drawing.Color.White
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.White
        Me.lblResult.Location = New System.Drawing.Point(726, 441)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(242, 23)
        Me.lblResult.TabIndex = 78002
        Me.lblResult.Text = "Registros Encontrados"
        Me.lblResult.Visible = False
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox1.Controls.Add(Me.ChromeCheckbox1)
        Me.NsGroupBox1.Controls.Add(Me.Label6)
        Me.NsGroupBox1.Controls.Add(Me.SolarTextBox1)
        Me.NsGroupBox1.Controls.Add(Me.Label5)
        Me.NsGroupBox1.Controls.Add(Me.txtParametro)
        Me.NsGroupBox1.Controls.Add(Me.dtFim)
        Me.NsGroupBox1.Controls.Add(Me.dtInicio)
        Me.NsGroupBox1.Controls.Add(Me.Label3)
        Me.NsGroupBox1.Controls.Add(Me.Label4)
        Me.NsGroupBox1.Controls.Add(Me.cboSituacao)
        Me.NsGroupBox1.Controls.Add(Me.Label2)
        Me.NsGroupBox1.Controls.Add(Me.cbotipo)
        Me.NsGroupBox1.Controls.Add(Me.Label1)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(3, 43)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(1167, 87)
        Me.NsGroupBox1.TabIndex = 77952
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Escolhas para Conversão"
        '
        'ChromeCheckbox1
        '
        Me.ChromeCheckbox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChromeCheckbox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ChromeCheckbox1.Location = New System.Drawing.Point(980, 15)
        Me.ChromeCheckbox1.Name = "ChromeCheckbox1"
        Me.ChromeCheckbox1.Size = New System.Drawing.Size(160, 17)
        Me.ChromeCheckbox1.TabIndex = 78006
        Me.ChromeCheckbox1.Text = "Mostrar Canceladas ?"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label6.Location = New System.Drawing.Point(977, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 19)
        Me.Label6.TabIndex = 78005
        Me.Label6.Text = "Encontrar Documento"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label5.Location = New System.Drawing.Point(665, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 19)
        Me.Label5.TabIndex = 78003
        Me.Label5.Text = "Em Nome da Pessoa"
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.both
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Regular
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(423, 50)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 77998
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(543, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 19)
        Me.Label3.TabIndex = 78001
        Me.Label3.Text = "e..."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label4.Location = New System.Drawing.Point(420, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 19)
        Me.Label4.TabIndex = 78000
        Me.Label4.Text = "Emitida entre"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(257, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 19)
        Me.Label2.TabIndex = 77996
        Me.Label2.Text = "Documentos na Situação"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(4, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(251, 19)
        Me.Label1.TabIndex = 77994
        Me.Label1.Text = "Qual o Tipo de Documento que Busca ?"
        '
        'LineShape5
        '
        Me.LineShape5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 0
        Me.LineShape5.X2 = 1178
        Me.LineShape5.Y1 = 168
        Me.LineShape5.Y2 = 168
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape2, Me.LineShape5})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1176, 768)
        Me.ShapeContainer1.TabIndex = 78117
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = -1
        Me.LineShape3.X2 = 1177
        Me.LineShape3.Y1 = 704
        Me.LineShape3.Y2 = 704
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -1
        Me.LineShape2.X2 = 1177
        Me.LineShape2.Y1 = 432
        Me.LineShape2.Y2 = 432
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 698)
        Me.lblLeft.TabIndex = 78177
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1172, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 698)
        Me.lblRight.TabIndex = 78178
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 14.75!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(5, 133)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(304, 32)
        Me.Label12.TabIndex = 78179
        Me.Label12.Text = "Documentos Localizados"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 14.75!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label8.Location = New System.Drawing.Point(5, 434)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(304, 32)
        Me.Label8.TabIndex = 78180
        Me.Label8.Text = "Produtos da Conversão"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(341, 711)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 19)
        Me.Label10.TabIndex = 78183
        Me.Label10.Text = "Físico"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(483, 711)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 19)
        Me.Label11.TabIndex = 78184
        Me.Label11.Text = "Fiscal"
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.DataPropertyName = "Conv"
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.uncheck
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewImageColumn1.Visible = False
        Me.DataGridViewImageColumn1.Width = 22
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn2.DataPropertyName = "Marcado"
        Me.DataGridViewImageColumn2.HeaderText = "#"
        Me.DataGridViewImageColumn2.Image = My.Resources.Resources.uncheck
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.Visible = False
        Me.DataGridViewImageColumn2.Width = 40
        '
        'DataGridViewImageColumn3
        '
        Me.DataGridViewImageColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn3.DataPropertyName = "deletar"
        Me.DataGridViewImageColumn3.HeaderText = "#"
        Me.DataGridViewImageColumn3.Image = My.Resources.Resources.lixeira16Preto
        Me.DataGridViewImageColumn3.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        Me.DataGridViewImageColumn3.ReadOnly = True
        Me.DataGridViewImageColumn3.ToolTipText = "Deletar Produto Desta Linha"
        Me.DataGridViewImageColumn3.Width = 40
        '
        'lblMensagemProdutos
        '
        Me.lblMensagemProdutos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemProdutos.BackColor = System.Drawing.Color.White
        Me.lblMensagemProdutos.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemProdutos.FlatAppearance.BorderSize = 0
        Me.lblMensagemProdutos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemProdutos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemProdutos.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemProdutos.Image = CType(resources.GetObject("lblMensagemProdutos.Image"), System.Drawing.Image)
        Me.lblMensagemProdutos.Location = New System.Drawing.Point(49, 514)
        Me.lblMensagemProdutos.Name = "lblMensagemProdutos"
        Me.lblMensagemProdutos.Size = New System.Drawing.Size(1069, 158)
        Me.lblMensagemProdutos.TabIndex = 78008
        Me.lblMensagemProdutos.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemProdutos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemProdutos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemProdutos.UseVisualStyleBackColor = False
        Me.lblMensagemProdutos.Visible = False
        '
        'piCheck
        '
        Me.piCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.piCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.piCheck.Image = My.Resources.Resources.uncheck
        Me.piCheck.Location = New System.Drawing.Point(691, 141)
        Me.piCheck.Name = "piCheck"
        Me.piCheck.Size = New System.Drawing.Size(37, 28)
        Me.piCheck.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.piCheck.TabIndex = 78011
        Me.piCheck.TabStop = False
        Me.piCheck.Tag = "nao"
        Me.piCheck.Visible = False
        '
        'lblMensagem
        '
        Me.lblMensagem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem.BackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderSize = 0
        Me.lblMensagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem.Image = CType(resources.GetObject("lblMensagem.Image"), System.Drawing.Image)
        Me.lblMensagem.Location = New System.Drawing.Point(47, 230)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(1069, 165)
        Me.lblMensagem.TabIndex = 78003
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'Pb2
        '
        Me.Pb2.Location = New System.Drawing.Point(320, 440)
        Me.Pb2.Name = "Pb2"
        Me.Pb2.OverlayTextColor = System.Drawing.Color.Black
        Me.Pb2.Percentage = 0R
        Me.Pb2.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pb2.PercentageVisible = False
        Me.Pb2.Size = New System.Drawing.Size(296, 24)
        Me.Pb2.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.Pb2.TabIndex = 78182
        Me.Pb2.TextColor = System.Drawing.Color.DimGray
        Me.Pb2.Visible = False
        '
        'Pb
        '
        Me.Pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pb.Location = New System.Drawing.Point(622, 440)
        Me.Pb.Name = "Pb"
        Me.Pb.OverlayTextColor = System.Drawing.Color.Black
        Me.Pb.Percentage = 0R
        Me.Pb.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pb.Size = New System.Drawing.Size(220, 24)
        Me.Pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pb.TabIndex = 78020
        Me.Pb.TextColor = System.Drawing.Color.DimGray
        Me.Pb.Visible = False
        '
        'vTotProd
        '
        Me.vTotProd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.vTotProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.vTotProd.ArrowPersonalized = False
        Me.vTotProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.both
        Me.vTotProd.BackColor = System.Drawing.SystemColors.Window
        Me.vTotProd.BorderColor = System.Drawing.Color.Green
        Me.vTotProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vTotProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.vTotProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.vTotProd.Location = New System.Drawing.Point(196, 709)
        Me.vTotProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.vTotProd.MEUDecimais = 2
        Me.vTotProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.vTotProd.MEULostFocusColor = System.Drawing.Color.White
        Me.vTotProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.vTotProd.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.vTotProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.vTotProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.todos
        Me.vTotProd.Name = "vTotProd"
        Me.vTotProd.PassaFoco = Nothing
        Me.vTotProd.Size = New System.Drawing.Size(128, 25)
        Me.vTotProd.SizeHeight = 25
        Me.vTotProd.TabIndex = 78075
        Me.vTotProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.vTotProd.UF = Nothing
        Me.vTotProd.WaterMarkColor = System.Drawing.Color.Silver
        Me.vTotProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.vTotProd.WaterMarkText = "0,00"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblAguarde)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 740)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1176, 28)
        Me.SolarPanel1.TabIndex = 77951
        '
        'lblAguarde
        '
        Me.lblAguarde.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAguarde.AutoSize = True
        Me.lblAguarde.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.lblAguarde.ForeColor = System.Drawing.Color.Yellow
        Me.lblAguarde.Location = New System.Drawing.Point(281, 4)
        Me.lblAguarde.Name = "lblAguarde"
        Me.lblAguarde.Size = New System.Drawing.Size(13, 19)
        Me.lblAguarde.TabIndex = 30
        Me.lblAguarde.Text = "."
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(825, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1176, 42)
        Me.SolarBarraMenu.TabIndex = 77950
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(681, 30)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Converter Documentos"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1119, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.ConverterBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmConverte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1176, 768)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Pb2)
        Me.Controls.Add(Me.Pb)
        Me.Controls.Add(Me.chkMostrat)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblMensagemProdutos)
        Me.Controls.Add(Me.txtFisico_)
        Me.Controls.Add(Me.txtFiscal_)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblResultProdutos)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.vTotProd)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblSelecionados)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTotalSel)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.piCheck)
        Me.Controls.Add(Me.dgvProdutos)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.dvDocumentos)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConverte"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Converter Documentos"
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        CType(Me.piCheck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
