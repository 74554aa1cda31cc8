<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProdutoXML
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProdutoXML))
        Me.gridProdXML = New System.Windows.Forms.DataGridView()
        Me.CProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NPRod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCLifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CPRodForn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.marcar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.tabNCM = New System.Windows.Forms.TabControl()
        Me.tabRelacao = New System.Windows.Forms.TabPage()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.optCClifor = New System.Windows.Forms.RadioButton()
        Me.optCProdForn = New System.Windows.Forms.RadioButton()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.optCProd = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.TabCadastro = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.txtCProdForn = New Solar.Core.SolarTextBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.txtID = New Solar.Core.SolarTextBox_()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.txtCProd = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.gridProdXML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.tabNCM.SuspendLayout()
        Me.tabRelacao.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCadastro.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridProdXML
        '
        Me.gridProdXML.AllowUserToAddRows = False
        Me.gridProdXML.AllowUserToDeleteRows = False
        Me.gridProdXML.AllowUserToResizeRows = False
        Me.gridProdXML.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridProdXML.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.gridProdXML.BackgroundColor = System.Drawing.Color.White
        Me.gridProdXML.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridProdXML.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridProdXML.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridProdXML.ColumnHeadersHeight = 31
        Me.gridProdXML.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CProd, Me.NPRod, Me.ID, Me.NCLifor, Me.CPRodForn, Me.marcar})
        Me.gridProdXML.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridProdXML.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridProdXML.EnableHeadersVisualStyles = False
        Me.gridProdXML.GridColor = System.Drawing.Color.White
        Me.gridProdXML.Location = New System.Drawing.Point(0, 58)
        Me.gridProdXML.MultiSelect = False
        Me.gridProdXML.Name = "gridProdXML"
        Me.gridProdXML.ReadOnly = True
        Me.gridProdXML.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridProdXML.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridProdXML.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridProdXML.Size = New System.Drawing.Size(850, 261)
        Me.gridProdXML.TabIndex = 83
        '
        'CProd
        '
        Me.CProd.DataPropertyName = "CProd"
        Me.CProd.HeaderText = "Código"
        Me.CProd.Name = "CProd"
        Me.CProd.ReadOnly = True
        Me.CProd.Width = 84
        '
        'NPRod
        '
        Me.NPRod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NPRod.DataPropertyName = "NProd"
        Me.NPRod.HeaderText = "Descrição do Produto"
        Me.NPRod.Name = "NPRod"
        Me.NPRod.ReadOnly = True
        '
        'ID
        '
        Me.ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "Código"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Width = 85
        '
        'NCLifor
        '
        Me.NCLifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NCLifor.DataPropertyName = "NCLifor"
        Me.NCLifor.HeaderText = "Nome do Fornecedor"
        Me.NCLifor.Name = "NCLifor"
        Me.NCLifor.ReadOnly = True
        '
        'CPRodForn
        '
        Me.CPRodForn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CPRodForn.DataPropertyName = "CPRodForn"
        Me.CPRodForn.HeaderText = "Produto XML"
        Me.CPRodForn.Name = "CPRodForn"
        Me.CPRodForn.ReadOnly = True
        '
        'marcar
        '
        Me.marcar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.marcar.DataPropertyName = "marcar"
        Me.marcar.HeaderText = "Marcar"
        Me.marcar.Name = "marcar"
        Me.marcar.ReadOnly = True
        Me.marcar.Width = 80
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(861, 42)
        Me.SolarBarraMenu.TabIndex = 77947
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(652, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Vínculos entre Produtos e XML's de Fornecedores"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(804, 9)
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
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco
        Me.NsControlButton2.Location = New System.Drawing.Point(3, 2)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78133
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
        Me.NsControlButton1.Location = New System.Drawing.Point(27, 2)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78132
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.ProdutoXMLBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 438)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(861, 28)
        Me.SolarPanel1.TabIndex = 77948
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(510, 7)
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
        'tabNCM
        '
        Me.tabNCM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabNCM.Controls.Add(Me.tabRelacao)
        Me.tabNCM.Controls.Add(Me.TabCadastro)
        Me.tabNCM.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabNCM.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabNCM.Location = New System.Drawing.Point(0, 43)
        Me.tabNCM.Name = "tabNCM"
        Me.tabNCM.Padding = New System.Drawing.Point(24, 5)
        Me.tabNCM.SelectedIndex = 0
        Me.tabNCM.Size = New System.Drawing.Size(861, 358)
        Me.tabNCM.TabIndex = 77955
        '
        'tabRelacao
        '
        Me.tabRelacao.Controls.Add(Me.pnBusca)
        Me.tabRelacao.Controls.Add(Me.lblMensagem)
        Me.tabRelacao.Controls.Add(Me.gridProdXML)
        Me.tabRelacao.Location = New System.Drawing.Point(4, 32)
        Me.tabRelacao.Name = "tabRelacao"
        Me.tabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelacao.Size = New System.Drawing.Size(853, 322)
        Me.tabRelacao.TabIndex = 0
        Me.tabRelacao.Text = "Relação dos Produtos"
        Me.tabRelacao.UseVisualStyleBackColor = True
        '
        'pnBusca
        '
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.optCClifor)
        Me.pnBusca.Controls.Add(Me.optCProdForn)
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.optCProd)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnBusca.Location = New System.Drawing.Point(3, 3)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(847, 55)
        Me.pnBusca.TabIndex = 77951
        '
        'optCClifor
        '
        Me.optCClifor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCClifor.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCClifor.Location = New System.Drawing.Point(289, 13)
        Me.optCClifor.Name = "optCClifor"
        Me.optCClifor.Size = New System.Drawing.Size(156, 21)
        Me.optCClifor.TabIndex = 77976
        Me.optCClifor.Text = "Código do Fornecedor"
        '
        'optCProdForn
        '
        Me.optCProdForn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCProdForn.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCProdForn.Location = New System.Drawing.Point(69, 27)
        Me.optCProdForn.Name = "optCProdForn"
        Me.optCProdForn.Size = New System.Drawing.Size(214, 21)
        Me.optCProdForn.TabIndex = 77975
        Me.optCProdForn.Text = "Código do Produto do Fornecedor"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(543, -1)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator1.TabIndex = 77974
        '
        'optCProd
        '
        Me.optCProd.Checked = True
        Me.optCProd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCProd.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCProd.Location = New System.Drawing.Point(69, 5)
        Me.optCProd.Name = "optCProd"
        Me.optCProd.Size = New System.Drawing.Size(156, 22)
        Me.optCProd.TabIndex = 22
        Me.optCProd.TabStop = True
        Me.optCProd.Text = "Código do Seu Produto"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(61, 49)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtParametro.Location = New System.Drawing.Point(564, 13)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SoTexto1
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(253, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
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
        Me.lblMensagem.Location = New System.Drawing.Point(45, 118)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(754, 141)
        Me.lblMensagem.TabIndex = 77950
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'TabCadastro
        '
        Me.TabCadastro.Controls.Add(Me.pnCadastros)
        Me.TabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.TabCadastro.Name = "TabCadastro"
        Me.TabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastro.Size = New System.Drawing.Size(853, 322)
        Me.TabCadastro.TabIndex = 1
        Me.TabCadastro.Text = "Dados do Vínculo"
        Me.TabCadastro.UseVisualStyleBackColor = True
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.txtCProdForn)
        Me.pnCadastros.Controls.Add(Me.SolarLabel3)
        Me.pnCadastros.Controls.Add(Me.txtID)
        Me.pnCadastros.Controls.Add(Me.SolarLabel2)
        Me.pnCadastros.Controls.Add(Me.txtCProd)
        Me.pnCadastros.Controls.Add(Me.SolarLabel1)
        Me.pnCadastros.Controls.Add(Me.MetroLabel7)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(847, 316)
        Me.pnCadastros.TabIndex = 0
        '
        'txtCProdForn
        '
        Me.txtCProdForn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCProdForn.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCProdForn.ArrowPersonalized = False
        Me.txtCProdForn.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow
        Me.txtCProdForn.BackColor = System.Drawing.Color.Snow
        Me.txtCProdForn.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCProdForn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCProdForn.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCProdForn.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCProdForn.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCProdForn.Location = New System.Drawing.Point(167, 194)
        Me.txtCProdForn.MaxLength = 888888
        Me.txtCProdForn.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SoTexto1
        Me.txtCProdForn.MEUDecimais = 2
        Me.txtCProdForn.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCProdForn.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCProdForn.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCProdForn.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCProdForn.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCProdForn.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtCProdForn.Name = "txtCProdForn"
        Me.txtCProdForn.PassaFoco = Nothing
        Me.txtCProdForn.Size = New System.Drawing.Size(657, 25)
        Me.txtCProdForn.SizeHeight = 25
        Me.txtCProdForn.TabIndex = 77874
        Me.txtCProdForn.UF = Nothing
        Me.txtCProdForn.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCProdForn.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtCProdForn.WaterMarkText = "Obrigatório"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(22, 195)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(139, 19)
        Me.SolarLabel3.TabIndex = 77873
        Me.SolarLabel3.Text = "Produto Fornecedor :"
        '
        'txtID
        '
        Me.txtID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtID.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtID.ArrowPersonalized = False
        Me.txtID.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow
        Me.txtID.BackColor = System.Drawing.Color.Snow
        Me.txtID.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtID.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtID.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtID.Location = New System.Drawing.Point(139, 144)
        Me.txtID.MaxLength = 888888
        Me.txtID.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SoTexto1
        Me.txtID.MEUDecimais = 2
        Me.txtID.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtID.MEULostFocusColor = System.Drawing.Color.White
        Me.txtID.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtID.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtID.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtID.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NumerosInteiros
        Me.txtID.Name = "txtID"
        Me.txtID.PassaFoco = Me.txtCProdForn
        Me.txtID.Size = New System.Drawing.Size(685, 25)
        Me.txtID.SizeHeight = 25
        Me.txtID.TabIndex = 77872
        Me.txtID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtID.UF = Nothing
        Me.txtID.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtID.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtID.WaterMarkText = "Obrigatório"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(22, 145)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(111, 19)
        Me.SolarLabel2.TabIndex = 77871
        Me.SolarLabel2.Text = "Seu Fornecedor :"
        '
        'txtCProd
        '
        Me.txtCProd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCProd.ArrowPersonalized = False
        Me.txtCProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow
        Me.txtCProd.BackColor = System.Drawing.Color.Snow
        Me.txtCProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCProd.Location = New System.Drawing.Point(113, 94)
        Me.txtCProd.MaxLength = 888888
        Me.txtCProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SoTexto1
        Me.txtCProd.MEUDecimais = 2
        Me.txtCProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCProd.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NumerosInteiros
        Me.txtCProd.Name = "txtCProd"
        Me.txtCProd.PassaFoco = Me.txtID
        Me.txtCProd.Size = New System.Drawing.Size(711, 25)
        Me.txtCProd.SizeHeight = 25
        Me.txtCProd.TabIndex = 77870
        Me.txtCProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCProd.UF = Nothing
        Me.txtCProd.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtCProd.WaterMarkText = "Obrigatório"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(22, 95)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(92, 19)
        Me.SolarLabel1.TabIndex = 77869
        Me.SolarLabel1.Text = "Seu Produto :"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(22, 65)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(131, 19)
        Me.MetroLabel7.TabIndex = 77868
        Me.MetroLabel7.Text = "Detalhes do Vínculo"
        '
        'btnNovo
        '
        Me.btnNovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNovo.AutoSize = True
        Me.btnNovo.BackColor = System.Drawing.Color.LightGray
        Me.btnNovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNovo.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnNovo.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNovo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnNovo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnNovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNovo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.ForeColor = System.Drawing.Color.Black
        Me.btnNovo.Location = New System.Drawing.Point(10, 404)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 77956
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'btnPesquisar
        '
        Me.btnPesquisar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPesquisar.AutoSize = True
        Me.btnPesquisar.BackColor = System.Drawing.Color.LightGray
        Me.btnPesquisar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPesquisar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnPesquisar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPesquisar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnPesquisar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnPesquisar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPesquisar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisar.ForeColor = System.Drawing.Color.Black
        Me.btnPesquisar.Location = New System.Drawing.Point(262, 404)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 77958
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'btnExcluir
        '
        Me.btnExcluir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExcluir.AutoSize = True
        Me.btnExcluir.BackColor = System.Drawing.Color.LightGray
        Me.btnExcluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcluir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnExcluir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcluir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.ForeColor = System.Drawing.Color.Black
        Me.btnExcluir.Location = New System.Drawing.Point(136, 404)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 77957
        Me.btnExcluir.Tag = "nao"
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'btnLimpar
        '
        Me.btnLimpar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLimpar.AutoSize = True
        Me.btnLimpar.BackColor = System.Drawing.Color.LightGray
        Me.btnLimpar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimpar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnLimpar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnLimpar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnLimpar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnLimpar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpar.ForeColor = System.Drawing.Color.Black
        Me.btnLimpar.Location = New System.Drawing.Point(729, 404)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 77960
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'tm2
        '
        '
        'tm1
        '
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 396)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(857, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 396)
        Me.Label1.TabIndex = 78179
        '
        'ProdutoXML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(861, 466)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.tabNCM)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ProdutoXML"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Produtos XML"
        CType(Me.gridProdXML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.tabNCM.ResumeLayout(False)
        Me.tabRelacao.ResumeLayout(False)
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCadastro.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gridProdXML As System.Windows.Forms.DataGridView
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents tabNCM As System.Windows.Forms.TabControl
    Friend WithEvents tabRelacao As System.Windows.Forms.TabPage
    Friend WithEvents pnBusca As Solar.Core.SolarPanel
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents optCProd As System.Windows.Forms.RadioButton
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtParametro As Solar.Core.SolarTextBox_
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents TabCadastro As System.Windows.Forms.TabPage
    Friend WithEvents pnCadastros As Solar.Core.SolarPanel
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Private WithEvents MetroLabel7 As Solar.Core.SolarLabel
    Friend WithEvents optCClifor As System.Windows.Forms.RadioButton
    Friend WithEvents optCProdForn As System.Windows.Forms.RadioButton
    Private WithEvents btnNovo As System.Windows.Forms.Button
    Private WithEvents btnPesquisar As System.Windows.Forms.Button
    Private WithEvents btnExcluir As System.Windows.Forms.Button
    Private WithEvents btnLimpar As System.Windows.Forms.Button
    Public WithEvents txtCProdForn As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Public WithEvents txtID As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Public WithEvents txtCProd As Solar.Core.SolarTextBox_
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NPRod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NCLifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CPRodForn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents marcar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
