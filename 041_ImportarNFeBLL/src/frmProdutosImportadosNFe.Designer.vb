Partial Class frmProdutosImportadosNFe
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProdutosImportadosNFe))
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dgvProdutos = New System.Windows.Forms.DataGridView()
        Me.deletarvinculo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Cadastrar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CProdForn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QEmb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UN = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.qCOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUnCom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CGru = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSub = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VUnTrib = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QTrib = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CEST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ANP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cEAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cEANTrib = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.uTrib = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vSeg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vOutro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indTot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.produto_especifico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vTotTrib = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vBC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pMVAST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pRedBCST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vBCST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pRedBC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cEnq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vBCIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qUnid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUnid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTPis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vBCPis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTCOFINS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vBCCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pCOFINS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vCOFINS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vBCUFDest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pFCPUFDest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pICMSUFDest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pICMSInter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pICMSInterPart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vFCPUFDest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vICMSUFDest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vICMSUFRemet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.orig = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Retirado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CUSTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LUCRO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEDERAIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescANP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fabrica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTCad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AlterarQQEmb = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnParcelamento = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnImportarNFe = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.lblAlerta = New System.Windows.Forms.Label()
        Me.chkAlterarQQEmb = New System.Windows.Forms.CheckBox()
        Me.btnProdutos = New System.Windows.Forms.Button()
        Me.txtCTri = New Solar.Core.SolarTextBox_()
        Me.txtTotalVProd = New Solar.Core.SolarTextBox_()
        Me.txtVTotal = New Solar.Core.SolarTextBox_()
        Me.txtvIPIT = New Solar.Core.SolarTextBox_()
        Me.txtvBC_IPIT = New Solar.Core.SolarTextBox_()
        Me.txtvICMSSTT = New Solar.Core.SolarTextBox_()
        Me.txtvBCSTT = New Solar.Core.SolarTextBox_()
        Me.txtvICMST = New Solar.Core.SolarTextBox_()
        Me.txtvBCT = New Solar.Core.SolarTextBox_()
        Me.txtvOutroT = New Solar.Core.SolarTextBox_()
        Me.txtvFreteT = New Solar.Core.SolarTextBox_()
        Me.txtvSegT = New Solar.Core.SolarTextBox_()
        Me.txtvDescT = New Solar.Core.SolarTextBox_()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblProdutosVenda = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.Pb = New Solar.Core.ProgressbarWithPercentage()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MetroLabel9 = New Solar.Core.SolarLabel()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblLeft.Size = New System.Drawing.Size(4, 698)
        Me.lblLeft.TabIndex = 78178
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1020, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 698)
        Me.lblRight.TabIndex = 78177
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 15.25!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(7, 45)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(308, 32)
        Me.Label18.TabIndex = 78180
        Me.Label18.Text = "Produtos Carregados do XML"
        '
        'dgvProdutos
        '
        Me.dgvProdutos.AllowUserToAddRows = False
        Me.dgvProdutos.AllowUserToDeleteRows = False
        Me.dgvProdutos.AllowUserToResizeRows = False
        Me.dgvProdutos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvProdutos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvProdutos.BackgroundColor = System.Drawing.Color.White
        Me.dgvProdutos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvProdutos.ColumnHeadersHeight = 45
        Me.dgvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.deletarvinculo, Me.Cadastrar, Me.CProdForn, Me.CProd, Me.Ref, Me.NProd, Me.QEmb, Me.UN, Me.qCOM, Me.vUnCom, Me.vProd, Me.CST, Me.NCM, Me.CFOP, Me.CGru, Me.CSub, Me.CSec, Me.MI, Me.CMC, Me.VUnTrib, Me.QTrib, Me.CEST, Me.ANP, Me.cEAN, Me.cEANTrib, Me.uTrib, Me.vFrete, Me.vSeg, Me.vDesc, Me.vOutro, Me.indTot, Me.produto_especifico, Me.vTotTrib, Me.vBC, Me.pICMS, Me.vICMS, Me.pMVAST, Me.pRedBCST, Me.vICMSST, Me.vBCST, Me.pICMSST, Me.pRedBC, Me.cEnq, Me.vBCIPI, Me.pIPI, Me.vIPI, Me.qUnid, Me.vUnid, Me.CSTPis, Me.vBCPis, Me.pPIS, Me.vPIS, Me.CSTCOFINS, Me.vBCCofins, Me.pCOFINS, Me.vCOFINS, Me.vBCUFDest, Me.pFCPUFDest, Me.pICMSUFDest, Me.pICMSInter, Me.pICMSInterPart, Me.vFCPUFDest, Me.vICMSUFDest, Me.vICMSUFRemet, Me.orig, Me.Retirado, Me.Saldo, Me.ID, Me.Origem1, Me.CUSTO, Me.LUCRO, Me.FEDERAIS, Me.DescANP, Me.Fabrica, Me.CSTCad, Me.AlterarQQEmb})
        Me.dgvProdutos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProdutos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvProdutos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvProdutos.EnableHeadersVisualStyles = False
        Me.dgvProdutos.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.dgvProdutos.Location = New System.Drawing.Point(7, 79)
        Me.dgvProdutos.Name = "dgvProdutos"
        Me.dgvProdutos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvProdutos.Size = New System.Drawing.Size(1010, 506)
        Me.dgvProdutos.TabIndex = 78181
        '
        'deletarvinculo
        '
        Me.deletarvinculo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.deletarvinculo.DataPropertyName = "deletarvinculo"
        Me.deletarvinculo.HeaderText = "Opções"
        Me.deletarvinculo.Items.AddRange(New Object() {"ESCOLHA", "DELETAR VÍNCULO", "VINCULAR NOVO", "VINCULAR EXISTENTE", "CADASTRAR PRODUTO"})
        Me.deletarvinculo.Name = "deletarvinculo"
        Me.deletarvinculo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.deletarvinculo.ToolTipText = "Escolha o que deseja Fazer !!!"
        Me.deletarvinculo.Width = 190
        '
        'Cadastrar
        '
        Me.Cadastrar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cadastrar.DataPropertyName = "Cadastrar"
        Me.Cadastrar.HeaderText = "Cadastrar Novo"
        Me.Cadastrar.Name = "Cadastrar"
        Me.Cadastrar.Visible = False
        Me.Cadastrar.Width = 80
        '
        'CProdForn
        '
        Me.CProdForn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProdForn.DataPropertyName = "CProdForn"
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CProdForn.DefaultCellStyle = DataGridViewCellStyle4
        Me.CProdForn.HeaderText = "Código - Produto Fornecedor"
        Me.CProdForn.Name = "CProdForn"
        Me.CProdForn.ReadOnly = True
        Me.CProdForn.ToolTipText = "Còdigo do Produto do Fornecedor."
        Me.CProdForn.Width = 150
        '
        'CProd
        '
        Me.CProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProd.DataPropertyName = "CProd"
        DataGridViewCellStyle5.Format = "00000"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.CProd.DefaultCellStyle = DataGridViewCellStyle5
        Me.CProd.HeaderText = "Código Interno"
        Me.CProd.Name = "CProd"
        Me.CProd.ReadOnly = True
        Me.CProd.Width = 80
        '
        'Ref
        '
        Me.Ref.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ref.DataPropertyName = "Ref"
        Me.Ref.HeaderText = "Referência "
        Me.Ref.Name = "Ref"
        Me.Ref.Width = 150
        '
        'NProd
        '
        Me.NProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NProd.DataPropertyName = "NProd"
        Me.NProd.HeaderText = "Descrição do Produto"
        Me.NProd.Name = "NProd"
        '
        'QEmb
        '
        Me.QEmb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.QEmb.DataPropertyName = "QEmb"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "1,00"
        Me.QEmb.DefaultCellStyle = DataGridViewCellStyle6
        Me.QEmb.HeaderText = "Q.Emb"
        Me.QEmb.Name = "QEmb"
        Me.QEmb.Width = 80
        '
        'UN
        '
        Me.UN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UN.DataPropertyName = "UN"
        Me.UN.HeaderText = "UN"
        Me.UN.Items.AddRange(New Object() {"PC", "UN", "CX", "KG", "MT", "SC", "BD", "CT", "EL", "FD", "GL", "JG", "KM", "KT", "LT", "BR", "TB", "CJ", "CE", "TN", "ML", "GR", "M3", "PT", "CM", "M2", "FR", "DS", "MIL", "BO", "ST", "HR"})
        Me.UN.Name = "UN"
        Me.UN.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UN.ToolTipText = "Como você vai VENDER este PRODUTO."
        Me.UN.Width = 45
        '
        'qCOM
        '
        Me.qCOM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.qCOM.DataPropertyName = "qCOM"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N4"
        DataGridViewCellStyle7.NullValue = "0"
        Me.qCOM.DefaultCellStyle = DataGridViewCellStyle7
        Me.qCOM.HeaderText = "Quantidade"
        Me.qCOM.Name = "qCOM"
        Me.qCOM.ReadOnly = True
        Me.qCOM.Visible = False
        '
        'vUnCom
        '
        Me.vUnCom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vUnCom.DataPropertyName = "vUnCom"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N10"
        DataGridViewCellStyle8.NullValue = "0"
        Me.vUnCom.DefaultCellStyle = DataGridViewCellStyle8
        Me.vUnCom.HeaderText = "Valor"
        Me.vUnCom.Name = "vUnCom"
        Me.vUnCom.ReadOnly = True
        Me.vUnCom.ToolTipText = "Informar o valor unitário de comercialização do produto"
        Me.vUnCom.Visible = False
        Me.vUnCom.Width = 120
        '
        'vProd
        '
        Me.vProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vProd.DataPropertyName = "vProd"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        Me.vProd.DefaultCellStyle = DataGridViewCellStyle9
        Me.vProd.HeaderText = "Total"
        Me.vProd.Name = "vProd"
        Me.vProd.ReadOnly = True
        Me.vProd.Visible = False
        Me.vProd.Width = 120
        '
        'CST
        '
        Me.CST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CST.DataPropertyName = "CST"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "###"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.CST.DefaultCellStyle = DataGridViewCellStyle10
        Me.CST.HeaderText = "CST"
        Me.CST.Name = "CST"
        Me.CST.Width = 50
        '
        'NCM
        '
        Me.NCM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NCM.DataPropertyName = "NCM"
        Me.NCM.HeaderText = "NCM"
        Me.NCM.Name = "NCM"
        Me.NCM.Width = 70
        '
        'CFOP
        '
        Me.CFOP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CFOP.DataPropertyName = "CFOP"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "0000"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.CFOP.DefaultCellStyle = DataGridViewCellStyle11
        Me.CFOP.HeaderText = "CFOP"
        Me.CFOP.Name = "CFOP"
        Me.CFOP.Visible = False
        Me.CFOP.Width = 60
        '
        'CGru
        '
        Me.CGru.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CGru.DataPropertyName = "CGru"
        DataGridViewCellStyle12.NullValue = "001"
        Me.CGru.DefaultCellStyle = DataGridViewCellStyle12
        Me.CGru.HeaderText = "Grupo"
        Me.CGru.Name = "CGru"
        Me.CGru.ToolTipText = "Digite o Código do Grupo e Pressione F2 ou clique fora da linha OU de Duplo clique" &
    " para abrir a caixa de pesquisa."
        Me.CGru.Width = 70
        '
        'CSub
        '
        Me.CSub.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CSub.DataPropertyName = "CSub"
        DataGridViewCellStyle13.NullValue = "001"
        Me.CSub.DefaultCellStyle = DataGridViewCellStyle13
        Me.CSub.HeaderText = "SubGrupo"
        Me.CSub.Name = "CSub"
        Me.CSub.ToolTipText = "Digite o Código do SubGrupo e Pressione F2 ou clique fora da linha  OU de Duplo c" &
    "lique para abrir a caixa de pesquisa."
        Me.CSub.Width = 80
        '
        'CSec
        '
        Me.CSec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CSec.DataPropertyName = "CSec"
        DataGridViewCellStyle14.NullValue = "001"
        Me.CSec.DefaultCellStyle = DataGridViewCellStyle14
        Me.CSec.HeaderText = "Seção"
        Me.CSec.Name = "CSec"
        Me.CSec.ToolTipText = "Digite o Código da Seção e Pressione F2 ou clique fora da linha  OU de Duplo cliqu" &
    "e para abrir a caixa de pesquisa."
        Me.CSec.Width = 70
        '
        'MI
        '
        Me.MI.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MI.DataPropertyName = "MI"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = "0"
        Me.MI.DefaultCellStyle = DataGridViewCellStyle15
        Me.MI.HeaderText = "M.I%"
        Me.MI.Name = "MI"
        Me.MI.ReadOnly = True
        Me.MI.Visible = False
        Me.MI.Width = 60
        '
        'CMC
        '
        Me.CMC.DataPropertyName = "CMC"
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0"
        Me.CMC.DefaultCellStyle = DataGridViewCellStyle16
        Me.CMC.HeaderText = "CMC"
        Me.CMC.Name = "CMC"
        Me.CMC.ReadOnly = True
        Me.CMC.Visible = False
        Me.CMC.Width = 70
        '
        'VUnTrib
        '
        Me.VUnTrib.DataPropertyName = "VUnTrib"
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = "0"
        Me.VUnTrib.DefaultCellStyle = DataGridViewCellStyle17
        Me.VUnTrib.HeaderText = "VUnTrib"
        Me.VUnTrib.Name = "VUnTrib"
        Me.VUnTrib.ReadOnly = True
        Me.VUnTrib.Visible = False
        Me.VUnTrib.Width = 89
        '
        'QTrib
        '
        Me.QTrib.DataPropertyName = "QTrib"
        Me.QTrib.HeaderText = "QTrib"
        Me.QTrib.Name = "QTrib"
        Me.QTrib.ReadOnly = True
        Me.QTrib.Visible = False
        Me.QTrib.Width = 71
        '
        'CEST
        '
        Me.CEST.DataPropertyName = "CEST"
        Me.CEST.HeaderText = "CEST"
        Me.CEST.Name = "CEST"
        Me.CEST.ReadOnly = True
        Me.CEST.Visible = False
        Me.CEST.Width = 76
        '
        'ANP
        '
        Me.ANP.DataPropertyName = "ANP"
        Me.ANP.HeaderText = "ANP"
        Me.ANP.Name = "ANP"
        Me.ANP.ReadOnly = True
        Me.ANP.Visible = False
        Me.ANP.Width = 66
        '
        'cEAN
        '
        Me.cEAN.DataPropertyName = "cEAN"
        Me.cEAN.HeaderText = "cEAN"
        Me.cEAN.Name = "cEAN"
        Me.cEAN.ReadOnly = True
        Me.cEAN.Visible = False
        Me.cEAN.Width = 74
        '
        'cEANTrib
        '
        Me.cEANTrib.DataPropertyName = "cEANTrib"
        Me.cEANTrib.HeaderText = "cEANTrib"
        Me.cEANTrib.Name = "cEANTrib"
        Me.cEANTrib.ReadOnly = True
        Me.cEANTrib.Visible = False
        '
        'uTrib
        '
        Me.uTrib.DataPropertyName = "uTrib"
        Me.uTrib.HeaderText = "uTrib"
        Me.uTrib.Name = "uTrib"
        Me.uTrib.ReadOnly = True
        Me.uTrib.Visible = False
        Me.uTrib.Width = 67
        '
        'vFrete
        '
        Me.vFrete.DataPropertyName = "vFrete"
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = "0"
        Me.vFrete.DefaultCellStyle = DataGridViewCellStyle18
        Me.vFrete.HeaderText = "vFrete"
        Me.vFrete.Name = "vFrete"
        Me.vFrete.ReadOnly = True
        Me.vFrete.Visible = False
        Me.vFrete.Width = 77
        '
        'vSeg
        '
        Me.vSeg.DataPropertyName = "vSeg"
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = "0"
        Me.vSeg.DefaultCellStyle = DataGridViewCellStyle19
        Me.vSeg.HeaderText = "vSeg"
        Me.vSeg.Name = "vSeg"
        Me.vSeg.ReadOnly = True
        Me.vSeg.Visible = False
        Me.vSeg.Width = 69
        '
        'vDesc
        '
        Me.vDesc.DataPropertyName = "vDesc"
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = "0"
        Me.vDesc.DefaultCellStyle = DataGridViewCellStyle20
        Me.vDesc.HeaderText = "vDesc"
        Me.vDesc.Name = "vDesc"
        Me.vDesc.ReadOnly = True
        Me.vDesc.Visible = False
        Me.vDesc.Width = 77
        '
        'vOutro
        '
        Me.vOutro.DataPropertyName = "vOutro"
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = "0"
        Me.vOutro.DefaultCellStyle = DataGridViewCellStyle21
        Me.vOutro.HeaderText = "vOutro"
        Me.vOutro.Name = "vOutro"
        Me.vOutro.ReadOnly = True
        Me.vOutro.Visible = False
        Me.vOutro.Width = 78
        '
        'indTot
        '
        Me.indTot.DataPropertyName = "indTot"
        Me.indTot.HeaderText = "indTot"
        Me.indTot.Name = "indTot"
        Me.indTot.ReadOnly = True
        Me.indTot.Visible = False
        Me.indTot.Width = 74
        '
        'produto_especifico
        '
        Me.produto_especifico.DataPropertyName = "produto_especifico"
        Me.produto_especifico.HeaderText = "produto_especifico"
        Me.produto_especifico.Name = "produto_especifico"
        Me.produto_especifico.ReadOnly = True
        Me.produto_especifico.Visible = False
        Me.produto_especifico.Width = 167
        '
        'vTotTrib
        '
        Me.vTotTrib.DataPropertyName = "vTotTrib"
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = "0"
        Me.vTotTrib.DefaultCellStyle = DataGridViewCellStyle22
        Me.vTotTrib.HeaderText = "vTotTrib"
        Me.vTotTrib.Name = "vTotTrib"
        Me.vTotTrib.ReadOnly = True
        Me.vTotTrib.Visible = False
        Me.vTotTrib.Width = 86
        '
        'vBC
        '
        Me.vBC.DataPropertyName = "vBC"
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.NullValue = "0"
        Me.vBC.DefaultCellStyle = DataGridViewCellStyle23
        Me.vBC.HeaderText = "vBC"
        Me.vBC.Name = "vBC"
        Me.vBC.ReadOnly = True
        Me.vBC.Visible = False
        Me.vBC.Width = 63
        '
        'pICMS
        '
        Me.pICMS.DataPropertyName = "pICMS"
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.NullValue = "0"
        Me.pICMS.DefaultCellStyle = DataGridViewCellStyle24
        Me.pICMS.HeaderText = "pICMS"
        Me.pICMS.Name = "pICMS"
        Me.pICMS.ReadOnly = True
        Me.pICMS.Visible = False
        Me.pICMS.Width = 81
        '
        'vICMS
        '
        Me.vICMS.DataPropertyName = "vICMS"
        DataGridViewCellStyle25.Format = "N2"
        DataGridViewCellStyle25.NullValue = "0"
        Me.vICMS.DefaultCellStyle = DataGridViewCellStyle25
        Me.vICMS.HeaderText = "vICMS"
        Me.vICMS.Name = "vICMS"
        Me.vICMS.ReadOnly = True
        Me.vICMS.Visible = False
        Me.vICMS.Width = 79
        '
        'pMVAST
        '
        Me.pMVAST.DataPropertyName = "pMVAST"
        DataGridViewCellStyle26.Format = "N2"
        DataGridViewCellStyle26.NullValue = "0"
        Me.pMVAST.DefaultCellStyle = DataGridViewCellStyle26
        Me.pMVAST.HeaderText = "pMVAST"
        Me.pMVAST.Name = "pMVAST"
        Me.pMVAST.ReadOnly = True
        Me.pMVAST.Visible = False
        Me.pMVAST.Width = 96
        '
        'pRedBCST
        '
        Me.pRedBCST.DataPropertyName = "pRedBCST"
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.NullValue = "0"
        Me.pRedBCST.DefaultCellStyle = DataGridViewCellStyle27
        Me.pRedBCST.HeaderText = "pRedBCST"
        Me.pRedBCST.Name = "pRedBCST"
        Me.pRedBCST.ReadOnly = True
        Me.pRedBCST.Visible = False
        Me.pRedBCST.Width = 114
        '
        'vICMSST
        '
        Me.vICMSST.DataPropertyName = "vICMSST"
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = "0"
        Me.vICMSST.DefaultCellStyle = DataGridViewCellStyle28
        Me.vICMSST.HeaderText = "vICMSST"
        Me.vICMSST.Name = "vICMSST"
        Me.vICMSST.ReadOnly = True
        Me.vICMSST.Visible = False
        Me.vICMSST.Width = 99
        '
        'vBCST
        '
        Me.vBCST.DataPropertyName = "vBCST"
        DataGridViewCellStyle29.Format = "N2"
        DataGridViewCellStyle29.NullValue = "0"
        Me.vBCST.DefaultCellStyle = DataGridViewCellStyle29
        Me.vBCST.HeaderText = "vBCST"
        Me.vBCST.Name = "vBCST"
        Me.vBCST.ReadOnly = True
        Me.vBCST.Visible = False
        Me.vBCST.Width = 83
        '
        'pICMSST
        '
        Me.pICMSST.DataPropertyName = "pICMSST"
        DataGridViewCellStyle30.Format = "N2"
        DataGridViewCellStyle30.NullValue = "0"
        Me.pICMSST.DefaultCellStyle = DataGridViewCellStyle30
        Me.pICMSST.HeaderText = "pICMSST"
        Me.pICMSST.Name = "pICMSST"
        Me.pICMSST.ReadOnly = True
        Me.pICMSST.Visible = False
        Me.pICMSST.Width = 101
        '
        'pRedBC
        '
        Me.pRedBC.DataPropertyName = "pRedBC"
        DataGridViewCellStyle31.Format = "N2"
        DataGridViewCellStyle31.NullValue = "0"
        Me.pRedBC.DefaultCellStyle = DataGridViewCellStyle31
        Me.pRedBC.HeaderText = "pRedBC"
        Me.pRedBC.Name = "pRedBC"
        Me.pRedBC.ReadOnly = True
        Me.pRedBC.Visible = False
        Me.pRedBC.Width = 94
        '
        'cEnq
        '
        Me.cEnq.DataPropertyName = "cEnq"
        Me.cEnq.HeaderText = "cEnq"
        Me.cEnq.Name = "cEnq"
        Me.cEnq.ReadOnly = True
        Me.cEnq.Visible = False
        Me.cEnq.Width = 69
        '
        'vBCIPI
        '
        Me.vBCIPI.DataPropertyName = "vBCIPI"
        DataGridViewCellStyle32.Format = "N2"
        DataGridViewCellStyle32.NullValue = "0"
        Me.vBCIPI.DefaultCellStyle = DataGridViewCellStyle32
        Me.vBCIPI.HeaderText = "vBCIPI"
        Me.vBCIPI.Name = "vBCIPI"
        Me.vBCIPI.ReadOnly = True
        Me.vBCIPI.Visible = False
        Me.vBCIPI.Width = 80
        '
        'pIPI
        '
        Me.pIPI.DataPropertyName = "pIPI"
        DataGridViewCellStyle33.Format = "N2"
        DataGridViewCellStyle33.NullValue = "0"
        Me.pIPI.DefaultCellStyle = DataGridViewCellStyle33
        Me.pIPI.HeaderText = "pIPI"
        Me.pIPI.Name = "pIPI"
        Me.pIPI.ReadOnly = True
        Me.pIPI.Visible = False
        Me.pIPI.Width = 59
        '
        'vIPI
        '
        Me.vIPI.DataPropertyName = "vIPI"
        DataGridViewCellStyle34.Format = "N2"
        DataGridViewCellStyle34.NullValue = "0"
        Me.vIPI.DefaultCellStyle = DataGridViewCellStyle34
        Me.vIPI.HeaderText = "vIPI"
        Me.vIPI.Name = "vIPI"
        Me.vIPI.ReadOnly = True
        Me.vIPI.Visible = False
        Me.vIPI.Width = 57
        '
        'qUnid
        '
        Me.qUnid.DataPropertyName = "qUnid"
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.NullValue = "0"
        Me.qUnid.DefaultCellStyle = DataGridViewCellStyle35
        Me.qUnid.HeaderText = "qUnid"
        Me.qUnid.Name = "qUnid"
        Me.qUnid.ReadOnly = True
        Me.qUnid.Visible = False
        Me.qUnid.Width = 74
        '
        'vUnid
        '
        Me.vUnid.DataPropertyName = "vUnid"
        DataGridViewCellStyle36.Format = "N2"
        DataGridViewCellStyle36.NullValue = "0"
        Me.vUnid.DefaultCellStyle = DataGridViewCellStyle36
        Me.vUnid.HeaderText = "vUnid"
        Me.vUnid.Name = "vUnid"
        Me.vUnid.ReadOnly = True
        Me.vUnid.Visible = False
        Me.vUnid.Width = 72
        '
        'CSTPis
        '
        Me.CSTPis.DataPropertyName = "CSTPis"
        Me.CSTPis.HeaderText = "CSTPis"
        Me.CSTPis.Name = "CSTPis"
        Me.CSTPis.ReadOnly = True
        Me.CSTPis.Visible = False
        Me.CSTPis.Width = 88
        '
        'vBCPis
        '
        Me.vBCPis.DataPropertyName = "vBCPis"
        DataGridViewCellStyle37.Format = "N2"
        DataGridViewCellStyle37.NullValue = "0"
        Me.vBCPis.DefaultCellStyle = DataGridViewCellStyle37
        Me.vBCPis.HeaderText = "vBCPis"
        Me.vBCPis.Name = "vBCPis"
        Me.vBCPis.ReadOnly = True
        Me.vBCPis.Visible = False
        Me.vBCPis.Width = 86
        '
        'pPIS
        '
        Me.pPIS.DataPropertyName = "pPIS"
        DataGridViewCellStyle38.Format = "N2"
        DataGridViewCellStyle38.NullValue = "0"
        Me.pPIS.DefaultCellStyle = DataGridViewCellStyle38
        Me.pPIS.HeaderText = "pPIS"
        Me.pPIS.Name = "pPIS"
        Me.pPIS.ReadOnly = True
        Me.pPIS.Visible = False
        Me.pPIS.Width = 67
        '
        'vPIS
        '
        Me.vPIS.DataPropertyName = "vPIS"
        DataGridViewCellStyle39.Format = "N2"
        DataGridViewCellStyle39.NullValue = "0"
        Me.vPIS.DefaultCellStyle = DataGridViewCellStyle39
        Me.vPIS.HeaderText = "vPIS"
        Me.vPIS.Name = "vPIS"
        Me.vPIS.ReadOnly = True
        Me.vPIS.Visible = False
        Me.vPIS.Width = 65
        '
        'CSTCOFINS
        '
        Me.CSTCOFINS.DataPropertyName = "CSTCOFINS"
        Me.CSTCOFINS.HeaderText = "CSTCOFINS"
        Me.CSTCOFINS.Name = "CSTCOFINS"
        Me.CSTCOFINS.ReadOnly = True
        Me.CSTCOFINS.Visible = False
        Me.CSTCOFINS.Width = 124
        '
        'vBCCofins
        '
        Me.vBCCofins.DataPropertyName = "vBCCofins"
        DataGridViewCellStyle40.Format = "N2"
        DataGridViewCellStyle40.NullValue = "0"
        Me.vBCCofins.DefaultCellStyle = DataGridViewCellStyle40
        Me.vBCCofins.HeaderText = "vBCCofins"
        Me.vBCCofins.Name = "vBCCofins"
        Me.vBCCofins.ReadOnly = True
        Me.vBCCofins.Visible = False
        Me.vBCCofins.Width = 108
        '
        'pCOFINS
        '
        Me.pCOFINS.DataPropertyName = "pCOFINS"
        DataGridViewCellStyle41.Format = "N2"
        DataGridViewCellStyle41.NullValue = "0"
        Me.pCOFINS.DefaultCellStyle = DataGridViewCellStyle41
        Me.pCOFINS.HeaderText = "pCOFINS"
        Me.pCOFINS.Name = "pCOFINS"
        Me.pCOFINS.ReadOnly = True
        Me.pCOFINS.Visible = False
        Me.pCOFINS.Width = 101
        '
        'vCOFINS
        '
        Me.vCOFINS.DataPropertyName = "vCOFINS"
        DataGridViewCellStyle42.Format = "N2"
        DataGridViewCellStyle42.NullValue = "0"
        Me.vCOFINS.DefaultCellStyle = DataGridViewCellStyle42
        Me.vCOFINS.HeaderText = "vCOFINS"
        Me.vCOFINS.Name = "vCOFINS"
        Me.vCOFINS.ReadOnly = True
        Me.vCOFINS.Visible = False
        Me.vCOFINS.Width = 99
        '
        'vBCUFDest
        '
        Me.vBCUFDest.DataPropertyName = "vBCUFDest"
        DataGridViewCellStyle43.Format = "N2"
        DataGridViewCellStyle43.NullValue = "0"
        Me.vBCUFDest.DefaultCellStyle = DataGridViewCellStyle43
        Me.vBCUFDest.HeaderText = "vBCUFDest"
        Me.vBCUFDest.Name = "vBCUFDest"
        Me.vBCUFDest.ReadOnly = True
        Me.vBCUFDest.Visible = False
        Me.vBCUFDest.Width = 117
        '
        'pFCPUFDest
        '
        Me.pFCPUFDest.DataPropertyName = "pFCPUFDest"
        DataGridViewCellStyle44.Format = "N2"
        DataGridViewCellStyle44.NullValue = "0"
        Me.pFCPUFDest.DefaultCellStyle = DataGridViewCellStyle44
        Me.pFCPUFDest.HeaderText = "pFCPUFDest"
        Me.pFCPUFDest.Name = "pFCPUFDest"
        Me.pFCPUFDest.ReadOnly = True
        Me.pFCPUFDest.Visible = False
        Me.pFCPUFDest.Width = 129
        '
        'pICMSUFDest
        '
        Me.pICMSUFDest.DataPropertyName = "pICMSUFDest"
        DataGridViewCellStyle45.Format = "N2"
        DataGridViewCellStyle45.NullValue = "0"
        Me.pICMSUFDest.DefaultCellStyle = DataGridViewCellStyle45
        Me.pICMSUFDest.HeaderText = "pICMSUFDest"
        Me.pICMSUFDest.Name = "pICMSUFDest"
        Me.pICMSUFDest.ReadOnly = True
        Me.pICMSUFDest.Visible = False
        Me.pICMSUFDest.Width = 135
        '
        'pICMSInter
        '
        Me.pICMSInter.DataPropertyName = "pICMSInter"
        DataGridViewCellStyle46.Format = "N2"
        DataGridViewCellStyle46.NullValue = "0"
        Me.pICMSInter.DefaultCellStyle = DataGridViewCellStyle46
        Me.pICMSInter.HeaderText = "pICMSInter"
        Me.pICMSInter.Name = "pICMSInter"
        Me.pICMSInter.ReadOnly = True
        Me.pICMSInter.Visible = False
        Me.pICMSInter.Width = 110
        '
        'pICMSInterPart
        '
        Me.pICMSInterPart.DataPropertyName = "pICMSInterPart"
        DataGridViewCellStyle47.Format = "N2"
        DataGridViewCellStyle47.NullValue = "0"
        Me.pICMSInterPart.DefaultCellStyle = DataGridViewCellStyle47
        Me.pICMSInterPart.HeaderText = "pICMSInterPart"
        Me.pICMSInterPart.Name = "pICMSInterPart"
        Me.pICMSInterPart.ReadOnly = True
        Me.pICMSInterPart.Visible = False
        Me.pICMSInterPart.Width = 139
        '
        'vFCPUFDest
        '
        Me.vFCPUFDest.DataPropertyName = "vFCPUFDest"
        DataGridViewCellStyle48.Format = "N2"
        DataGridViewCellStyle48.NullValue = "0"
        Me.vFCPUFDest.DefaultCellStyle = DataGridViewCellStyle48
        Me.vFCPUFDest.HeaderText = "vFCPUFDest"
        Me.vFCPUFDest.Name = "vFCPUFDest"
        Me.vFCPUFDest.ReadOnly = True
        Me.vFCPUFDest.Visible = False
        Me.vFCPUFDest.Width = 127
        '
        'vICMSUFDest
        '
        Me.vICMSUFDest.DataPropertyName = "vICMSUFDest"
        DataGridViewCellStyle49.Format = "N2"
        DataGridViewCellStyle49.NullValue = "0"
        Me.vICMSUFDest.DefaultCellStyle = DataGridViewCellStyle49
        Me.vICMSUFDest.HeaderText = "vICMSUFDest"
        Me.vICMSUFDest.Name = "vICMSUFDest"
        Me.vICMSUFDest.ReadOnly = True
        Me.vICMSUFDest.Visible = False
        Me.vICMSUFDest.Width = 133
        '
        'vICMSUFRemet
        '
        Me.vICMSUFRemet.DataPropertyName = "vICMSUFRemet"
        DataGridViewCellStyle50.Format = "n2"
        DataGridViewCellStyle50.NullValue = "0"
        Me.vICMSUFRemet.DefaultCellStyle = DataGridViewCellStyle50
        Me.vICMSUFRemet.HeaderText = "vICMSUFRemet"
        Me.vICMSUFRemet.Name = "vICMSUFRemet"
        Me.vICMSUFRemet.ReadOnly = True
        Me.vICMSUFRemet.Visible = False
        Me.vICMSUFRemet.Width = 146
        '
        'orig
        '
        Me.orig.DataPropertyName = "orig"
        Me.orig.HeaderText = "orig"
        Me.orig.Name = "orig"
        Me.orig.ReadOnly = True
        Me.orig.Visible = False
        Me.orig.Width = 60
        '
        'Retirado
        '
        Me.Retirado.DataPropertyName = "Retirado"
        DataGridViewCellStyle51.Format = "n2"
        DataGridViewCellStyle51.NullValue = "0"
        Me.Retirado.DefaultCellStyle = DataGridViewCellStyle51
        Me.Retirado.HeaderText = "Retirado"
        Me.Retirado.Name = "Retirado"
        Me.Retirado.ReadOnly = True
        Me.Retirado.Visible = False
        Me.Retirado.Width = 93
        '
        'Saldo
        '
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle52.Format = "n2"
        DataGridViewCellStyle52.NullValue = "0"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle52
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        Me.Saldo.Visible = False
        Me.Saldo.Width = 74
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
        'Origem1
        '
        Me.Origem1.DataPropertyName = "Origem1"
        Me.Origem1.HeaderText = "Origem1"
        Me.Origem1.Name = "Origem1"
        Me.Origem1.ReadOnly = True
        Me.Origem1.Visible = False
        Me.Origem1.Width = 94
        '
        'CUSTO
        '
        Me.CUSTO.DataPropertyName = "CUSTO"
        Me.CUSTO.HeaderText = "CUSTO"
        Me.CUSTO.Name = "CUSTO"
        Me.CUSTO.Visible = False
        Me.CUSTO.Width = 88
        '
        'LUCRO
        '
        Me.LUCRO.DataPropertyName = "LUCRO"
        Me.LUCRO.HeaderText = "LUCRO"
        Me.LUCRO.Name = "LUCRO"
        Me.LUCRO.Visible = False
        Me.LUCRO.Width = 88
        '
        'FEDERAIS
        '
        Me.FEDERAIS.DataPropertyName = "FEDERAIS"
        Me.FEDERAIS.HeaderText = "FEDERAIS"
        Me.FEDERAIS.Name = "FEDERAIS"
        Me.FEDERAIS.Visible = False
        Me.FEDERAIS.Width = 113
        '
        'DescANP
        '
        Me.DescANP.DataPropertyName = "DescANP"
        Me.DescANP.HeaderText = "DescANP"
        Me.DescANP.Name = "DescANP"
        Me.DescANP.Visible = False
        Me.DescANP.Width = 103
        '
        'Fabrica
        '
        Me.Fabrica.DataPropertyName = "Fabrica"
        Me.Fabrica.HeaderText = "Fabrica"
        Me.Fabrica.Name = "Fabrica"
        Me.Fabrica.Visible = False
        Me.Fabrica.Width = 87
        '
        'CSTCad
        '
        Me.CSTCad.DataPropertyName = "CSTCad"
        Me.CSTCad.HeaderText = "CSTCad"
        Me.CSTCad.Name = "CSTCad"
        Me.CSTCad.Visible = False
        Me.CSTCad.Width = 95
        '
        'AlterarQQEmb
        '
        Me.AlterarQQEmb.DataPropertyName = "AlterarQQEmb"
        Me.AlterarQQEmb.HeaderText = "AlterarQQEmb"
        Me.AlterarQQEmb.Name = "AlterarQQEmb"
        Me.AlterarQQEmb.Visible = False
        Me.AlterarQQEmb.Width = 117
        '
        'btnParcelamento
        '
        Me.btnParcelamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnParcelamento.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.btnParcelamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnParcelamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnParcelamento.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnParcelamento.ForeColor = System.Drawing.Color.White
        Me.btnParcelamento.Image = CType(resources.GetObject("btnParcelamento.Image"), System.Drawing.Image)
        Me.btnParcelamento.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnParcelamento.Location = New System.Drawing.Point(6, 673)
        Me.btnParcelamento.Name = "btnParcelamento"
        Me.btnParcelamento.Size = New System.Drawing.Size(199, 66)
        Me.btnParcelamento.TabIndex = 78211
        Me.btnParcelamento.Text = "Cadastrar Novos produtos em MASSA"
        Me.btnParcelamento.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.btnParcelamento, "Deverá existir algum produto na relação acima na condição CADASTRAR PRODUTO  para " &
        "que esta rotina seja executada.")
        Me.btnParcelamento.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.Label1.Location = New System.Drawing.Point(321, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 14)
        Me.Label1.TabIndex = 78214
        Me.ToolTip1.SetToolTip(Me.Label1, "Ocorre quando você tem o produto, e quer escolher um vínculo ")
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Crimson
        Me.Label3.Location = New System.Drawing.Point(321, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 14)
        Me.Label3.TabIndex = 78216
        Me.ToolTip1.SetToolTip(Me.Label3, "O produto já está cadastrado e tem um vínculo ")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(338, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 78217
        Me.Label4.Text = "Deletar Vínculo"
        Me.ToolTip1.SetToolTip(Me.Label4, "Quando na importação o sistema encontrou o Produto e o vínculo do mesmo já config" &
        "urado.")
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkKhaki
        Me.Label5.Location = New System.Drawing.Point(461, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 14)
        Me.Label5.TabIndex = 78218
        Me.ToolTip1.SetToolTip(Me.Label5, "Quando você tem o produto cadastrado mais não tem o vinculo em seu sistema.")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(483, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 78219
        Me.Label6.Text = "Vincular Novo"
        Me.ToolTip1.SetToolTip(Me.Label6, "O produto existe, mais não há vínculos para ele")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(483, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 13)
        Me.Label7.TabIndex = 78221
        Me.Label7.Text = "Cadastrar Produto"
        Me.ToolTip1.SetToolTip(Me.Label7, "O produto existe, mais não há vínculos para ele")
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label8.Location = New System.Drawing.Point(461, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 14)
        Me.Label8.TabIndex = 78220
        Me.ToolTip1.SetToolTip(Me.Label8, "Neste caso não existe o produto cadastrado ainda em seu sistema, então você precis" &
        "a cadastra-lo")
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.Crimson
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button1.Location = New System.Drawing.Point(6, 601)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(199, 72)
        Me.Button1.TabIndex = 78222
        Me.Button1.Text = "Deletar Vínculos dos produtos em" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MASSA"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Deverá existir algum produto na relação acima na condição DELETAR VÍNCULO para qu" &
        "e esta rotina seja executada.")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnImportarNFe
        '
        Me.btnImportarNFe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportarNFe.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnImportarNFe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImportarNFe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportarNFe.Font = New System.Drawing.Font("Arial", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnImportarNFe.ForeColor = System.Drawing.Color.White
        Me.btnImportarNFe.Image = CType(resources.GetObject("btnImportarNFe.Image"), System.Drawing.Image)
        Me.btnImportarNFe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImportarNFe.Location = New System.Drawing.Point(847, 42)
        Me.btnImportarNFe.Name = "btnImportarNFe"
        Me.btnImportarNFe.Size = New System.Drawing.Size(170, 37)
        Me.btnImportarNFe.TabIndex = 78223
        Me.btnImportarNFe.Text = "Recarregar XML"
        Me.btnImportarNFe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnImportarNFe, "Recarregar XML")
        Me.btnImportarNFe.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.ForeColor = System.Drawing.Color.Red
        Me.CheckBox1.Location = New System.Drawing.Point(795, 601)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(218, 17)
        Me.CheckBox1.TabIndex = 78226
        Me.CheckBox1.Text = "Usar este para Cadastrar seus produtos ?"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, resources.GetString("CheckBox1.ToolTip"))
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.DarkGreen
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial", 10.25!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(676, 42)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(170, 37)
        Me.Button2.TabIndex = 78227
        Me.Button2.Text = "Confirmar e Sair"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button2, "Confirmar e Sair" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Se estiver importando um XML para um outro múdu" &
        "lo do sistema clique neste botão" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e os dados serão transportados para próxim" &
        "a etapa.")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.Olive
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button3.Location = New System.Drawing.Point(206, 601)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(199, 72)
        Me.Button3.TabIndex = 78228
        Me.Button3.Text = "Vincular produtos em MASSA"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Button3, "Deverá existir algum produto na relação acima na condição VINCULAR NOVO para que " &
        "esta rotina seja executada.")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'lblAlerta
        '
        Me.lblAlerta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAlerta.AutoSize = True
        Me.lblAlerta.BackColor = System.Drawing.Color.White
        Me.lblAlerta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlerta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAlerta.Image = CType(resources.GetObject("lblAlerta.Image"), System.Drawing.Image)
        Me.lblAlerta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAlerta.Location = New System.Drawing.Point(75, 676)
        Me.lblAlerta.Name = "lblAlerta"
        Me.lblAlerta.Size = New System.Drawing.Size(171, 52)
        Me.lblAlerta.TabIndex = 78229
        Me.lblAlerta.Text = "         Unidades de Medidas " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "         de Compra Diferentes " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "         da " &
    "Unidade de Medida" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "         Tributada."
        Me.ToolTip1.SetToolTip(Me.lblAlerta, resources.GetString("lblAlerta.ToolTip"))
        Me.lblAlerta.Visible = False
        '
        'chkAlterarQQEmb
        '
        Me.chkAlterarQQEmb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAlterarQQEmb.AutoSize = True
        Me.chkAlterarQQEmb.Enabled = False
        Me.chkAlterarQQEmb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAlterarQQEmb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkAlterarQQEmb.Location = New System.Drawing.Point(7, 586)
        Me.chkAlterarQQEmb.Name = "chkAlterarQQEmb"
        Me.chkAlterarQQEmb.Size = New System.Drawing.Size(239, 17)
        Me.chkAlterarQQEmb.TabIndex = 78230
        Me.chkAlterarQQEmb.Text = "Quantidade por Embalagem por (qTrib) XML.?"
        Me.ToolTip1.SetToolTip(Me.chkAlterarQQEmb, resources.GetString("chkAlterarQQEmb.ToolTip"))
        Me.chkAlterarQQEmb.UseVisualStyleBackColor = True
        Me.chkAlterarQQEmb.Visible = False
        '
        'btnProdutos
        '
        Me.btnProdutos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProdutos.AutoSize = True
        Me.btnProdutos.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnProdutos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnProdutos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProdutos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnProdutos.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnProdutos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnProdutos.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProdutos.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnProdutos.ForeColor = System.Drawing.Color.White
        Me.btnProdutos.Image = CType(resources.GetObject("btnProdutos.Image"), System.Drawing.Image)
        Me.btnProdutos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProdutos.Location = New System.Drawing.Point(526, 587)
        Me.btnProdutos.Name = "btnProdutos"
        Me.btnProdutos.Size = New System.Drawing.Size(189, 47)
        Me.btnProdutos.TabIndex = 78231
        Me.btnProdutos.Text = "Cadastro de Produtos"
        Me.btnProdutos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnProdutos, "Cadastro de Produtos")
        Me.btnProdutos.UseVisualStyleBackColor = False
        '
        'txtCTri
        '
        Me.txtCTri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCTri.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCTri.ArrowPersonalized = False
        Me.txtCTri.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowOps
        Me.txtCTri.BackColor = System.Drawing.Color.Snow
        Me.txtCTri.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCTri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCTri.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCTri.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCTri.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCTri.Location = New System.Drawing.Point(720, 618)
        Me.txtCTri.MaxLength = 88888
        Me.txtCTri.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numeros
        Me.txtCTri.MEUDecimais = 2
        Me.txtCTri.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCTri.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCTri.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCTri.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCTri.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCTri.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtCTri.Name = "txtCTri"
        Me.txtCTri.PassaFoco = Nothing
        Me.txtCTri.Size = New System.Drawing.Size(296, 25)
        Me.txtCTri.SizeHeight = 25
        Me.txtCTri.TabIndex = 78224
        Me.txtCTri.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCTri, "Situação Tributária do Seu Produto")
        Me.txtCTri.UF = Nothing
        Me.txtCTri.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCTri.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtCTri.WaterMarkText = "Obrigatório"
        '
        'txtTotalVProd
        '
        Me.txtTotalVProd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalVProd.ArrowColor = System.Drawing.Color.Yellow
        Me.txtTotalVProd.ArrowPersonalized = False
        Me.txtTotalVProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowOps
        Me.txtTotalVProd.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalVProd.BorderColor = System.Drawing.Color.Green
        Me.txtTotalVProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalVProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotalVProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTotalVProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtTotalVProd.Location = New System.Drawing.Point(406, 657)
        Me.txtTotalVProd.MaxLength = 888888
        Me.txtTotalVProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtTotalVProd.MEUDecimais = 2
        Me.txtTotalVProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotalVProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotalVProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtTotalVProd.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtTotalVProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtTotalVProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtTotalVProd.Name = "txtTotalVProd"
        Me.txtTotalVProd.PassaFoco = Nothing
        Me.txtTotalVProd.Size = New System.Drawing.Size(156, 25)
        Me.txtTotalVProd.SizeHeight = 25
        Me.txtTotalVProd.TabIndex = 78209
        Me.txtTotalVProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalVProd, "Valor Total dos Descontos da NF")
        Me.txtTotalVProd.UF = Nothing
        Me.txtTotalVProd.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotalVProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtTotalVProd.WaterMarkText = "0,00"
        '
        'txtVTotal
        '
        Me.txtVTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVTotal.ArrowPersonalized = False
        Me.txtVTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowOps
        Me.txtVTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVTotal.BorderColor = System.Drawing.Color.Olive
        Me.txtVTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtVTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtVTotal.ForeColor = System.Drawing.Color.Red
        Me.txtVTotal.Location = New System.Drawing.Point(405, 705)
        Me.txtVTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtVTotal.MEUDecimais = 2
        Me.txtVTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtVTotal.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtVTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtVTotal.Name = "txtVTotal"
        Me.txtVTotal.PassaFoco = Nothing
        Me.txtVTotal.Size = New System.Drawing.Size(157, 29)
        Me.txtVTotal.SizeHeight = 25
        Me.txtVTotal.TabIndex = 78208
        Me.txtVTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVTotal, "Valor Total da Nota Fiscal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Duplo cliq" &
        "ue neste campo Ajudará a Atribuir um Desconto Total RATEADO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para os produtos de sua Opera" &
        "ção.")
        Me.txtVTotal.UF = Nothing
        Me.txtVTotal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtVTotal.WaterMarkText = "0,00"
        '
        'txtvIPIT
        '
        Me.txtvIPIT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvIPIT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvIPIT.ArrowPersonalized = False
        Me.txtvIPIT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowOps
        Me.txtvIPIT.BackColor = System.Drawing.SystemColors.Window
        Me.txtvIPIT.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvIPIT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvIPIT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvIPIT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvIPIT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvIPIT.Location = New System.Drawing.Point(933, 705)
        Me.txtvIPIT.MaxLength = 888888
        Me.txtvIPIT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtvIPIT.MEUDecimais = 2
        Me.txtvIPIT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvIPIT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvIPIT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtvIPIT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvIPIT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvIPIT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtvIPIT.Name = "txtvIPIT"
        Me.txtvIPIT.PassaFoco = Nothing
        Me.txtvIPIT.Size = New System.Drawing.Size(81, 25)
        Me.txtvIPIT.SizeHeight = 25
        Me.txtvIPIT.TabIndex = 78207
        Me.txtvIPIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvIPIT, "Valor Total do IPI da NF")
        Me.txtvIPIT.UF = Nothing
        Me.txtvIPIT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvIPIT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtvIPIT.WaterMarkText = "0,00"
        '
        'txtvBC_IPIT
        '
        Me.txtvBC_IPIT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvBC_IPIT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvBC_IPIT.ArrowPersonalized = False
        Me.txtvBC_IPIT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowOps
        Me.txtvBC_IPIT.BackColor = System.Drawing.SystemColors.Window
        Me.txtvBC_IPIT.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvBC_IPIT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvBC_IPIT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvBC_IPIT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvBC_IPIT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvBC_IPIT.Location = New System.Drawing.Point(933, 662)
        Me.txtvBC_IPIT.MaxLength = 888888
        Me.txtvBC_IPIT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtvBC_IPIT.MEUDecimais = 2
        Me.txtvBC_IPIT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvBC_IPIT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvBC_IPIT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtvBC_IPIT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvBC_IPIT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvBC_IPIT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtvBC_IPIT.Name = "txtvBC_IPIT"
        Me.txtvBC_IPIT.PassaFoco = Nothing
        Me.txtvBC_IPIT.Size = New System.Drawing.Size(81, 25)
        Me.txtvBC_IPIT.SizeHeight = 25
        Me.txtvBC_IPIT.TabIndex = 78205
        Me.txtvBC_IPIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvBC_IPIT, "Valor da Base de Cálculo de IPI para NF")
        Me.txtvBC_IPIT.UF = Nothing
        Me.txtvBC_IPIT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvBC_IPIT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtvBC_IPIT.WaterMarkText = "0,00"
        '
        'txtvICMSSTT
        '
        Me.txtvICMSSTT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvICMSSTT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvICMSSTT.ArrowPersonalized = False
        Me.txtvICMSSTT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowOps
        Me.txtvICMSSTT.BackColor = System.Drawing.SystemColors.Window
        Me.txtvICMSSTT.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvICMSSTT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvICMSSTT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvICMSSTT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvICMSSTT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvICMSSTT.Location = New System.Drawing.Point(846, 705)
        Me.txtvICMSSTT.MaxLength = 888888
        Me.txtvICMSSTT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtvICMSSTT.MEUDecimais = 2
        Me.txtvICMSSTT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvICMSSTT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvICMSSTT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtvICMSSTT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvICMSSTT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvICMSSTT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtvICMSSTT.Name = "txtvICMSSTT"
        Me.txtvICMSSTT.PassaFoco = Nothing
        Me.txtvICMSSTT.Size = New System.Drawing.Size(81, 25)
        Me.txtvICMSSTT.SizeHeight = 25
        Me.txtvICMSSTT.TabIndex = 78203
        Me.txtvICMSSTT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvICMSSTT, "Valor Total do ICMS - ST da NF")
        Me.txtvICMSSTT.UF = Nothing
        Me.txtvICMSSTT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvICMSSTT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtvICMSSTT.WaterMarkText = "0,00"
        '
        'txtvBCSTT
        '
        Me.txtvBCSTT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvBCSTT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvBCSTT.ArrowPersonalized = False
        Me.txtvBCSTT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowOps
        Me.txtvBCSTT.BackColor = System.Drawing.SystemColors.Window
        Me.txtvBCSTT.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvBCSTT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvBCSTT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvBCSTT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvBCSTT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvBCSTT.Location = New System.Drawing.Point(758, 705)
        Me.txtvBCSTT.MaxLength = 888888
        Me.txtvBCSTT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtvBCSTT.MEUDecimais = 2
        Me.txtvBCSTT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvBCSTT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvBCSTT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtvBCSTT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvBCSTT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvBCSTT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtvBCSTT.Name = "txtvBCSTT"
        Me.txtvBCSTT.PassaFoco = Nothing
        Me.txtvBCSTT.Size = New System.Drawing.Size(81, 25)
        Me.txtvBCSTT.SizeHeight = 25
        Me.txtvBCSTT.TabIndex = 78201
        Me.txtvBCSTT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvBCSTT, "Valor da Base de Cálculo de ICMS - ST da NF")
        Me.txtvBCSTT.UF = Nothing
        Me.txtvBCSTT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvBCSTT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtvBCSTT.WaterMarkText = "0,00"
        '
        'txtvICMST
        '
        Me.txtvICMST.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvICMST.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvICMST.ArrowPersonalized = False
        Me.txtvICMST.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowOps
        Me.txtvICMST.BackColor = System.Drawing.SystemColors.Window
        Me.txtvICMST.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvICMST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvICMST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvICMST.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvICMST.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvICMST.Location = New System.Drawing.Point(846, 662)
        Me.txtvICMST.MaxLength = 888888
        Me.txtvICMST.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtvICMST.MEUDecimais = 2
        Me.txtvICMST.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvICMST.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvICMST.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtvICMST.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvICMST.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvICMST.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtvICMST.Name = "txtvICMST"
        Me.txtvICMST.PassaFoco = Nothing
        Me.txtvICMST.Size = New System.Drawing.Size(81, 25)
        Me.txtvICMST.SizeHeight = 25
        Me.txtvICMST.TabIndex = 78199
        Me.txtvICMST.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvICMST, "Valor Total do ICMS da NF")
        Me.txtvICMST.UF = Nothing
        Me.txtvICMST.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvICMST.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtvICMST.WaterMarkText = "0,00"
        '
        'txtvBCT
        '
        Me.txtvBCT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvBCT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvBCT.ArrowPersonalized = False
        Me.txtvBCT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowOps
        Me.txtvBCT.BackColor = System.Drawing.SystemColors.Window
        Me.txtvBCT.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvBCT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvBCT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvBCT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvBCT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvBCT.Location = New System.Drawing.Point(758, 662)
        Me.txtvBCT.MaxLength = 888888
        Me.txtvBCT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtvBCT.MEUDecimais = 2
        Me.txtvBCT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvBCT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvBCT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtvBCT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvBCT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvBCT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtvBCT.Name = "txtvBCT"
        Me.txtvBCT.PassaFoco = Nothing
        Me.txtvBCT.Size = New System.Drawing.Size(81, 25)
        Me.txtvBCT.SizeHeight = 25
        Me.txtvBCT.TabIndex = 78197
        Me.txtvBCT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvBCT, "Valor da Base de Cálculo de ICMS da NF")
        Me.txtvBCT.UF = Nothing
        Me.txtvBCT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvBCT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtvBCT.WaterMarkText = "0,00"
        '
        'txtvOutroT
        '
        Me.txtvOutroT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvOutroT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvOutroT.ArrowPersonalized = False
        Me.txtvOutroT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowOps
        Me.txtvOutroT.BackColor = System.Drawing.SystemColors.Window
        Me.txtvOutroT.BorderColor = System.Drawing.Color.Red
        Me.txtvOutroT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvOutroT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvOutroT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvOutroT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvOutroT.Location = New System.Drawing.Point(662, 705)
        Me.txtvOutroT.MaxLength = 888888
        Me.txtvOutroT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtvOutroT.MEUDecimais = 2
        Me.txtvOutroT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvOutroT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvOutroT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtvOutroT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvOutroT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvOutroT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtvOutroT.Name = "txtvOutroT"
        Me.txtvOutroT.PassaFoco = Nothing
        Me.txtvOutroT.Size = New System.Drawing.Size(81, 25)
        Me.txtvOutroT.SizeHeight = 25
        Me.txtvOutroT.TabIndex = 78195
        Me.txtvOutroT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvOutroT, "Valor Total de Outras  da NF")
        Me.txtvOutroT.UF = Nothing
        Me.txtvOutroT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvOutroT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtvOutroT.WaterMarkText = "0,00"
        '
        'txtvFreteT
        '
        Me.txtvFreteT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvFreteT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvFreteT.ArrowPersonalized = False
        Me.txtvFreteT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowOps
        Me.txtvFreteT.BackColor = System.Drawing.SystemColors.Window
        Me.txtvFreteT.BorderColor = System.Drawing.Color.Red
        Me.txtvFreteT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvFreteT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvFreteT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvFreteT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvFreteT.Location = New System.Drawing.Point(663, 662)
        Me.txtvFreteT.MaxLength = 888888
        Me.txtvFreteT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtvFreteT.MEUDecimais = 2
        Me.txtvFreteT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvFreteT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvFreteT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtvFreteT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvFreteT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvFreteT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtvFreteT.Name = "txtvFreteT"
        Me.txtvFreteT.PassaFoco = Nothing
        Me.txtvFreteT.Size = New System.Drawing.Size(81, 25)
        Me.txtvFreteT.SizeHeight = 25
        Me.txtvFreteT.TabIndex = 78194
        Me.txtvFreteT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvFreteT, "Valor Total da Soma do Frete da NF")
        Me.txtvFreteT.UF = Nothing
        Me.txtvFreteT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvFreteT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtvFreteT.WaterMarkText = "0,00"
        '
        'txtvSegT
        '
        Me.txtvSegT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvSegT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvSegT.ArrowPersonalized = False
        Me.txtvSegT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowOps
        Me.txtvSegT.BackColor = System.Drawing.SystemColors.Window
        Me.txtvSegT.BorderColor = System.Drawing.Color.Red
        Me.txtvSegT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvSegT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvSegT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvSegT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvSegT.Location = New System.Drawing.Point(576, 705)
        Me.txtvSegT.MaxLength = 888888
        Me.txtvSegT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtvSegT.MEUDecimais = 2
        Me.txtvSegT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvSegT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvSegT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtvSegT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvSegT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvSegT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtvSegT.Name = "txtvSegT"
        Me.txtvSegT.PassaFoco = Nothing
        Me.txtvSegT.Size = New System.Drawing.Size(81, 25)
        Me.txtvSegT.SizeHeight = 25
        Me.txtvSegT.TabIndex = 78191
        Me.txtvSegT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvSegT, "Valor Total do Seguro da NF")
        Me.txtvSegT.UF = Nothing
        Me.txtvSegT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvSegT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtvSegT.WaterMarkText = "0,00"
        '
        'txtvDescT
        '
        Me.txtvDescT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvDescT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvDescT.ArrowPersonalized = False
        Me.txtvDescT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowOps
        Me.txtvDescT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtvDescT.BorderColor = System.Drawing.Color.Red
        Me.txtvDescT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvDescT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvDescT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvDescT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvDescT.ForeColor = System.Drawing.Color.Red
        Me.txtvDescT.Location = New System.Drawing.Point(576, 662)
        Me.txtvDescT.MaxLength = 888888
        Me.txtvDescT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtvDescT.MEUDecimais = 2
        Me.txtvDescT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvDescT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvDescT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtvDescT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvDescT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvDescT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtvDescT.Name = "txtvDescT"
        Me.txtvDescT.PassaFoco = Nothing
        Me.txtvDescT.Size = New System.Drawing.Size(81, 25)
        Me.txtvDescT.SizeHeight = 25
        Me.txtvDescT.TabIndex = 78190
        Me.txtvDescT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvDescT, "Valor Total dos Descontos da NF")
        Me.txtvDescT.UF = Nothing
        Me.txtvDescT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvDescT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Texto
        Me.txtvDescT.WaterMarkText = "0,00"
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox2.ForeColor = System.Drawing.Color.Red
        Me.CheckBox2.Location = New System.Drawing.Point(206, 722)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(131, 17)
        Me.CheckBox2.TabIndex = 78232
        Me.CheckBox2.Text = "Não ver PERGUNTAS"
        Me.ToolTip1.SetToolTip(Me.CheckBox2, "Se marcado em alguns  casos o sistema não irá perguntar se deseja que o mesmo val" &
        "or seja atribuido aos demais itens da relação.")
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.DataPropertyName = "deletarvinculo"
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.ToolTipText = "Remover Vínculo ERRADO."
        Me.DataGridViewImageColumn1.Width = 40
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn2.DataPropertyName = "incluirVinculo"
        Me.DataGridViewImageColumn2.HeaderText = "#"
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewImageColumn2.ToolTipText = "Adicionar Vínculo ao Produto."
        Me.DataGridViewImageColumn2.Width = 40
        '
        'Label46
        '
        Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Location = New System.Drawing.Point(402, 640)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(75, 14)
        Me.Label46.TabIndex = 78210
        Me.Label46.Text = "Total Produtos"
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(930, 688)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(60, 14)
        Me.Label42.TabIndex = 78206
        Me.Label42.Text = "Valor do IPI"
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(930, 643)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(52, 14)
        Me.Label43.TabIndex = 78204
        Me.Label43.Text = "B.C do IPI"
        '
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(843, 688)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(82, 14)
        Me.Label40.TabIndex = 78202
        Me.Label40.Text = "Valor ICMS - ST"
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(755, 688)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(74, 14)
        Me.Label41.TabIndex = 78200
        Me.Label41.Text = "B.C.ICMS - ST"
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(843, 643)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(59, 14)
        Me.Label39.TabIndex = 78198
        Me.Label39.Text = "Valor ICMS"
        '
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(755, 643)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(51, 14)
        Me.Label38.TabIndex = 78196
        Me.Label38.Text = "B.C.ICMS"
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(660, 688)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 14)
        Me.Label36.TabIndex = 78193
        Me.Label36.Text = "Total Outras"
        '
        'Label37
        '
        Me.Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(660, 643)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(57, 14)
        Me.Label37.TabIndex = 78192
        Me.Label37.Text = "Total Frete"
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(573, 688)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(67, 14)
        Me.Label35.TabIndex = 78189
        Me.Label35.Text = "Total Seguro"
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(573, 643)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 14)
        Me.Label34.TabIndex = 78188
        Me.Label34.Text = "Total Descontos"
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(403, 687)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(115, 17)
        Me.Label33.TabIndex = 78187
        Me.Label33.Text = "Valor Total da NF"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "opcoesVermelho128.png")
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
        Me.lblProdutosVenda.Location = New System.Drawing.Point(99, 260)
        Me.lblProdutosVenda.Name = "lblProdutosVenda"
        Me.lblProdutosVenda.Size = New System.Drawing.Size(827, 249)
        Me.lblProdutosVenda.TabIndex = 78213
        Me.lblProdutosVenda.Text = "Não foi encontrado nenhum registro!"
        Me.lblProdutosVenda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblProdutosVenda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblProdutosVenda.UseVisualStyleBackColor = False
        Me.lblProdutosVenda.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(338, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 78215
        Me.Label2.Text = "Vincular Existente"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.Pb)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 740)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1024, 28)
        Me.SolarPanel1.TabIndex = 77953
        '
        'Pb
        '
        Me.Pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Pb.Location = New System.Drawing.Point(361, 3)
        Me.Pb.Name = "Pb"
        Me.Pb.OverlayTextColor = System.Drawing.Color.Black
        Me.Pb.Percentage = 0R
        Me.Pb.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pb.Size = New System.Drawing.Size(296, 24)
        Me.Pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pb.TabIndex = 78228
        Me.Pb.TextColor = System.Drawing.Color.DimGray
        Me.Pb.Visible = False
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(673, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1024, 42)
        Me.SolarBarraMenu.TabIndex = 77952
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(468, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Produtos Importados de XML - NF-e"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(967, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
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
        'MetroLabel9
        '
        Me.MetroLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel9.AutoSize = True
        Me.MetroLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel9.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel9.Location = New System.Drawing.Point(714, 586)
        Me.MetroLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel9.Name = "MetroLabel9"
        Me.MetroLabel9.Size = New System.Drawing.Size(225, 19)
        Me.MetroLabel9.TabIndex = 78225
        Me.MetroLabel9.Text = "CST/CSOSN Padrão para Cadastro :"
        '
        'frmProdutosImportadosNFe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.btnProdutos)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.txtCTri)
        Me.Controls.Add(Me.btnImportarNFe)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblProdutosVenda)
        Me.Controls.Add(Me.btnParcelamento)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.txtTotalVProd)
        Me.Controls.Add(Me.txtVTotal)
        Me.Controls.Add(Me.txtvIPIT)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.txtvBC_IPIT)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.txtvICMSSTT)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.txtvBCSTT)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.txtvICMST)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txtvBCT)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.txtvOutroT)
        Me.Controls.Add(Me.txtvFreteT)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.txtvSegT)
        Me.Controls.Add(Me.txtvDescT)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.dgvProdutos)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.lblAlerta)
        Me.Controls.Add(Me.MetroLabel9)
        Me.Controls.Add(Me.chkAlterarQQEmb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1024, 726)
        Me.Name = "frmProdutosImportadosNFe"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Produtos Importados XML - NF-e"
        Me.TopMost = True
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
