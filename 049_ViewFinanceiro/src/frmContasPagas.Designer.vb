Partial Class frmContasPagas
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContasPagas))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblMa = New System.Windows.Forms.Label()
        Me.txtObs = New Solar.Core.SolarTextBox_()
        Me.btnCancelarItem = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.dvDocumentos = New System.Windows.Forms.DataGridView()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.SolarTextBox1 = New Solar.Core.SolarTextBox_()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.txtExceto = New Solar.Core.SolarTextBox_()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.picInfoCoi = New System.Windows.Forms.PictureBox()
        Me.cboFiltrar = New Solar.Core.SolarComboBox_()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboFiltrarTipo = New Solar.Core.SolarComboBox_()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboTipo = New Solar.Core.SolarComboBox_()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cboSutuacao = New Solar.Core.SolarComboBox_()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.txtDC = New Solar.Core.SolarTextBox_()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTJ = New Solar.Core.SolarTextBox_()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.txtRecebido = New Solar.Core.SolarTextBox_()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTotal = New Solar.Core.SolarTextBox_()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtVA = New Solar.Core.SolarTextBox_()
        Me.txtVH = New Solar.Core.SolarTextBox_()
        Me.txtVC = New Solar.Core.SolarTextBox_()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.crFim3 = New crFim()
        Me.crFim2 = New crFim()
        Me.crFim1 = New crFim()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVenc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.atraso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Juro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.estornar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.estornarb = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.sinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CBco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NBCo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel3.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LineShape4
        '
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 423
        Me.LineShape4.X2 = 425
        Me.LineShape4.Y1 = -6
        Me.LineShape4.Y2 = 106
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 82
        Me.LineShape3.X2 = 82
        Me.LineShape3.Y1 = 1
        Me.LineShape3.Y2 = 103
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 207
        Me.LineShape2.X2 = 209
        Me.LineShape2.Y1 = 0
        Me.LineShape2.Y2 = 112
        '
        'lblMa
        '
        Me.lblMa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMa.ForeColor = System.Drawing.Color.White
        Me.lblMa.Location = New System.Drawing.Point(8, 3)
        Me.lblMa.Name = "lblMa"
        Me.lblMa.Size = New System.Drawing.Size(202, 22)
        Me.lblMa.TabIndex = 78229
        Me.lblMa.Text = "Média de Atraso >>>. 0 Dias"
        Me.lblMa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblMa, "Valores NEGATIVOS indica que não foram recebidos contas com Atraso." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtObs
        '
        Me.txtObs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs.ArrowPersonalized = False
        Me.txtObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtObs.BackColor = System.Drawing.Color.Snow
        Me.txtObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtObs.Location = New System.Drawing.Point(5, 651)
        Me.txtObs.MaxLength = 888888
        Me.txtObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtObs.MEUDecimais = 2
        Me.txtObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtObs.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.GRD_OBS
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.PassaFoco = Nothing
        Me.txtObs.Size = New System.Drawing.Size(1014, 55)
        Me.txtObs.SizeHeight = 25
        Me.txtObs.TabIndex = 78216
        Me.ToolTip1.SetToolTip(Me.txtObs, "Se tem alguma Observação para incluir neste lançamento este é o local correto par" &
        "a Incluir ela." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.txtObs.UF = Nothing
        Me.txtObs.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Automatica
        Me.txtObs.WaterMarkText = "Este campo é Opcional"
        '
        'btnCancelarItem
        '
        Me.btnCancelarItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelarItem.BackColor = System.Drawing.Color.Red
        Me.btnCancelarItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelarItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelarItem.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnCancelarItem.ForeColor = System.Drawing.Color.White
        Me.btnCancelarItem.Image = CType(resources.GetObject("btnCancelarItem.Image"), System.Drawing.Image)
        Me.btnCancelarItem.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelarItem.Location = New System.Drawing.Point(1025, 650)
        Me.btnCancelarItem.Name = "btnCancelarItem"
        Me.btnCancelarItem.Size = New System.Drawing.Size(199, 57)
        Me.btnCancelarItem.TabIndex = 78224
        Me.btnCancelarItem.Text = "Excluir Selecionado"
        Me.btnCancelarItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnCancelarItem, "Clique neste Botão para Excluir Selecionado")
        Me.btnCancelarItem.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Image = Global.View.Financeiro.My.Resources.Resources.refresh32branco
        Me.Button9.Location = New System.Drawing.Point(931, 3)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(46, 62)
        Me.Button9.TabIndex = 78299
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button9, "Atualizar Consulta")
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button13.BackColor = System.Drawing.Color.Green
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.White
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(843, 3)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(82, 61)
        Me.Button13.TabIndex = 78306
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button13, "Exportar Relação acima para Excel")
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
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
        Me.dvDocumentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TDoc, Me.Doc, Me.Origem1, Me.DMov, Me.DEmis, Me.DVenc, Me.atraso, Me.Valor, Me.Pago, Me.Juro, Me.iDesc, Me.Desc, Me.CConta, Me.NConta, Me.CClifor, Me.NClifor, Me.estornar, Me.estornarb, Me.sinal, Me.ID, Me.CBco, Me.NBCo, Me.CCor})
        Me.dvDocumentos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dvDocumentos.EnableHeadersVisualStyles = False
        Me.dvDocumentos.GridColor = System.Drawing.Color.White
        Me.dvDocumentos.Location = New System.Drawing.Point(3, 158)
        Me.dvDocumentos.MultiSelect = False
        Me.dvDocumentos.Name = "dvDocumentos"
        Me.dvDocumentos.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dvDocumentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dvDocumentos.Size = New System.Drawing.Size(1224, 465)
        Me.dvDocumentos.TabIndex = 78015
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1230, 788)
        Me.ShapeContainer1.TabIndex = 78016
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 0
        Me.LineShape1.X2 = 1239
        Me.LineShape1.Y1 = 154
        Me.LineShape1.Y2 = 154
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 670)
        Me.lblLeft.TabIndex = 78178
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label12.Location = New System.Drawing.Point(1226, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(4, 670)
        Me.Label12.TabIndex = 78179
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
        Me.lblMensagem.Location = New System.Drawing.Point(89, 201)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(1025, 405)
        Me.lblMensagem.TabIndex = 78017
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'SolarPanel3
        '
        Me.SolarPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.Controls.Add(Me.Button13)
        Me.SolarPanel3.Controls.Add(Me.Button9)
        Me.SolarPanel3.Controls.Add(Me.Button1)
        Me.SolarPanel3.Controls.Add(Me.CheckBox1)
        Me.SolarPanel3.Controls.Add(Me.SolarTextBox1)
        Me.SolarPanel3.Controls.Add(Me.PictureBox6)
        Me.SolarPanel3.Controls.Add(Me.txtExceto)
        Me.SolarPanel3.Controls.Add(Me.txtParametro)
        Me.SolarPanel3.Controls.Add(Me.Label17)
        Me.SolarPanel3.Controls.Add(Me.picInfoCoi)
        Me.SolarPanel3.Controls.Add(Me.cboFiltrar)
        Me.SolarPanel3.Controls.Add(Me.Label7)
        Me.SolarPanel3.Controls.Add(Me.cboFiltrarTipo)
        Me.SolarPanel3.Controls.Add(Me.Label1)
        Me.SolarPanel3.Controls.Add(Me.cboTipo)
        Me.SolarPanel3.Controls.Add(Me.Label15)
        Me.SolarPanel3.Controls.Add(Me.cboSutuacao)
        Me.SolarPanel3.Controls.Add(Me.Label16)
        Me.SolarPanel3.Controls.Add(Me.PictureBox2)
        Me.SolarPanel3.Controls.Add(Me.dtFim)
        Me.SolarPanel3.Controls.Add(Me.Label4)
        Me.SolarPanel3.Controls.Add(Me.Label3)
        Me.SolarPanel3.Controls.Add(Me.dtInicio)
        Me.SolarPanel3.Controls.Add(Me.ShapeContainer2)
        Me.SolarPanel3.Location = New System.Drawing.Point(0, 42)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(1230, 107)
        Me.SolarPanel3.TabIndex = 78014
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.SystemColors.Highlight
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = Global.View.Financeiro.My.Resources.Resources.printerBranco16
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(983, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(235, 62)
        Me.Button1.TabIndex = 78157
        Me.Button1.Text = "Clique aqui para Imprimir a relação ABAIXO."
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.CheckBox1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox1.Location = New System.Drawing.Point(727, 37)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(19, 28)
        Me.CheckBox1.TabIndex = 78154
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'SolarTextBox1
        '
        Me.SolarTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarTextBox1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox1.ArrowPersonalized = False
        Me.SolarTextBox1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.SolarTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.SolarTextBox1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.SolarTextBox1.Location = New System.Drawing.Point(928, 76)
        Me.SolarTextBox1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.SolarTextBox1.MEUDecimais = 2
        Me.SolarTextBox1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.SolarTextBox1.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.SolarTextBox1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.SolarTextBox1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.GRD_Texto
        Me.SolarTextBox1.Name = "SolarTextBox1"
        Me.SolarTextBox1.PassaFoco = Nothing
        Me.SolarTextBox1.Size = New System.Drawing.Size(290, 27)
        Me.SolarTextBox1.SizeHeight = 25
        Me.SolarTextBox1.TabIndex = 78148
        Me.SolarTextBox1.UF = Nothing
        Me.SolarTextBox1.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarTextBox1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Automatica
        Me.SolarTextBox1.WaterMarkText = "Buscar no Resultado"
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(891, 76)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(31, 26)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 78153
        Me.PictureBox6.TabStop = False
        '
        'txtExceto
        '
        Me.txtExceto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExceto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtExceto.ArrowPersonalized = False
        Me.txtExceto.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtExceto.BackColor = System.Drawing.SystemColors.Window
        Me.txtExceto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtExceto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExceto.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtExceto.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtExceto.Location = New System.Drawing.Point(663, 76)
        Me.txtExceto.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtExceto.MEUDecimais = 2
        Me.txtExceto.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtExceto.MEULostFocusColor = System.Drawing.Color.White
        Me.txtExceto.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtExceto.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtExceto.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtExceto.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.GRD_Texto
        Me.txtExceto.Name = "txtExceto"
        Me.txtExceto.PassaFoco = Nothing
        Me.txtExceto.Size = New System.Drawing.Size(222, 27)
        Me.txtExceto.SizeHeight = 25
        Me.txtExceto.TabIndex = 78152
        Me.txtExceto.UF = Nothing
        Me.txtExceto.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtExceto.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Automatica
        Me.txtExceto.WaterMarkText = "Remover nomes que contenham"
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtParametro.Location = New System.Drawing.Point(436, 76)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.GRD_Texto
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(184, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Automatica
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label17.Location = New System.Drawing.Point(433, 55)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(141, 16)
        Me.Label17.TabIndex = 78142
        Me.Label17.Text = "Critério para Busca"
        '
        'picInfoCoi
        '
        Me.picInfoCoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInfoCoi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfoCoi.Image = CType(resources.GetObject("picInfoCoi.Image"), System.Drawing.Image)
        Me.picInfoCoi.Location = New System.Drawing.Point(626, 76)
        Me.picInfoCoi.Name = "picInfoCoi"
        Me.picInfoCoi.Size = New System.Drawing.Size(31, 26)
        Me.picInfoCoi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInfoCoi.TabIndex = 78150
        Me.picInfoCoi.TabStop = False
        '
        'cboFiltrar
        '
        Me.cboFiltrar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltrar.ArrowPersonalized = False
        Me.cboFiltrar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Down
        Me.cboFiltrar.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboFiltrar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboFiltrar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltrar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Default
        Me.cboFiltrar.FormattingEnabled = True
        Me.cboFiltrar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltrar.ItemHeight = 17
        Me.cboFiltrar.Items.AddRange(New Object() {"Nome do Fornecedor", "Código do Fornecedor", "CPF/CNPJ do Fornecedor", "I.E do Fornecedor", "Conta Gerencial", "Nosso Número (Boleto)", "Documento Interno", "Saldo", "Valor"})
        Me.cboFiltrar.Location = New System.Drawing.Point(436, 21)
        Me.cboFiltrar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueia
        Me.cboFiltrar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboFiltrar.MEUWatermark = "Opcional"
        Me.cboFiltrar.Name = "cboFiltrar"
        Me.cboFiltrar.PassaFoco = Nothing
        Me.cboFiltrar.Size = New System.Drawing.Size(258, 25)
        Me.cboFiltrar.SizeHeight = 25
        Me.cboFiltrar.TabIndex = 78142
        Me.cboFiltrar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NãoExibir
        Me.cboFiltrar.WaterMarkText = "Opcional"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label7.Location = New System.Drawing.Point(433, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 16)
        Me.Label7.TabIndex = 78143
        Me.Label7.Text = "Filtrar por"
        '
        'cboFiltrarTipo
        '
        Me.cboFiltrarTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltrarTipo.ArrowPersonalized = False
        Me.cboFiltrarTipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Down
        Me.cboFiltrarTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboFiltrarTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltrarTipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboFiltrarTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrarTipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltrarTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Default
        Me.cboFiltrarTipo.FormattingEnabled = True
        Me.cboFiltrarTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltrarTipo.ItemHeight = 17
        Me.cboFiltrarTipo.Items.AddRange(New Object() {"Vencimento", "Movimento", "Emissão"})
        Me.cboFiltrarTipo.Location = New System.Drawing.Point(219, 21)
        Me.cboFiltrarTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueia
        Me.cboFiltrarTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrarTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrarTipo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboFiltrarTipo.MEUWatermark = "Opcional"
        Me.cboFiltrarTipo.Name = "cboFiltrarTipo"
        Me.cboFiltrarTipo.PassaFoco = Nothing
        Me.cboFiltrarTipo.Size = New System.Drawing.Size(191, 25)
        Me.cboFiltrarTipo.SizeHeight = 25
        Me.cboFiltrarTipo.TabIndex = 78140
        Me.cboFiltrarTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrarTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NãoExibir
        Me.cboFiltrarTipo.WaterMarkText = "Opcional"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(216, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 16)
        Me.Label1.TabIndex = 78141
        Me.Label1.Text = "Trazer por .."
        '
        'cboTipo
        '
        Me.cboTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipo.ArrowPersonalized = False
        Me.cboTipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Down
        Me.cboTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Default
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo.ItemHeight = 17
        Me.cboTipo.Items.AddRange(New Object() {"", "DIN", "BCO", "CHQ", "CCD", "BOL", "CAR", "DUP", "OUT"})
        Me.cboTipo.Location = New System.Drawing.Point(219, 78)
        Me.cboTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueia
        Me.cboTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboTipo.MEUWatermark = "Opcional"
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.PassaFoco = Nothing
        Me.cboTipo.Size = New System.Drawing.Size(47, 25)
        Me.cboTipo.SizeHeight = 25
        Me.cboTipo.TabIndex = 78068
        Me.cboTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NãoExibir
        Me.cboTipo.WaterMarkText = "Opcional"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label15.Location = New System.Drawing.Point(216, 58)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 16)
        Me.Label15.TabIndex = 78134
        Me.Label15.Text = "Tipo"
        '
        'cboSutuacao
        '
        Me.cboSutuacao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboSutuacao.ArrowPersonalized = False
        Me.cboSutuacao.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Down
        Me.cboSutuacao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboSutuacao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboSutuacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSutuacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSutuacao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboSutuacao.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Default
        Me.cboSutuacao.FormattingEnabled = True
        Me.cboSutuacao.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboSutuacao.ItemHeight = 17
        Me.cboSutuacao.Items.AddRange(New Object() {"Todas", "Pagas com Atraso", "Pagas em Dia", "Pagas Antecipado"})
        Me.cboSutuacao.Location = New System.Drawing.Point(272, 78)
        Me.cboSutuacao.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueia
        Me.cboSutuacao.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboSutuacao.MEULostFocusColor = System.Drawing.Color.White
        Me.cboSutuacao.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboSutuacao.MEUWatermark = "Opcional"
        Me.cboSutuacao.Name = "cboSutuacao"
        Me.cboSutuacao.PassaFoco = Nothing
        Me.cboSutuacao.Size = New System.Drawing.Size(138, 25)
        Me.cboSutuacao.SizeHeight = 25
        Me.cboSutuacao.TabIndex = 78135
        Me.cboSutuacao.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboSutuacao.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NãoExibir
        Me.cboSutuacao.WaterMarkText = "Opcional"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label16.Location = New System.Drawing.Point(269, 58)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 16)
        Me.Label16.TabIndex = 78136
        Me.Label16.Text = "Situação"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = Global.View.Financeiro.My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(80, 105)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Down
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Default
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(87, 78)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 77976
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(86, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 16)
        Me.Label4.TabIndex = 78133
        Me.Label4.Text = "O Período ..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(84, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 16)
        Me.Label3.TabIndex = 78128
        Me.Label3.Text = "Que estejam entre.."
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Down
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Default
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(87, 47)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 77975
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3, Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(1230, 107)
        Me.ShapeContainer2.TabIndex = 78139
        Me.ShapeContainer2.TabStop = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.txtDC)
        Me.SolarPanel1.Controls.Add(Me.Label8)
        Me.SolarPanel1.Controls.Add(Me.txtTJ)
        Me.SolarPanel1.Controls.Add(Me.Label5)
        Me.SolarPanel1.Controls.Add(Me.lblMa)
        Me.SolarPanel1.Controls.Add(Me.lblResult)
        Me.SolarPanel1.Controls.Add(Me.txtRecebido)
        Me.SolarPanel1.Controls.Add(Me.Label6)
        Me.SolarPanel1.Controls.Add(Me.txtTotal)
        Me.SolarPanel1.Controls.Add(Me.Label2)
        Me.SolarPanel1.Controls.Add(Me.txtVA)
        Me.SolarPanel1.Controls.Add(Me.txtVH)
        Me.SolarPanel1.Controls.Add(Me.txtVC)
        Me.SolarPanel1.Controls.Add(Me.Label11)
        Me.SolarPanel1.Controls.Add(Me.Label10)
        Me.SolarPanel1.Controls.Add(Me.Label9)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 712)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1230, 76)
        Me.SolarPanel1.TabIndex = 77955
        '
        'txtDC
        '
        Me.txtDC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDC.ArrowPersonalized = False
        Me.txtDC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtDC.BackColor = System.Drawing.Color.Yellow
        Me.txtDC.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtDC.Location = New System.Drawing.Point(388, 48)
        Me.txtDC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtDC.MEUDecimais = 2
        Me.txtDC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtDC.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtDC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtDC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.GRD_Número
        Me.txtDC.Name = "txtDC"
        Me.txtDC.PassaFoco = Nothing
        Me.txtDC.Size = New System.Drawing.Size(110, 25)
        Me.txtDC.SizeHeight = 25
        Me.txtDC.TabIndex = 78232
        Me.txtDC.Text = "0,00"
        Me.txtDC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDC.UF = Nothing
        Me.txtDC.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Automatica
        Me.txtDC.WaterMarkText = "Obrigatório"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(385, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 16)
        Me.Label8.TabIndex = 78233
        Me.Label8.Text = "Descontos"
        '
        'txtTJ
        '
        Me.txtTJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTJ.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTJ.ArrowPersonalized = False
        Me.txtTJ.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtTJ.BackColor = System.Drawing.Color.DarkOrange
        Me.txtTJ.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTJ.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTJ.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtTJ.Location = New System.Drawing.Point(272, 48)
        Me.txtTJ.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtTJ.MEUDecimais = 2
        Me.txtTJ.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTJ.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTJ.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtTJ.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtTJ.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtTJ.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.GRD_Número
        Me.txtTJ.Name = "txtTJ"
        Me.txtTJ.PassaFoco = Nothing
        Me.txtTJ.Size = New System.Drawing.Size(110, 25)
        Me.txtTJ.SizeHeight = 25
        Me.txtTJ.TabIndex = 78230
        Me.txtTJ.Text = "0,00"
        Me.txtTJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTJ.UF = Nothing
        Me.txtTJ.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTJ.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Automatica
        Me.txtTJ.WaterMarkText = "Obrigatório"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(269, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 16)
        Me.Label5.TabIndex = 78231
        Me.Label5.Text = "Juros"
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.White
        Me.lblResult.Location = New System.Drawing.Point(941, 28)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(273, 23)
        Me.lblResult.TabIndex = 78147
        Me.lblResult.Text = "Registros Encontrados.."
        Me.lblResult.Visible = False
        '
        'txtRecebido
        '
        Me.txtRecebido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRecebido.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRecebido.ArrowPersonalized = False
        Me.txtRecebido.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtRecebido.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtRecebido.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRecebido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecebido.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRecebido.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtRecebido.Location = New System.Drawing.Point(140, 48)
        Me.txtRecebido.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtRecebido.MEUDecimais = 2
        Me.txtRecebido.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRecebido.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRecebido.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtRecebido.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtRecebido.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtRecebido.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.GRD_Número
        Me.txtRecebido.Name = "txtRecebido"
        Me.txtRecebido.PassaFoco = Nothing
        Me.txtRecebido.Size = New System.Drawing.Size(126, 25)
        Me.txtRecebido.SizeHeight = 25
        Me.txtRecebido.TabIndex = 78158
        Me.txtRecebido.Text = "0,00"
        Me.txtRecebido.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRecebido.UF = Nothing
        Me.txtRecebido.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtRecebido.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Automatica
        Me.txtRecebido.WaterMarkText = "Obrigatório"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(137, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 16)
        Me.Label6.TabIndex = 78159
        Me.Label6.Text = "Pago"
        '
        'txtTotal
        '
        Me.txtTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotal.ArrowPersonalized = False
        Me.txtTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtTotal.BackColor = System.Drawing.Color.Snow
        Me.txtTotal.BorderColor = System.Drawing.Color.Olive
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtTotal.Location = New System.Drawing.Point(8, 47)
        Me.txtTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtTotal.MEUDecimais = 2
        Me.txtTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtTotal.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.GRD_Número
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.PassaFoco = Nothing
        Me.txtTotal.Size = New System.Drawing.Size(126, 25)
        Me.txtTotal.SizeHeight = 25
        Me.txtTotal.TabIndex = 78133
        Me.txtTotal.Text = "0,00"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTotal.UF = Nothing
        Me.txtTotal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Automatica
        Me.txtTotal.WaterMarkText = "Obrigatório"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(5, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 16)
        Me.Label2.TabIndex = 78156
        Me.Label2.Text = "Total"
        '
        'txtVA
        '
        Me.txtVA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVA.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVA.ArrowPersonalized = False
        Me.txtVA.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtVA.BackColor = System.Drawing.Color.LightGreen
        Me.txtVA.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtVA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVA.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtVA.Location = New System.Drawing.Point(681, 47)
        Me.txtVA.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtVA.MEUDecimais = 2
        Me.txtVA.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVA.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVA.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtVA.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtVA.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVA.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.GRD_Número
        Me.txtVA.Name = "txtVA"
        Me.txtVA.PassaFoco = Nothing
        Me.txtVA.Size = New System.Drawing.Size(126, 25)
        Me.txtVA.SizeHeight = 25
        Me.txtVA.TabIndex = 78155
        Me.txtVA.Text = "0,00"
        Me.txtVA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVA.UF = Nothing
        Me.txtVA.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtVA.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Automatica
        Me.txtVA.WaterMarkText = "Obrigatório"
        '
        'txtVH
        '
        Me.txtVH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVH.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVH.ArrowPersonalized = False
        Me.txtVH.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtVH.BackColor = System.Drawing.Color.Gold
        Me.txtVH.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtVH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVH.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVH.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtVH.Location = New System.Drawing.Point(813, 47)
        Me.txtVH.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtVH.MEUDecimais = 2
        Me.txtVH.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVH.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVH.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtVH.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtVH.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVH.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.GRD_Número
        Me.txtVH.Name = "txtVH"
        Me.txtVH.PassaFoco = Nothing
        Me.txtVH.Size = New System.Drawing.Size(126, 25)
        Me.txtVH.SizeHeight = 25
        Me.txtVH.TabIndex = 78135
        Me.txtVH.Text = "0,00"
        Me.txtVH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVH.UF = Nothing
        Me.txtVH.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtVH.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Automatica
        Me.txtVH.WaterMarkText = "Obrigatório"
        '
        'txtVC
        '
        Me.txtVC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVC.ArrowPersonalized = False
        Me.txtVC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtVC.BackColor = System.Drawing.Color.Red
        Me.txtVC.BorderColor = System.Drawing.Color.Red
        Me.txtVC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtVC.ForeColor = System.Drawing.Color.White
        Me.txtVC.Location = New System.Drawing.Point(560, 47)
        Me.txtVC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtVC.MEUDecimais = 2
        Me.txtVC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtVC.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtVC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.GRD_Número
        Me.txtVC.Name = "txtVC"
        Me.txtVC.PassaFoco = Nothing
        Me.txtVC.Size = New System.Drawing.Size(115, 25)
        Me.txtVC.SizeHeight = 25
        Me.txtVC.TabIndex = 78137
        Me.txtVC.Text = "0,00"
        Me.txtVC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVC.UF = Nothing
        Me.txtVC.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtVC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Automatica
        Me.txtVC.WaterMarkText = "Obrigatório"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(810, 31)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 13)
        Me.Label11.TabIndex = 78154
        Me.Label11.Text = "Paga Antecipado"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(678, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 13)
        Me.Label10.TabIndex = 78152
        Me.Label10.Text = "Paga em Dia"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(557, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 13)
        Me.Label9.TabIndex = 78150
        Me.Label9.Text = "Paga com Atraso"
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(942, 55)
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
        Me.lblVersao.Location = New System.Drawing.Point(12, 51)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1230, 42)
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
        Me.NsLabel1.Text = "Contas Pagas"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1173, 9)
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
        Me.PictureBox1.Image = Global.View.Financeiro.My.Resources.Resources.contasPagas128Branco
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'crFim3
        '
        Me.crFim3.FileName = "rassdk://C:\Users\pc\AppData\Local\Temp\temp_bdf21250-685a-4a1b-b3fa-164ace79dffd.r" &
    "pt"
        '
        'crFim2
        '
        Me.crFim2.FileName = "rassdk://C:\Users\pc\AppData\Local\Temp\temp_6645ffd6-461f-4073-8501-fd0528c186a5.r" &
    "pt"
        '
        'crFim1
        '
        Me.crFim1.FileName = "rassdk://C:\Users\pc\AppData\Local\Temp\temp_e52ef733-633d-4e7b-9939-29ad53dbc963.r" &
    "pt"
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(5, 626)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(1227, 20)
        Me.Label20.TabIndex = 78217
        Me.Label20.Text = "Observações"
        '
        'TDoc
        '
        Me.TDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TDoc.DataPropertyName = "TDoc"
        Me.TDoc.HeaderText = "Tipo"
        Me.TDoc.Name = "TDoc"
        Me.TDoc.ReadOnly = True
        Me.TDoc.Width = 50
        '
        'Doc
        '
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Documento"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        Me.Doc.Width = 120
        '
        'Origem1
        '
        Me.Origem1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Origem1.DataPropertyName = "Origem1"
        Me.Origem1.HeaderText = "Origem"
        Me.Origem1.Name = "Origem1"
        Me.Origem1.ReadOnly = True
        Me.Origem1.Width = 120
        '
        'DMov
        '
        Me.DMov.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DMov.DataPropertyName = "DMov"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DMov.DefaultCellStyle = DataGridViewCellStyle2
        Me.DMov.HeaderText = "Movimento"
        Me.DMov.Name = "DMov"
        Me.DMov.ReadOnly = True
        Me.DMov.Width = 90
        '
        'DEmis
        '
        Me.DEmis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmis.DataPropertyName = "DEmis"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DEmis.DefaultCellStyle = DataGridViewCellStyle3
        Me.DEmis.HeaderText = "Emissão"
        Me.DEmis.Name = "DEmis"
        Me.DEmis.ReadOnly = True
        Me.DEmis.Width = 90
        '
        'DVenc
        '
        Me.DVenc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DVenc.DataPropertyName = "DVenc"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DVenc.DefaultCellStyle = DataGridViewCellStyle4
        Me.DVenc.HeaderText = "Vencimento"
        Me.DVenc.Name = "DVenc"
        Me.DVenc.ReadOnly = True
        '
        'atraso
        '
        Me.atraso.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.atraso.DataPropertyName = "atraso"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.atraso.DefaultCellStyle = DataGridViewCellStyle5
        Me.atraso.HeaderText = "Atraso"
        Me.atraso.Name = "atraso"
        Me.atraso.ReadOnly = True
        Me.atraso.Width = 50
        '
        'Valor
        '
        Me.Valor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "n2"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle7
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 110
        '
        'Pago
        '
        Me.Pago.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Pago.DataPropertyName = "Pago"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "n2"
        Me.Pago.DefaultCellStyle = DataGridViewCellStyle8
        Me.Pago.HeaderText = "Pago"
        Me.Pago.Name = "Pago"
        Me.Pago.ReadOnly = True
        Me.Pago.Width = 110
        '
        'Juro
        '
        Me.Juro.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Juro.DataPropertyName = "Juro"
        Me.Juro.HeaderText = "Juro"
        Me.Juro.Name = "Juro"
        Me.Juro.ReadOnly = True
        Me.Juro.Visible = False
        Me.Juro.Width = 5
        '
        'iDesc
        '
        Me.iDesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.iDesc.DataPropertyName = "iDesc"
        Me.iDesc.HeaderText = "iDesc"
        Me.iDesc.Name = "iDesc"
        Me.iDesc.ReadOnly = True
        Me.iDesc.Visible = False
        Me.iDesc.Width = 5
        '
        'Desc
        '
        Me.Desc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Desc.DataPropertyName = "Desc"
        Me.Desc.HeaderText = "Desc"
        Me.Desc.Name = "Desc"
        Me.Desc.ReadOnly = True
        Me.Desc.Visible = False
        Me.Desc.Width = 5
        '
        'CConta
        '
        Me.CConta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CConta.DataPropertyName = "CConta"
        Me.CConta.HeaderText = "Conta"
        Me.CConta.Name = "CConta"
        Me.CConta.ReadOnly = True
        Me.CConta.Width = 70
        '
        'NConta
        '
        Me.NConta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NConta.DataPropertyName = "NConta"
        Me.NConta.HeaderText = "Descrição"
        Me.NConta.Name = "NConta"
        Me.NConta.ReadOnly = True
        Me.NConta.Visible = False
        '
        'CClifor
        '
        Me.CClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CClifor.DataPropertyName = "CClifor"
        Me.CClifor.HeaderText = "Código"
        Me.CClifor.Name = "CClifor"
        Me.CClifor.ReadOnly = True
        Me.CClifor.Width = 70
        '
        'NClifor
        '
        Me.NClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NClifor.DataPropertyName = "NClifor"
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.NClifor.DefaultCellStyle = DataGridViewCellStyle9
        Me.NClifor.HeaderText = "Nome"
        Me.NClifor.Name = "NClifor"
        Me.NClifor.ReadOnly = True
        '
        'estornar
        '
        Me.estornar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.estornar.DataPropertyName = "estornar"
        Me.estornar.HeaderText = "Marcar"
        Me.estornar.Name = "estornar"
        Me.estornar.ReadOnly = True
        Me.estornar.Width = 50
        '
        'estornarb
        '
        Me.estornarb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.estornarb.DataPropertyName = "estornarb"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.estornarb.DefaultCellStyle = DataGridViewCellStyle10
        Me.estornarb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.estornarb.HeaderText = "#"
        Me.estornarb.Name = "estornarb"
        Me.estornarb.ReadOnly = True
        Me.estornarb.Text = "Estornar"
        Me.estornarb.ToolTipText = "Se clicar neste botão iniciará o processo de estorno da conta paga."
        Me.estornarb.UseColumnTextForButtonValue = True
        Me.estornarb.Width = 90
        '
        'sinal
        '
        Me.sinal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.sinal.DataPropertyName = "sinal"
        Me.sinal.HeaderText = ""
        Me.sinal.Name = "sinal"
        Me.sinal.ReadOnly = True
        Me.sinal.Width = 18
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 42
        '
        'CBco
        '
        Me.CBco.DataPropertyName = "CBco"
        Me.CBco.HeaderText = "CBco"
        Me.CBco.Name = "CBco"
        Me.CBco.ReadOnly = True
        Me.CBco.Visible = False
        Me.CBco.Width = 57
        '
        'NBCo
        '
        Me.NBCo.DataPropertyName = "NBCo"
        Me.NBCo.HeaderText = "NBCo"
        Me.NBCo.Name = "NBCo"
        Me.NBCo.ReadOnly = True
        Me.NBCo.Visible = False
        Me.NBCo.Width = 59
        '
        'CCor
        '
        Me.CCor.DataPropertyName = "CCor"
        Me.CCor.HeaderText = "CCor"
        Me.CCor.Name = "CCor"
        Me.CCor.ReadOnly = True
        Me.CCor.Visible = False
        Me.CCor.Width = 54
        '
        'frmContasPagas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1230, 788)
        Me.Controls.Add(Me.btnCancelarItem)
        Me.Controls.Add(Me.txtObs)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.dvDocumentos)
        Me.Controls.Add(Me.SolarPanel3)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmContasPagas"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contas Pagas"
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel3.ResumeLayout(False)
        Me.SolarPanel3.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
