<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransporte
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransporte))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btIncluir = New System.Windows.Forms.Button()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dgVolumes = New System.Windows.Forms.DataGridView()
        Me.qVol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.esp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.marca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nVol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pesoL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pesoB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Remover = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.picInfoPessoa = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.txtpesoB = New Solar.Core.SolarTextBox_()
        Me.txtpesoL = New Solar.Core.SolarTextBox_()
        Me.txtnVol = New Solar.Core.SolarTextBox_()
        Me.txtmarca = New Solar.Core.SolarTextBox_()
        Me.txtesp = New Solar.Core.SolarTextBox_()
        Me.txtqVol = New Solar.Core.SolarTextBox_()
        Me.cboUF = New Solar.Core.SolarComboBox_()
        Me.MetroLabel36 = New Solar.Core.SolarLabel()
        Me.txtPlaca = New Solar.Core.SolarTextBox_()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.txtCTrans = New Solar.Core.SolarTextBox_()
        Me.cboModFrete = New Solar.Core.SolarComboBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NsGroupBox2.SuspendLayout()
        CType(Me.dgVolumes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox1.SuspendLayout()
        CType(Me.picInfoPessoa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tm1
        '
        '
        'btIncluir
        '
        Me.btIncluir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btIncluir.AutoSize = True
        Me.btIncluir.BackColor = System.Drawing.Color.LightGray
        Me.btIncluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btIncluir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btIncluir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btIncluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btIncluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btIncluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btIncluir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btIncluir.ForeColor = System.Drawing.Color.Black
        Me.btIncluir.Location = New System.Drawing.Point(396, 264)
        Me.btIncluir.Name = "btIncluir"
        Me.btIncluir.Size = New System.Drawing.Size(120, 30)
        Me.btIncluir.TabIndex = 78083
        Me.btIncluir.Text = "&Incluir"
        Me.btIncluir.UseVisualStyleBackColor = False
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Controls.Add(Me.btIncluir)
        Me.NsGroupBox2.Controls.Add(Me.Label7)
        Me.NsGroupBox2.Controls.Add(Me.btnGravar)
        Me.NsGroupBox2.Controls.Add(Me.txtpesoB)
        Me.NsGroupBox2.Controls.Add(Me.Label6)
        Me.NsGroupBox2.Controls.Add(Me.txtpesoL)
        Me.NsGroupBox2.Controls.Add(Me.Label5)
        Me.NsGroupBox2.Controls.Add(Me.txtnVol)
        Me.NsGroupBox2.Controls.Add(Me.Label3)
        Me.NsGroupBox2.Controls.Add(Me.txtmarca)
        Me.NsGroupBox2.Controls.Add(Me.Label2)
        Me.NsGroupBox2.Controls.Add(Me.txtesp)
        Me.NsGroupBox2.Controls.Add(Me.Label10)
        Me.NsGroupBox2.Controls.Add(Me.txtqVol)
        Me.NsGroupBox2.Controls.Add(Me.dgVolumes)
        Me.NsGroupBox2.Controls.Add(Me.ShapeContainer1)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(0, 173)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(654, 300)
        Me.NsGroupBox2.TabIndex = 78111
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Volumes Transportados"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label7.Location = New System.Drawing.Point(89, 247)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 19)
        Me.Label7.TabIndex = 78082
        Me.Label7.Text = "Peso Bruto"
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
        Me.btnGravar.Location = New System.Drawing.Point(522, 264)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(120, 30)
        Me.btnGravar.TabIndex = 8
        Me.btnGravar.Text = "&Gravar"
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label6.Location = New System.Drawing.Point(6, 247)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 19)
        Me.Label6.TabIndex = 78080
        Me.Label6.Text = "Peso Liquido"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label5.Location = New System.Drawing.Point(411, 198)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(169, 19)
        Me.Label5.TabIndex = 78078
        Me.Label5.Text = "Numeração dos Volumes  "
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(250, 198)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 19)
        Me.Label3.TabIndex = 78076
        Me.Label3.Text = "Marca"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(89, 198)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 19)
        Me.Label2.TabIndex = 78074
        Me.Label2.Text = "Espécie"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label10.Location = New System.Drawing.Point(7, 198)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 19)
        Me.Label10.TabIndex = 78072
        Me.Label10.Text = "Volumes"
        '
        'dgVolumes
        '
        Me.dgVolumes.AllowUserToAddRows = False
        Me.dgVolumes.AllowUserToDeleteRows = False
        Me.dgVolumes.AllowUserToResizeRows = False
        Me.dgVolumes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgVolumes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgVolumes.BackgroundColor = System.Drawing.Color.White
        Me.dgVolumes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgVolumes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgVolumes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgVolumes.ColumnHeadersHeight = 31
        Me.dgVolumes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.qVol, Me.esp, Me.marca, Me.nVol, Me.pesoL, Me.pesoB, Me.Remover})
        Me.dgVolumes.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgVolumes.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgVolumes.EnableHeadersVisualStyles = False
        Me.dgVolumes.GridColor = System.Drawing.Color.White
        Me.dgVolumes.Location = New System.Drawing.Point(9, 37)
        Me.dgVolumes.MultiSelect = False
        Me.dgVolumes.Name = "dgVolumes"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgVolumes.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgVolumes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgVolumes.Size = New System.Drawing.Size(638, 151)
        Me.dgVolumes.TabIndex = 9
        '
        'qVol
        '
        Me.qVol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.qVol.DataPropertyName = "qVol"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "N2"
        Me.qVol.DefaultCellStyle = DataGridViewCellStyle2
        Me.qVol.HeaderText = "Qtd.Vol."
        Me.qVol.Name = "qVol"
        Me.qVol.ToolTipText = "Quantidade de Volumes"
        Me.qVol.Width = 70
        '
        'esp
        '
        Me.esp.DataPropertyName = "esp"
        Me.esp.HeaderText = "Espécie"
        Me.esp.Name = "esp"
        Me.esp.Width = 89
        '
        'marca
        '
        Me.marca.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.marca.DataPropertyName = "marca"
        Me.marca.HeaderText = "Marca"
        Me.marca.Name = "marca"
        '
        'nVol
        '
        Me.nVol.DataPropertyName = "nVol"
        Me.nVol.HeaderText = "Número"
        Me.nVol.Name = "nVol"
        Me.nVol.Width = 94
        '
        'pesoL
        '
        Me.pesoL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.pesoL.DataPropertyName = "pesoL"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.pesoL.DefaultCellStyle = DataGridViewCellStyle3
        Me.pesoL.HeaderText = "Peso Líq."
        Me.pesoL.Name = "pesoL"
        Me.pesoL.ToolTipText = "Peso Líquido"
        '
        'pesoB
        '
        Me.pesoB.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.pesoB.DataPropertyName = "pesoB"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.pesoB.DefaultCellStyle = DataGridViewCellStyle6
        Me.pesoB.HeaderText = "Peso Bruto"
        Me.pesoB.Name = "pesoB"
        '
        'Remover
        '
        Me.Remover.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Remover.DataPropertyName = "Remover"
        Me.Remover.HeaderText = "#"
        Me.Remover.Image = My.Resources.Resources.lixeira16Preto
        Me.Remover.Name = "Remover"
        Me.Remover.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Remover.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Remover.Width = 30
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape6})
        Me.ShapeContainer1.Size = New System.Drawing.Size(648, 281)
        Me.ShapeContainer1.TabIndex = 78084
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape6
        '
        Me.LineShape6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape6.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = -256
        Me.LineShape6.X2 = 662
        Me.LineShape6.Y1 = 174
        Me.LineShape6.Y2 = 173
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.cboUF)
        Me.NsGroupBox1.Controls.Add(Me.MetroLabel36)
        Me.NsGroupBox1.Controls.Add(Me.Label8)
        Me.NsGroupBox1.Controls.Add(Me.txtPlaca)
        Me.NsGroupBox1.Controls.Add(Me.SolarUIButtonRodape1)
        Me.NsGroupBox1.Controls.Add(Me.picInfoPessoa)
        Me.NsGroupBox1.Controls.Add(Me.Label1)
        Me.NsGroupBox1.Controls.Add(Me.txtCTrans)
        Me.NsGroupBox1.Controls.Add(Me.Label4)
        Me.NsGroupBox1.Controls.Add(Me.cboModFrete)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.25!)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(0, 44)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(654, 123)
        Me.NsGroupBox1.TabIndex = 78069
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Dados do Transportador / Modalidade de Frete"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label8.Location = New System.Drawing.Point(8, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 19)
        Me.Label8.TabIndex = 78073
        Me.Label8.Text = "Placa :"
        '
        'picInfoPessoa
        '
        Me.picInfoPessoa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfoPessoa.Image = My.Resources.Resources.Attention
        Me.picInfoPessoa.Location = New System.Drawing.Point(610, 24)
        Me.picInfoPessoa.Name = "picInfoPessoa"
        Me.picInfoPessoa.Size = New System.Drawing.Size(37, 28)
        Me.picInfoPessoa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInfoPessoa.TabIndex = 78071
        Me.picInfoPessoa.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(232, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 16)
        Me.Label1.TabIndex = 78070
        Me.Label1.Text = "Selecione o Transportador"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label4.Location = New System.Drawing.Point(6, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 16)
        Me.Label4.TabIndex = 77874
        Me.Label4.Text = "Frete por Conta"
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(650, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 437)
        Me.lblRight.TabIndex = 78177
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 437)
        Me.lblLeft.TabIndex = 78178
        '
        'txtpesoB
        '
        Me.txtpesoB.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtpesoB.ArrowPersonalized = False
        Me.txtpesoB.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default_Arrow
        Me.txtpesoB.BackColor = System.Drawing.SystemColors.Window
        Me.txtpesoB.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtpesoB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpesoB.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtpesoB.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtpesoB.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size10
        Me.txtpesoB.Location = New System.Drawing.Point(94, 269)
        Me.txtpesoB.MaxLength = 888888
        Me.txtpesoB.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desabilitado
        Me.txtpesoB.MEUDecimais = 2
        Me.txtpesoB.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtpesoB.MEULostFocusColor = System.Drawing.Color.White
        Me.txtpesoB.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtpesoB.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtpesoB.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtpesoB.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo._Numero
        Me.txtpesoB.Name = "txtpesoB"
        Me.txtpesoB.PassaFoco = Me.btIncluir
        Me.txtpesoB.Size = New System.Drawing.Size(77, 25)
        Me.txtpesoB.SizeHeight = 25
        Me.txtpesoB.TabIndex = 7
        Me.txtpesoB.Text = "0,00"
        Me.txtpesoB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtpesoB, "Peso Bruto")
        Me.txtpesoB.UF = Nothing
        Me.txtpesoB.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtpesoB.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtpesoB.WaterMarkText = "Opcional"
        '
        'txtpesoL
        '
        Me.txtpesoL.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtpesoL.ArrowPersonalized = False
        Me.txtpesoL.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default_Arrow
        Me.txtpesoL.BackColor = System.Drawing.SystemColors.Window
        Me.txtpesoL.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtpesoL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpesoL.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtpesoL.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtpesoL.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size10
        Me.txtpesoL.Location = New System.Drawing.Point(11, 269)
        Me.txtpesoL.MaxLength = 888888
        Me.txtpesoL.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desabilitado
        Me.txtpesoL.MEUDecimais = 2
        Me.txtpesoL.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtpesoL.MEULostFocusColor = System.Drawing.Color.White
        Me.txtpesoL.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtpesoL.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtpesoL.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtpesoL.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo._Numero
        Me.txtpesoL.Name = "txtpesoL"
        Me.txtpesoL.PassaFoco = Me.txtpesoB
        Me.txtpesoL.Size = New System.Drawing.Size(77, 25)
        Me.txtpesoL.SizeHeight = 25
        Me.txtpesoL.TabIndex = 6
        Me.txtpesoL.Text = "0,00"
        Me.txtpesoL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtpesoL, "Peso Líquido")
        Me.txtpesoL.UF = Nothing
        Me.txtpesoL.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtpesoL.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtpesoL.WaterMarkText = "Opcional"
        '
        'txtnVol
        '
        Me.txtnVol.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtnVol.ArrowPersonalized = False
        Me.txtnVol.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default_Arrow
        Me.txtnVol.BackColor = System.Drawing.SystemColors.Window
        Me.txtnVol.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtnVol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtnVol.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnVol.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtnVol.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size10
        Me.txtnVol.Location = New System.Drawing.Point(416, 220)
        Me.txtnVol.MaxLength = 888888
        Me.txtnVol.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desabilitado
        Me.txtnVol.MEUDecimais = 2
        Me.txtnVol.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtnVol.MEULostFocusColor = System.Drawing.Color.White
        Me.txtnVol.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtnVol.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtnVol.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtnVol.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo._Texto
        Me.txtnVol.Name = "txtnVol"
        Me.txtnVol.PassaFoco = Me.txtpesoL
        Me.txtnVol.Size = New System.Drawing.Size(226, 25)
        Me.txtnVol.SizeHeight = 25
        Me.txtnVol.TabIndex = 5
        Me.txtnVol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtnVol, "Marca")
        Me.txtnVol.UF = Nothing
        Me.txtnVol.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtnVol.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtnVol.WaterMarkText = "Opcional"
        '
        'txtmarca
        '
        Me.txtmarca.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtmarca.ArrowPersonalized = False
        Me.txtmarca.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default_Arrow
        Me.txtmarca.BackColor = System.Drawing.SystemColors.Window
        Me.txtmarca.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtmarca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmarca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtmarca.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtmarca.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size10
        Me.txtmarca.Location = New System.Drawing.Point(255, 220)
        Me.txtmarca.MaxLength = 888888
        Me.txtmarca.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desabilitado
        Me.txtmarca.MEUDecimais = 2
        Me.txtmarca.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtmarca.MEULostFocusColor = System.Drawing.Color.White
        Me.txtmarca.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtmarca.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtmarca.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtmarca.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo._Texto
        Me.txtmarca.Name = "txtmarca"
        Me.txtmarca.PassaFoco = Me.txtnVol
        Me.txtmarca.Size = New System.Drawing.Size(155, 25)
        Me.txtmarca.SizeHeight = 25
        Me.txtmarca.TabIndex = 4
        Me.txtmarca.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtmarca, "Marca")
        Me.txtmarca.UF = Nothing
        Me.txtmarca.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtmarca.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtmarca.WaterMarkText = "Opcional"
        '
        'txtesp
        '
        Me.txtesp.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtesp.ArrowPersonalized = False
        Me.txtesp.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default_Arrow
        Me.txtesp.BackColor = System.Drawing.SystemColors.Window
        Me.txtesp.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtesp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtesp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtesp.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtesp.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size10
        Me.txtesp.Location = New System.Drawing.Point(94, 220)
        Me.txtesp.MaxLength = 888888
        Me.txtesp.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desabilitado
        Me.txtesp.MEUDecimais = 2
        Me.txtesp.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtesp.MEULostFocusColor = System.Drawing.Color.White
        Me.txtesp.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtesp.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtesp.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtesp.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo._Texto
        Me.txtesp.Name = "txtesp"
        Me.txtesp.PassaFoco = Me.txtmarca
        Me.txtesp.Size = New System.Drawing.Size(155, 25)
        Me.txtesp.SizeHeight = 25
        Me.txtesp.TabIndex = 3
        Me.txtesp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtesp, "Espécie da Carga")
        Me.txtesp.UF = Nothing
        Me.txtesp.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtesp.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtesp.WaterMarkText = "Opcional"
        '
        'txtqVol
        '
        Me.txtqVol.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtqVol.ArrowPersonalized = False
        Me.txtqVol.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default_Arrow
        Me.txtqVol.BackColor = System.Drawing.SystemColors.Window
        Me.txtqVol.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtqVol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtqVol.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtqVol.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtqVol.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size10
        Me.txtqVol.Location = New System.Drawing.Point(12, 220)
        Me.txtqVol.MaxLength = 888888
        Me.txtqVol.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desabilitado
        Me.txtqVol.MEUDecimais = 2
        Me.txtqVol.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtqVol.MEULostFocusColor = System.Drawing.Color.White
        Me.txtqVol.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtqVol.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtqVol.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtqVol.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo._Numero
        Me.txtqVol.Name = "txtqVol"
        Me.txtqVol.PassaFoco = Me.txtesp
        Me.txtqVol.Size = New System.Drawing.Size(76, 25)
        Me.txtqVol.SizeHeight = 25
        Me.txtqVol.TabIndex = 2
        Me.txtqVol.Text = "0,00"
        Me.txtqVol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtqVol, "Quantos Volumes")
        Me.txtqVol.UF = Nothing
        Me.txtqVol.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtqVol.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtqVol.WaterMarkText = "Opcional"
        '
        'cboUF
        '
        Me.cboUF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboUF.ArrowPersonalized = False
        Me.cboUF.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Default_Arrow
        Me.cboUF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboUF.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Size10
        Me.cboUF.FormattingEnabled = True
        Me.cboUF.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboUF.Items.AddRange(New Object() {"AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"})
        Me.cboUF.Location = New System.Drawing.Point(155, 89)
        Me.cboUF.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Desabilitado
        Me.cboUF.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboUF.MEULostFocusColor = System.Drawing.Color.White
        Me.cboUF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboUF.MEUWatermark = "Opcional"
        Me.cboUF.Name = "cboUF"
        Me.cboUF.PassaFoco = Nothing
        Me.cboUF.Size = New System.Drawing.Size(56, 25)
        Me.cboUF.SizeHeight = 27
        Me.cboUF.TabIndex = 78076
        Me.cboUF.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboUF.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Normal
        Me.cboUF.WaterMarkText = "Opcional"
        '
        'MetroLabel36
        '
        Me.MetroLabel36.AutoSize = True
        Me.MetroLabel36.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel36.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Size10
        Me.MetroLabel36.Location = New System.Drawing.Point(116, 92)
        Me.MetroLabel36.Name = "MetroLabel36"
        Me.MetroLabel36.Size = New System.Drawing.Size(33, 19)
        Me.MetroLabel36.TabIndex = 78075
        Me.MetroLabel36.Text = "UF :"
        '
        'txtPlaca
        '
        Me.txtPlaca.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPlaca.ArrowPersonalized = False
        Me.txtPlaca.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default_Arrow
        Me.txtPlaca.BackColor = System.Drawing.SystemColors.Window
        Me.txtPlaca.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPlaca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlaca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPlaca.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPlaca.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size10
        Me.txtPlaca.Location = New System.Drawing.Point(56, 89)
        Me.txtPlaca.MaxLength = 7
        Me.txtPlaca.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desabilitado
        Me.txtPlaca.MEUDecimais = 2
        Me.txtPlaca.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPlaca.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPlaca.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtPlaca.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtPlaca.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPlaca.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo._Placa
        Me.txtPlaca.Name = "txtPlaca"
        Me.txtPlaca.PassaFoco = Nothing
        Me.txtPlaca.Size = New System.Drawing.Size(57, 25)
        Me.txtPlaca.SizeHeight = 25
        Me.txtPlaca.TabIndex = 78072
        Me.ToolTip1.SetToolTip(Me.txtPlaca, "Referência / Código de Barras")
        Me.txtPlaca.UF = Nothing
        Me.txtPlaca.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtPlaca.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtPlaca.WaterMarkText = "Placa"
        '
        'SolarUIButtonRodape1
        '
        Me.SolarUIButtonRodape1.AllowDrop = True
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
        Me.SolarUIButtonRodape1.Image = My.Resources.Resources.add_to_queue_button_16
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(622, 55)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 10
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'txtCTrans
        '
        Me.txtCTrans.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCTrans.ArrowPersonalized = False
        Me.txtCTrans.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default_Arrow
        Me.txtCTrans.BackColor = System.Drawing.SystemColors.Window
        Me.txtCTrans.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCTrans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCTrans.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCTrans.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCTrans.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size10
        Me.txtCTrans.Location = New System.Drawing.Point(235, 55)
        Me.txtCTrans.MaxLength = 888888
        Me.txtCTrans.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Habilitado
        Me.txtCTrans.MEUDecimais = 2
        Me.txtCTrans.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCTrans.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCTrans.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCTrans.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCTrans.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCTrans.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo._Todos
        Me.txtCTrans.Name = "txtCTrans"
        Me.txtCTrans.PassaFoco = Nothing
        Me.txtCTrans.Size = New System.Drawing.Size(381, 25)
        Me.txtCTrans.SizeHeight = 25
        Me.txtCTrans.TabIndex = 1
        Me.txtCTrans.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCTrans.UF = Nothing
        Me.txtCTrans.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCTrans.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtCTrans.WaterMarkText = "Opcional (Defina o Transportador)"
        '
        'cboModFrete
        '
        Me.cboModFrete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboModFrete.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboModFrete.ArrowPersonalized = False
        Me.cboModFrete.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Default_Arrow
        Me.cboModFrete.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboModFrete.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboModFrete.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboModFrete.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboModFrete.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Size10
        Me.cboModFrete.FormattingEnabled = True
        Me.cboModFrete.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboModFrete.ItemHeight = 17
        Me.cboModFrete.Items.AddRange(New Object() {"9-Sem Frete", "0-Por conta do emitente", "1-Por conta do destinatário", "2-Por conta de terceiros"})
        Me.cboModFrete.Location = New System.Drawing.Point(9, 55)
        Me.cboModFrete.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Desabilitado
        Me.cboModFrete.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboModFrete.MEULostFocusColor = System.Drawing.Color.White
        Me.cboModFrete.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboModFrete.MEUWatermark = "Opcional"
        Me.cboModFrete.Name = "cboModFrete"
        Me.cboModFrete.PassaFoco = Nothing
        Me.cboModFrete.Size = New System.Drawing.Size(220, 25)
        Me.cboModFrete.SizeHeight = 25
        Me.cboModFrete.TabIndex = 0
        Me.cboModFrete.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboModFrete.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Normal
        Me.cboModFrete.WaterMarkText = "Opcional"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 479)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(654, 28)
        Me.SolarPanel1.TabIndex = 77950
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(303, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(654, 42)
        Me.SolarBarraMenu.TabIndex = 77948
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(404, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Transportadora e Volumes"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(597, 9)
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
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.transportesbranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmTransporte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(654, 507)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmTransporte"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transportes e Volumes"
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox2.PerformLayout()
        CType(Me.dgVolumes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        CType(Me.picInfoPessoa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents cboModFrete As Solar.Core.SolarComboBox_
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtCTrans As Solar.Core.SolarTextBox_
    Private WithEvents picInfoPessoa As System.Windows.Forms.PictureBox
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents SolarUIButtonRodape1 As Solar.Core.SolarUIButtonRodape
    Private WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents txtqVol As Solar.Core.SolarTextBox_
    Public WithEvents dgVolumes As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtmarca As Solar.Core.SolarTextBox_
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtesp As Solar.Core.SolarTextBox_
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtnVol As Solar.Core.SolarTextBox_
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents txtpesoL As Solar.Core.SolarTextBox_
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtpesoB As Solar.Core.SolarTextBox_
    Private WithEvents btIncluir As System.Windows.Forms.Button
    Friend WithEvents qVol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents esp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents marca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nVol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pesoL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pesoB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Remover As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtPlaca As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel36 As Solar.Core.SolarLabel
    Friend WithEvents cboUF As Solar.Core.SolarComboBox_
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
End Class
