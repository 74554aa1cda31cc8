<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmConsultaPDVNaoFiscal
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaPDVNaoFiscal))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCanceladas = New Solar.Core.SolarTextBox_()
        Me.txtTotalPeriodo = New Solar.Core.SolarTextBox_()
        Me.optNVendN = New System.Windows.Forms.RadioButton()
        Me.lblRegistros = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblMensagemProcessos = New System.Windows.Forms.Button()
        Me.dgNFProcessos = New System.Windows.Forms.DataGridView()
        Me.StatusNFeIMG = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Transmitir = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.VerSituacao = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Doc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocNFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusNFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CaminProt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDoc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SolarPanel8 = New Solar.Core.SolarPanel()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.SolarSeparator4 = New Solar.Core.SolarSeparator()
        Me.optNCli = New System.Windows.Forms.RadioButton()
        Me.optCCli = New System.Windows.Forms.RadioButton()
        Me.SolarPanel5 = New Solar.Core.SolarPanel()
        Me.optNVend = New System.Windows.Forms.RadioButton()
        Me.chkCancel = New System.Windows.Forms.CheckBox()
        Me.txtNVend_ = New Solar.Core.SolarTextBox_()
        Me.txtParametro1 = New Solar.Core.SolarTextBox_()
        Me.dtFim1 = New Solar.Core.SolarDataPicker_()
        Me.dtInicio1 = New Solar.Core.SolarDataPicker_()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.optDoc = New System.Windows.Forms.RadioButton()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.dgNFProcessos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel8.SuspendLayout()
        Me.SolarPanel5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1099, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 674)
        Me.lblRight.TabIndex = 78188
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 674)
        Me.lblLeft.TabIndex = 78187
        '
        'Timer1
        '
        '
        'txtCanceladas
        '
        Me.txtCanceladas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCanceladas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCanceladas.ArrowPersonalized = False
        Me.txtCanceladas.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.DefaultArrows
        Me.txtCanceladas.BackColor = System.Drawing.SystemColors.Window
        Me.txtCanceladas.BorderColor = System.Drawing.Color.Red
        Me.txtCanceladas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCanceladas.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCanceladas.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCanceladas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCanceladas.Location = New System.Drawing.Point(782, 686)
        Me.txtCanceladas.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.False
        Me.txtCanceladas.MEUDecimais = 2
        Me.txtCanceladas.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCanceladas.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCanceladas.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.True
        Me.txtCanceladas.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCanceladas.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCanceladas.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtCanceladas.Name = "txtCanceladas"
        Me.txtCanceladas.PassaFoco = Nothing
        Me.txtCanceladas.Size = New System.Drawing.Size(113, 27)
        Me.txtCanceladas.SizeHeight = 25
        Me.txtCanceladas.TabIndex = 78194
        Me.txtCanceladas.Text = "0,00"
        Me.txtCanceladas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCanceladas, "Soma TOTAL da coluna VALOR (CANCELADAS).")
        Me.txtCanceladas.UF = Nothing
        Me.txtCanceladas.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCanceladas.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Show
        Me.txtCanceladas.WaterMarkText = "0,00"
        '
        'txtTotalPeriodo
        '
        Me.txtTotalPeriodo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalPeriodo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotalPeriodo.ArrowPersonalized = False
        Me.txtTotalPeriodo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.DefaultArrows
        Me.txtTotalPeriodo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalPeriodo.BorderColor = System.Drawing.Color.MediumSeaGreen
        Me.txtTotalPeriodo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalPeriodo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtTotalPeriodo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtTotalPeriodo.ForeColor = System.Drawing.Color.Green
        Me.txtTotalPeriodo.Location = New System.Drawing.Point(978, 686)
        Me.txtTotalPeriodo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.False
        Me.txtTotalPeriodo.MEUDecimais = 2
        Me.txtTotalPeriodo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotalPeriodo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotalPeriodo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.True
        Me.txtTotalPeriodo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTotalPeriodo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTotalPeriodo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtTotalPeriodo.Name = "txtTotalPeriodo"
        Me.txtTotalPeriodo.PassaFoco = Nothing
        Me.txtTotalPeriodo.Size = New System.Drawing.Size(113, 27)
        Me.txtTotalPeriodo.SizeHeight = 25
        Me.txtTotalPeriodo.TabIndex = 78191
        Me.txtTotalPeriodo.Text = "0,00"
        Me.txtTotalPeriodo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalPeriodo, "Soma TOTAL da coluna VALOR.")
        Me.txtTotalPeriodo.UF = Nothing
        Me.txtTotalPeriodo.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotalPeriodo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Show
        Me.txtTotalPeriodo.WaterMarkText = "0,00"
        '
        'optNVendN
        '
        Me.optNVendN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNVendN.Checked = True
        Me.optNVendN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNVendN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNVendN.Location = New System.Drawing.Point(27, 7)
        Me.optNVendN.Name = "optNVendN"
        Me.optNVendN.Size = New System.Drawing.Size(18, 24)
        Me.optNVendN.TabIndex = 17
        Me.optNVendN.TabStop = True
        Me.ToolTip1.SetToolTip(Me.optNVendN, "Anula filtro de buscar apenas pelo vendedor")
        '
        'lblRegistros
        '
        Me.lblRegistros.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRegistros.BackColor = System.Drawing.Color.White
        Me.lblRegistros.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblRegistros.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblRegistros.Location = New System.Drawing.Point(10, 690)
        Me.lblRegistros.Name = "lblRegistros"
        Me.lblRegistros.Size = New System.Drawing.Size(421, 23)
        Me.lblRegistros.TabIndex = 78192
        Me.lblRegistros.Text = "Registros Encontrados : 0 "
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(707, 695)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 78193
        Me.Label3.Text = "Canceladas :"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(907, 695)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.TabIndex = 78190
        Me.Label7.Text = "Total Geral :"
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -29
        Me.LineShape1.X2 = 1132
        Me.LineShape1.Y1 = 140
        Me.LineShape1.Y2 = 140
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1103, 744)
        Me.ShapeContainer1.TabIndex = 78195
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -29
        Me.LineShape2.X2 = 1132
        Me.LineShape2.Y1 = 680
        Me.LineShape2.Y2 = 680
        '
        'lblMensagemProcessos
        '
        Me.lblMensagemProcessos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemProcessos.BackColor = System.Drawing.Color.White
        Me.lblMensagemProcessos.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemProcessos.FlatAppearance.BorderSize = 0
        Me.lblMensagemProcessos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemProcessos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemProcessos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemProcessos.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemProcessos.Image = CType(resources.GetObject("lblMensagemProcessos.Image"), System.Drawing.Image)
        Me.lblMensagemProcessos.Location = New System.Drawing.Point(73, 212)
        Me.lblMensagemProcessos.Name = "lblMensagemProcessos"
        Me.lblMensagemProcessos.Size = New System.Drawing.Size(943, 428)
        Me.lblMensagemProcessos.TabIndex = 78197
        Me.lblMensagemProcessos.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemProcessos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemProcessos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemProcessos.UseVisualStyleBackColor = False
        Me.lblMensagemProcessos.Visible = False
        '
        'dgNFProcessos
        '
        Me.dgNFProcessos.AllowUserToAddRows = False
        Me.dgNFProcessos.AllowUserToDeleteRows = False
        Me.dgNFProcessos.AllowUserToResizeRows = False
        Me.dgNFProcessos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgNFProcessos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgNFProcessos.BackgroundColor = System.Drawing.Color.White
        Me.dgNFProcessos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgNFProcessos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgNFProcessos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgNFProcessos.ColumnHeadersHeight = 41
        Me.dgNFProcessos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StatusNFeIMG, Me.Transmitir, Me.VerSituacao, Me.Doc1, Me.DataGridViewTextBoxColumn3, Me.CClifor1, Me.NClifor1, Me.DocNFe, Me.StatusNFe, Me.CaminProt, Me.NProt, Me.VDoc1})
        Me.dgNFProcessos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgNFProcessos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgNFProcessos.EnableHeadersVisualStyles = False
        Me.dgNFProcessos.GridColor = System.Drawing.Color.White
        Me.dgNFProcessos.Location = New System.Drawing.Point(6, 144)
        Me.dgNFProcessos.MultiSelect = False
        Me.dgNFProcessos.Name = "dgNFProcessos"
        Me.dgNFProcessos.ReadOnly = True
        Me.dgNFProcessos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgNFProcessos.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgNFProcessos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgNFProcessos.Size = New System.Drawing.Size(1091, 532)
        Me.dgNFProcessos.TabIndex = 78196
        '
        'StatusNFeIMG
        '
        Me.StatusNFeIMG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.StatusNFeIMG.DataPropertyName = "StatusNFeIMG"
        Me.StatusNFeIMG.HeaderText = "#"
        Me.StatusNFeIMG.Image = CType(resources.GetObject("StatusNFeIMG.Image"), System.Drawing.Image)
        Me.StatusNFeIMG.Name = "StatusNFeIMG"
        Me.StatusNFeIMG.ReadOnly = True
        Me.StatusNFeIMG.ToolTipText = "Posição da NF no Sistema"
        Me.StatusNFeIMG.Visible = False
        Me.StatusNFeIMG.Width = 23
        '
        'Transmitir
        '
        Me.Transmitir.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Transmitir.DataPropertyName = "Transmitir"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.Transmitir.DefaultCellStyle = DataGridViewCellStyle9
        Me.Transmitir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Transmitir.HeaderText = "#"
        Me.Transmitir.Name = "Transmitir"
        Me.Transmitir.ReadOnly = True
        Me.Transmitir.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Transmitir.Text = "Transmitir"
        Me.Transmitir.ToolTipText = "Transmitir NF"
        Me.Transmitir.UseColumnTextForButtonValue = True
        Me.Transmitir.Visible = False
        Me.Transmitir.Width = 90
        '
        'VerSituacao
        '
        Me.VerSituacao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VerSituacao.DataPropertyName = "VerSituacao"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.VerSituacao.DefaultCellStyle = DataGridViewCellStyle12
        Me.VerSituacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.VerSituacao.HeaderText = "#"
        Me.VerSituacao.Name = "VerSituacao"
        Me.VerSituacao.ReadOnly = True
        Me.VerSituacao.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VerSituacao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.VerSituacao.Text = "Situação NF"
        Me.VerSituacao.ToolTipText = "Ver Status da NF"
        Me.VerSituacao.UseColumnTextForButtonValue = True
        Me.VerSituacao.Visible = False
        Me.VerSituacao.Width = 90
        '
        'Doc1
        '
        Me.Doc1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc1.DataPropertyName = "Doc"
        Me.Doc1.HeaderText = "Documento"
        Me.Doc1.Name = "Doc1"
        Me.Doc1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "DEmis"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Emissão"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'CClifor1
        '
        Me.CClifor1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CClifor1.DataPropertyName = "CClifor"
        Me.CClifor1.HeaderText = "Código"
        Me.CClifor1.Name = "CClifor1"
        Me.CClifor1.ReadOnly = True
        Me.CClifor1.Width = 60
        '
        'NClifor1
        '
        Me.NClifor1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NClifor1.DataPropertyName = "NClifor"
        Me.NClifor1.HeaderText = "Nome da Pessoa"
        Me.NClifor1.Name = "NClifor1"
        Me.NClifor1.ReadOnly = True
        '
        'DocNFe
        '
        Me.DocNFe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DocNFe.DataPropertyName = "CHVNFE"
        Me.DocNFe.HeaderText = "Chave"
        Me.DocNFe.Name = "DocNFe"
        Me.DocNFe.ReadOnly = True
        Me.DocNFe.Visible = False
        '
        'StatusNFe
        '
        Me.StatusNFe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.StatusNFe.DataPropertyName = "StatusNFe"
        Me.StatusNFe.HeaderText = "Situação"
        Me.StatusNFe.Name = "StatusNFe"
        Me.StatusNFe.ReadOnly = True
        Me.StatusNFe.Visible = False
        '
        'CaminProt
        '
        Me.CaminProt.DataPropertyName = "CaminProt"
        Me.CaminProt.HeaderText = "CaminProt"
        Me.CaminProt.Name = "CaminProt"
        Me.CaminProt.ReadOnly = True
        Me.CaminProt.Visible = False
        Me.CaminProt.Width = 108
        '
        'NProt
        '
        Me.NProt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NProt.DataPropertyName = "NProt"
        Me.NProt.HeaderText = "Protocolo"
        Me.NProt.Name = "NProt"
        Me.NProt.ReadOnly = True
        Me.NProt.Visible = False
        Me.NProt.Width = 110
        '
        'VDoc1
        '
        Me.VDoc1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VDoc1.DataPropertyName = "VDoc"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        Me.VDoc1.DefaultCellStyle = DataGridViewCellStyle18
        Me.VDoc1.HeaderText = "Valor"
        Me.VDoc1.Name = "VDoc1"
        Me.VDoc1.ReadOnly = True
        Me.VDoc1.Width = 120
        '
        'SolarPanel8
        '
        Me.SolarPanel8.BackColor = System.Drawing.Color.White
        Me.SolarPanel8.Controls.Add(Me.SolarSeparator1)
        Me.SolarPanel8.Controls.Add(Me.SolarSeparator4)
        Me.SolarPanel8.Controls.Add(Me.optNCli)
        Me.SolarPanel8.Controls.Add(Me.optCCli)
        Me.SolarPanel8.Controls.Add(Me.SolarPanel5)
        Me.SolarPanel8.Controls.Add(Me.txtNVend_)
        Me.SolarPanel8.Controls.Add(Me.txtParametro1)
        Me.SolarPanel8.Controls.Add(Me.dtFim1)
        Me.SolarPanel8.Controls.Add(Me.dtInicio1)
        Me.SolarPanel8.Controls.Add(Me.Label48)
        Me.SolarPanel8.Controls.Add(Me.PictureBox4)
        Me.SolarPanel8.Controls.Add(Me.optDoc)
        Me.SolarPanel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarPanel8.Location = New System.Drawing.Point(4, 42)
        Me.SolarPanel8.Name = "SolarPanel8"
        Me.SolarPanel8.Size = New System.Drawing.Size(1095, 90)
        Me.SolarPanel8.TabIndex = 78189
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Arial", 55.0!)
        Me.SolarSeparator1.Location = New System.Drawing.Point(343, 3)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 84)
        Me.SolarSeparator1.TabIndex = 78133
        '
        'SolarSeparator4
        '
        Me.SolarSeparator4.AutoSize = True
        Me.SolarSeparator4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator4.Font = New System.Drawing.Font("Arial", 55.0!)
        Me.SolarSeparator4.Location = New System.Drawing.Point(224, 3)
        Me.SolarSeparator4.Name = "SolarSeparator4"
        Me.SolarSeparator4.Size = New System.Drawing.Size(2, 84)
        Me.SolarSeparator4.TabIndex = 78132
        '
        'optNCli
        '
        Me.optNCli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNCli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNCli.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNCli.Location = New System.Drawing.Point(227, 2)
        Me.optNCli.Name = "optNCli"
        Me.optNCli.Size = New System.Drawing.Size(118, 23)
        Me.optNCli.TabIndex = 78130
        Me.optNCli.Text = "Valor"
        '
        'optCCli
        '
        Me.optCCli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optCCli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCCli.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCCli.Location = New System.Drawing.Point(227, 31)
        Me.optCCli.Name = "optCCli"
        Me.optCCli.Size = New System.Drawing.Size(124, 23)
        Me.optCCli.TabIndex = 78129
        Me.optCCli.Text = "Nome da Pessoa"
        '
        'SolarPanel5
        '
        Me.SolarPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel5.BackColor = System.Drawing.Color.White
        Me.SolarPanel5.Controls.Add(Me.optNVend)
        Me.SolarPanel5.Controls.Add(Me.chkCancel)
        Me.SolarPanel5.Controls.Add(Me.optNVendN)
        Me.SolarPanel5.Location = New System.Drawing.Point(727, 6)
        Me.SolarPanel5.Name = "SolarPanel5"
        Me.SolarPanel5.Size = New System.Drawing.Size(360, 31)
        Me.SolarPanel5.TabIndex = 78128
        '
        'optNVend
        '
        Me.optNVend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNVend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNVend.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNVend.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNVend.Location = New System.Drawing.Point(42, 7)
        Me.optNVend.Name = "optNVend"
        Me.optNVend.Size = New System.Drawing.Size(157, 24)
        Me.optNVend.TabIndex = 16
        Me.optNVend.Text = "Somente do Vendedor.."
        '
        'chkCancel
        '
        Me.chkCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkCancel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCancel.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkCancel.Location = New System.Drawing.Point(208, 7)
        Me.chkCancel.Name = "chkCancel"
        Me.chkCancel.Size = New System.Drawing.Size(146, 24)
        Me.chkCancel.TabIndex = 19
        Me.chkCancel.Text = "Mostrar Cancelados  ?"
        '
        'txtNVend_
        '
        Me.txtNVend_.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNVend_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNVend_.ArrowPersonalized = False
        Me.txtNVend_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.DefaultArrows
        Me.txtNVend_.BackColor = System.Drawing.SystemColors.Window
        Me.txtNVend_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNVend_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNVend_.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtNVend_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtNVend_.Location = New System.Drawing.Point(934, 56)
        Me.txtNVend_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.True
        Me.txtNVend_.MEUDecimais = 2
        Me.txtNVend_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNVend_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNVend_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.True
        Me.txtNVend_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNVend_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNVend_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtNVend_.Name = "txtNVend_"
        Me.txtNVend_.PassaFoco = Nothing
        Me.txtNVend_.Size = New System.Drawing.Size(155, 27)
        Me.txtNVend_.SizeHeight = 25
        Me.txtNVend_.TabIndex = 78127
        Me.txtNVend_.UF = Nothing
        Me.txtNVend_.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNVend_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Show
        Me.txtNVend_.WaterMarkText = "Nome do Vendedor"
        '
        'txtParametro1
        '
        Me.txtParametro1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro1.ArrowPersonalized = False
        Me.txtParametro1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.DefaultArrows
        Me.txtParametro1.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtParametro1.Location = New System.Drawing.Point(351, 56)
        Me.txtParametro1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.True
        Me.txtParametro1.MEUDecimais = 2
        Me.txtParametro1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.True
        Me.txtParametro1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtParametro1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtParametro1.Name = "txtParametro1"
        Me.txtParametro1.PassaFoco = Nothing
        Me.txtParametro1.Size = New System.Drawing.Size(578, 27)
        Me.txtParametro1.SizeHeight = 25
        Me.txtParametro1.TabIndex = 78002
        Me.txtParametro1.UF = Nothing
        Me.txtParametro1.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Show
        Me.txtParametro1.WaterMarkText = "Digite o parâmetro para busca"
        '
        'dtFim1
        '
        Me.dtFim1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim1.ArrowPersonalized = False
        Me.dtFim1.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.DefaultArrows
        Me.dtFim1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim1.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFim1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim1.Location = New System.Drawing.Point(104, 60)
        Me.dtFim1.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim1.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim1.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.dtFim1.Name = "dtFim1"
        Me.dtFim1.Size = New System.Drawing.Size(117, 25)
        Me.dtFim1.SizeHeight = 25
        Me.dtFim1.TabIndex = 77998
        Me.dtFim1.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim1.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim1.WaterMarkText = "Opcional"
        '
        'dtInicio1
        '
        Me.dtInicio1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio1.ArrowPersonalized = False
        Me.dtInicio1.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.DefaultArrows
        Me.dtInicio1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio1.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtInicio1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio1.Location = New System.Drawing.Point(104, 25)
        Me.dtInicio1.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio1.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio1.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.dtInicio1.Name = "dtInicio1"
        Me.dtInicio1.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio1.SizeHeight = 25
        Me.dtInicio1.TabIndex = 77997
        Me.dtInicio1.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio1.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio1.WaterMarkText = "Opcional"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label48.Location = New System.Drawing.Point(101, 6)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(68, 13)
        Me.Label48.TabIndex = 77999
        Me.Label48.Text = "Emitida entre"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(96, 84)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 21
        Me.PictureBox4.TabStop = False
        '
        'optDoc
        '
        Me.optDoc.Checked = True
        Me.optDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDoc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDoc.Location = New System.Drawing.Point(227, 62)
        Me.optDoc.Name = "optDoc"
        Me.optDoc.Size = New System.Drawing.Size(100, 23)
        Me.optDoc.TabIndex = 78131
        Me.optDoc.TabStop = True
        Me.optDoc.Text = "Documento"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 716)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1103, 28)
        Me.SolarPanel1.TabIndex = 78186
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(752, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1103, 42)
        Me.SolarBarraMenu.TabIndex = 78185
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(460, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Pesquisar Venda não Fiscal"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1046, 9)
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
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco1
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
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78130
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.pesquisarBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmConsultaPDVNaoFiscal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1103, 744)
        Me.Controls.Add(Me.lblMensagemProcessos)
        Me.Controls.Add(Me.dgNFProcessos)
        Me.Controls.Add(Me.lblRegistros)
        Me.Controls.Add(Me.txtCanceladas)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTotalPeriodo)
        Me.Controls.Add(Me.SolarPanel8)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConsultaPDVNaoFiscal"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa Documento Não Fiscal"
        CType(Me.dgNFProcessos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel8.ResumeLayout(False)
        Me.SolarPanel8.PerformLayout()
        Me.SolarPanel5.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRight As Label
    Friend WithEvents lblLeft As Label
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As Label
    Private WithEvents lblVersao As Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As Button
    Friend WithEvents NsControlButton1 As Button
    Public WithEvents PictureBox1 As PictureBox
    Private WithEvents PictureBox4 As PictureBox
    Friend WithEvents Label48 As Label
    Friend WithEvents dtInicio1 As Solar.Core.SolarDataPicker_
    Friend WithEvents dtFim1 As Solar.Core.SolarDataPicker_
    Friend WithEvents txtParametro1 As Solar.Core.SolarTextBox_
    Friend WithEvents txtNVend_ As Solar.Core.SolarTextBox_
    Friend WithEvents SolarPanel5 As Solar.Core.SolarPanel
    Friend WithEvents optNVendN As RadioButton
    Friend WithEvents optNVend As RadioButton
    Friend WithEvents chkCancel As CheckBox
    Friend WithEvents SolarPanel8 As Solar.Core.SolarPanel
    Friend WithEvents optNCli As RadioButton
    Friend WithEvents optDoc As RadioButton
    Friend WithEvents optCCli As RadioButton
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents SolarSeparator4 As Solar.Core.SolarSeparator
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblRegistros As Label
    Friend WithEvents txtCanceladas As Solar.Core.SolarTextBox_
    Friend WithEvents Label3 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtTotalPeriodo As Solar.Core.SolarTextBox_
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblMensagemProcessos As Button
    Friend WithEvents dgNFProcessos As DataGridView
    Friend WithEvents StatusNFeIMG As DataGridViewImageColumn
    Friend WithEvents Transmitir As DataGridViewButtonColumn
    Friend WithEvents VerSituacao As DataGridViewButtonColumn
    Friend WithEvents Doc1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents CClifor1 As DataGridViewTextBoxColumn
    Friend WithEvents NClifor1 As DataGridViewTextBoxColumn
    Friend WithEvents DocNFe As DataGridViewTextBoxColumn
    Friend WithEvents StatusNFe As DataGridViewTextBoxColumn
    Friend WithEvents CaminProt As DataGridViewTextBoxColumn
    Friend WithEvents NProt As DataGridViewTextBoxColumn
    Friend WithEvents VDoc1 As DataGridViewTextBoxColumn
End Class
