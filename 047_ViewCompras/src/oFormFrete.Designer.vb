<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class oFormFrete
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(oFormFrete))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgEntradas = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LineShape29 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.lblProdutosVenda = New System.Windows.Forms.Button()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.dtEmis = New Solar.Core.SolarDataPicker_()
        Me.txtValor = New Solar.Core.SolarTextBox_()
        Me.txtNota = New Solar.Core.SolarTextBox_()
        Me.txtConhecimento = New Solar.Core.SolarTextBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CONH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTRANS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NTRANS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Entrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ORIGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.remover = New System.Windows.Forms.DataGridViewImageColumn()
        CType(Me.dgEntradas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 365)
        Me.lblLeft.TabIndex = 78189
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(996, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 365)
        Me.lblRight.TabIndex = 78188
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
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
        Me.btnGravar.Location = New System.Drawing.Point(872, 371)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(120, 30)
        Me.btnGravar.TabIndex = 78185
        Me.btnGravar.Text = "&Gravar"
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'dgEntradas
        '
        Me.dgEntradas.AllowDrop = True
        Me.dgEntradas.AllowUserToAddRows = False
        Me.dgEntradas.AllowUserToDeleteRows = False
        Me.dgEntradas.AllowUserToResizeRows = False
        Me.dgEntradas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgEntradas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgEntradas.BackgroundColor = System.Drawing.Color.White
        Me.dgEntradas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgEntradas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEntradas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgEntradas.ColumnHeadersHeight = 43
        Me.dgEntradas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CONH, Me.CTRANS, Me.NTRANS, Me.Entrada, Me.ORIGEM, Me.DEmis, Me.Valor, Me.ID, Me.remover})
        Me.dgEntradas.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgEntradas.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgEntradas.EnableHeadersVisualStyles = False
        Me.dgEntradas.GridColor = System.Drawing.Color.White
        Me.dgEntradas.Location = New System.Drawing.Point(24, 107)
        Me.dgEntradas.Name = "dgEntradas"
        Me.dgEntradas.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEntradas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgEntradas.RowHeadersWidth = 30
        Me.dgEntradas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgEntradas.Size = New System.Drawing.Size(966, 238)
        Me.dgEntradas.TabIndex = 78401
        Me.ToolTip1.SetToolTip(Me.dgEntradas, "DUPLO clique na linha também marcará ela VISUALMENTE como CONCILIADA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Não se preocupe... O Resultado desta operação é a" & _
                "penas VISUAL.")
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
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
        Me.Button1.Location = New System.Drawing.Point(746, 371)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.TabIndex = 78400
        Me.Button1.Text = "&Adicionar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'tm1
        '
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(21, 54)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(98, 19)
        Me.Label25.TabIndex = 78313
        Me.Label25.Text = "Conhecimento"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label12.Location = New System.Drawing.Point(14, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(4, 320)
        Me.Label12.TabIndex = 78314
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(135, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 19)
        Me.Label1.TabIndex = 78316
        Me.Label1.Text = "Nota"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(228, 54)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 19)
        Me.Label34.TabIndex = 78332
        Me.Label34.Text = "Valor"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(300, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 19)
        Me.Label2.TabIndex = 78396
        Me.Label2.Text = "Emissão"
        '
        'LineShape29
        '
        Me.LineShape29.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape29.Name = "LineShape29"
        Me.LineShape29.X1 = 29
        Me.LineShape29.X2 = 985
        Me.LineShape29.Y1 = 367
        Me.LineShape29.Y2 = 365
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape29})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1000, 435)
        Me.ShapeContainer1.TabIndex = 78402
        Me.ShapeContainer1.TabStop = False
        '
        'lblProdutosVenda
        '
        Me.lblProdutosVenda.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProdutosVenda.BackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.BorderSize = 0
        Me.lblProdutosVenda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProdutosVenda.ForeColor = System.Drawing.Color.Gray
        Me.lblProdutosVenda.Image = CType(resources.GetObject("lblProdutosVenda.Image"), System.Drawing.Image)
        Me.lblProdutosVenda.Location = New System.Drawing.Point(117, 188)
        Me.lblProdutosVenda.Name = "lblProdutosVenda"
        Me.lblProdutosVenda.Size = New System.Drawing.Size(784, 146)
        Me.lblProdutosVenda.TabIndex = 78403
        Me.lblProdutosVenda.Text = "Não foi encontrado nenhum registro!"
        Me.lblProdutosVenda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblProdutosVenda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblProdutosVenda.UseVisualStyleBackColor = False
        Me.lblProdutosVenda.Visible = False
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(412, 54)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(110, 19)
        Me.SolarLabel2.TabIndex = 78399
        Me.SolarLabel2.Text = "Escolha a Pessoa"
        '
        'SolarUIButtonRodape2
        '
        Me.SolarUIButtonRodape2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape2.AutoSize = True
        Me.SolarUIButtonRodape2.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape2.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape2.Image = CType(resources.GetObject("SolarUIButtonRodape2.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(965, 76)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 27)
        Me.SolarUIButtonRodape2.TabIndex = 78398
        Me.SolarUIButtonRodape2.Text = "5"
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'txtCClifor
        '
        Me.txtCClifor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCClifor.BackColor = System.Drawing.Color.Snow
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCClifor.Location = New System.Drawing.Point(416, 76)
        Me.txtCClifor.MaxLength = 888888
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CampoTexto
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(543, 25)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 4
        Me.txtCClifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Você pode alterar o valor padrão deste " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "campo, alterando o valor da chave de configuração = 573" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "par" & _
                "a o valor que desejar." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apague o Conteúdo e pressione E" & _
                "NTER para abrir a caixa de PESQUISA.")
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtCClifor.WaterMarkText = "Transportadora"
        '
        'dtEmis
        '
        Me.dtEmis.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtEmis.ArrowPersonalized = False
        Me.dtEmis.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Normal
        Me.dtEmis.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtEmis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtEmis.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtEmis.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtEmis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEmis.Location = New System.Drawing.Point(304, 76)
        Me.dtEmis.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtEmis.MEULostFocusColor = System.Drawing.Color.White
        Me.dtEmis.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtEmis.Name = "dtEmis"
        Me.dtEmis.Size = New System.Drawing.Size(106, 25)
        Me.dtEmis.SizeHeight = 25
        Me.dtEmis.TabIndex = 3
        Me.dtEmis.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtEmis.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtEmis.WaterMarkText = "Opcional"
        '
        'txtValor
        '
        Me.txtValor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValor.ArrowPersonalized = False
        Me.txtValor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtValor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtValor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtValor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtValor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtValor.Location = New System.Drawing.Point(229, 76)
        Me.txtValor.MaxLength = 888888
        Me.txtValor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtValor.MEUDecimais = 2
        Me.txtValor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtValor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtValor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtValor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CampoNumericoPonto
        Me.txtValor.Name = "txtValor"
        Me.txtValor.PassaFoco = Me.dtEmis
        Me.txtValor.Size = New System.Drawing.Size(69, 25)
        Me.txtValor.SizeHeight = 25
        Me.txtValor.TabIndex = 2
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtValor, "Valor do Frete")
        Me.txtValor.UF = Nothing
        Me.txtValor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtValor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtValor.WaterMarkText = "0,00"
        '
        'txtNota
        '
        Me.txtNota.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNota.ArrowPersonalized = False
        Me.txtNota.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtNota.BackColor = System.Drawing.SystemColors.Window
        Me.txtNota.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNota.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNota.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNota.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNota.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNota.Location = New System.Drawing.Point(138, 76)
        Me.txtNota.MaxLength = 888888
        Me.txtNota.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNota.MEUDecimais = 2
        Me.txtNota.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNota.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNota.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNota.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNota.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNota.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CampoTexto
        Me.txtNota.Name = "txtNota"
        Me.txtNota.PassaFoco = Me.txtValor
        Me.txtNota.Size = New System.Drawing.Size(85, 25)
        Me.txtNota.SizeHeight = 25
        Me.txtNota.TabIndex = 1
        Me.txtNota.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNota, "Número da Nota Fiscal")
        Me.txtNota.UF = Nothing
        Me.txtNota.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNota.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtNota.WaterMarkText = "nota"
        '
        'txtConhecimento
        '
        Me.txtConhecimento.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtConhecimento.ArrowPersonalized = False
        Me.txtConhecimento.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtConhecimento.BackColor = System.Drawing.SystemColors.Window
        Me.txtConhecimento.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtConhecimento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConhecimento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtConhecimento.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtConhecimento.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtConhecimento.Location = New System.Drawing.Point(24, 76)
        Me.txtConhecimento.MaxLength = 888888
        Me.txtConhecimento.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtConhecimento.MEUDecimais = 2
        Me.txtConhecimento.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtConhecimento.MEULostFocusColor = System.Drawing.Color.White
        Me.txtConhecimento.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtConhecimento.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtConhecimento.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtConhecimento.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CampoTexto
        Me.txtConhecimento.Name = "txtConhecimento"
        Me.txtConhecimento.PassaFoco = Me.txtNota
        Me.txtConhecimento.Size = New System.Drawing.Size(108, 25)
        Me.txtConhecimento.SizeHeight = 25
        Me.txtConhecimento.TabIndex = 0
        Me.txtConhecimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtConhecimento, "Número do Conhecimento")
        Me.txtConhecimento.UF = Nothing
        Me.txtConhecimento.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtConhecimento.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtConhecimento.WaterMarkText = "Conhecimento"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 407)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1000, 28)
        Me.SolarPanel1.TabIndex = 78187
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(649, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1000, 42)
        Me.SolarBarraMenu.TabIndex = 78186
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(404, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Frete(s) do Documento Fiscal"
        Me.NsLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(943, 9)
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
        Me.NsControlButton2.TabIndex = 78133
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
        Me.NsControlButton1.TabIndex = 78132
        Me.NsControlButton1.UseVisualStyleBackColor = False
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
        'CONH
        '
        Me.CONH.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CONH.DataPropertyName = "CONH"
        Me.CONH.HeaderText = "Conhecimento"
        Me.CONH.Name = "CONH"
        Me.CONH.ReadOnly = True
        Me.CONH.Width = 120
        '
        'CTRANS
        '
        Me.CTRANS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CTRANS.DataPropertyName = "CTRANS"
        Me.CTRANS.HeaderText = "Código"
        Me.CTRANS.Name = "CTRANS"
        Me.CTRANS.ReadOnly = True
        Me.CTRANS.Width = 60
        '
        'NTRANS
        '
        Me.NTRANS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NTRANS.DataPropertyName = "NTRANS"
        Me.NTRANS.HeaderText = "Nome da Transportadora"
        Me.NTRANS.Name = "NTRANS"
        Me.NTRANS.ReadOnly = True
        '
        'Entrada
        '
        Me.Entrada.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Entrada.DataPropertyName = "ORIGEM2"
        Me.Entrada.HeaderText = "Entrada"
        Me.Entrada.Name = "Entrada"
        Me.Entrada.ReadOnly = True
        '
        'ORIGEM
        '
        Me.ORIGEM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ORIGEM.DataPropertyName = "ORIGEM"
        Me.ORIGEM.HeaderText = "Nota Fiscal"
        Me.ORIGEM.Name = "ORIGEM"
        Me.ORIGEM.ReadOnly = True
        '
        'DEmis
        '
        Me.DEmis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmis.DataPropertyName = "DEmis"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DEmis.DefaultCellStyle = DataGridViewCellStyle4
        Me.DEmis.HeaderText = "Emissão"
        Me.DEmis.Name = "DEmis"
        Me.DEmis.ReadOnly = True
        '
        'Valor
        '
        Me.Valor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0,00"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle5
        Me.Valor.HeaderText = "R$ Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 120
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 48
        '
        'remover
        '
        Me.remover.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.remover.HeaderText = "#"
        Me.remover.Image = Global.View.Compras.My.Resources.Resources.lixeira16Preto
        Me.remover.Name = "remover"
        Me.remover.ReadOnly = True
        Me.remover.Width = 40
        '
        'oFormFrete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 435)
        Me.Controls.Add(Me.lblProdutosVenda)
        Me.Controls.Add(Me.dgEntradas)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.SolarLabel2)
        Me.Controls.Add(Me.SolarUIButtonRodape2)
        Me.Controls.Add(Me.txtCClifor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtEmis)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtValor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNota)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtConhecimento)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "oFormFrete"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frete da Nota"
        CType(Me.dgEntradas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Private WithEvents btnGravar As System.Windows.Forms.Button
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents txtConhecimento As Solar.Core.SolarTextBox_
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtNota As Solar.Core.SolarTextBox_
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents txtValor As Solar.Core.SolarTextBox_
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Private WithEvents SolarUIButtonRodape2 As Solar.Core.SolarUIButtonRodape
    Public WithEvents txtCClifor As Solar.Core.SolarTextBox_
    Private WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LineShape29 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents lblProdutosVenda As System.Windows.Forms.Button
    Public WithEvents dtEmis As Solar.Core.SolarDataPicker_
    Public WithEvents dgEntradas As System.Windows.Forms.DataGridView
    Friend WithEvents CONH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CTRANS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NTRANS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Entrada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ORIGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEmis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents remover As System.Windows.Forms.DataGridViewImageColumn
End Class
