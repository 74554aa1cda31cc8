Partial Class frmNotaRererenciada
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotaRererenciada))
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
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gridNF = New System.Windows.Forms.DataGridView()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.seriee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adicionar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TipoNF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHVNFE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CPFCNPJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IEC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgRef = New System.Windows.Forms.DataGridView()
        Me.btIncluir = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.lblMensagem1 = New System.Windows.Forms.Button()
        Me.lblMensagem2 = New System.Windows.Forms.Button()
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
        Me.marcado = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.desmarcado = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.deletar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VFRETE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VSEGURO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VOUTRO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BCIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BCICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PBCICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BCICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRBCICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VIPI_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BCIPI_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PIPI_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblMensagemProdutos = New System.Windows.Forms.Button()
        Me.KachClazz4 = New System.Windows.Forms.Label()
        Me.KachClazz3 = New System.Windows.Forms.Label()
        Me.KachClazz2 = New System.Windows.Forms.Label()
        Me.KachClazz1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ChromeSeparator8 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ChromeSeparator7 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChromeSeparator6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChromeSeparator5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ChromeSeparator4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ChromeSeparator3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChromeSeparator2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ChromeSeparator1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChromeRadioButton2 = New System.Windows.Forms.RadioButton()
        Me.ChromeRadioButton1 = New System.Windows.Forms.RadioButton()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.SolarLabel9 = New Solar.Core.SolarLabel()
        Me.txtIE = New Solar.Core.SolarTextBox_()
        Me.cboUF = New Solar.Core.SolarComboBox_()
        Me.txtserie = New Solar.Core.SolarTextBox_()
        Me.SolarDataPicker1 = New Solar.Core.SolarDataPicker_()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.SolarTextBox1 = New Solar.Core.SolarTextBox_()
        Me.vTotProd = New Solar.Core.SolarTextBox_()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.CboFinalidade = New Solar.Core.SolarComboBox_()
        Me.txtAAMM = New Solar.Core.SolarTextBox_()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.txtcUF = New Solar.Core.SolarTextBox_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.txtCNPJ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.txtnNF = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.txtNFref = New Solar.Core.SolarTextBox_()
        Me.MetroLabel10 = New Solar.Core.SolarLabel()
        Me.cbomod = New Solar.Core.SolarComboBox_()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SolarSeparator2 = New Solar.Core.SolarSeparator()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.optNCli = New System.Windows.Forms.RadioButton()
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
        Me.tpDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nNF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cUF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AAMM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CNPJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.modelo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.serie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.remover = New System.Windows.Forms.DataGridViewImageColumn()
        Me.finalidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridNF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox1.SuspendLayout()
        Me.SolarPanel3.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.View.Fiscal.My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(189, 43)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(76, 62)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 77954
        Me.PictureBox2.TabStop = False
        '
        'gridNF
        '
        Me.gridNF.AllowUserToAddRows = False
        Me.gridNF.AllowUserToDeleteRows = False
        Me.gridNF.AllowUserToResizeRows = False
        Me.gridNF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridNF.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.gridNF.BackgroundColor = System.Drawing.Color.White
        Me.gridNF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridNF.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridNF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridNF.ColumnHeadersHeight = 31
        Me.gridNF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Doc, Me.seriee, Me.DEmis, Me.Empresa, Me.VDoc, Me.Adicionar, Me.TipoNF, Me.CHVNFE, Me.CPFCNPJ, Me.IEC})
        Me.gridNF.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridNF.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridNF.EnableHeadersVisualStyles = False
        Me.gridNF.GridColor = System.Drawing.Color.White
        Me.gridNF.Location = New System.Drawing.Point(4, 142)
        Me.gridNF.MultiSelect = False
        Me.gridNF.Name = "gridNF"
        Me.gridNF.ReadOnly = True
        Me.gridNF.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridNF.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridNF.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridNF.Size = New System.Drawing.Size(1159, 120)
        Me.gridNF.TabIndex = 78006
        '
        'Doc
        '
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Nota"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        '
        'seriee
        '
        Me.seriee.DataPropertyName = "serie"
        Me.seriee.HeaderText = "seriee"
        Me.seriee.Name = "seriee"
        Me.seriee.ReadOnly = True
        Me.seriee.Visible = False
        Me.seriee.Width = 78
        '
        'DEmis
        '
        Me.DEmis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmis.DataPropertyName = "DEmis"
        Me.DEmis.HeaderText = "Emissão"
        Me.DEmis.Name = "DEmis"
        Me.DEmis.ReadOnly = True
        '
        'Empresa
        '
        Me.Empresa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Empresa.DataPropertyName = "NClifor"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.ReadOnly = True
        '
        'VDoc
        '
        Me.VDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VDoc.DataPropertyName = "VDoc"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0,00"
        Me.VDoc.DefaultCellStyle = DataGridViewCellStyle4
        Me.VDoc.HeaderText = "Valor"
        Me.VDoc.Name = "VDoc"
        Me.VDoc.ReadOnly = True
        Me.VDoc.Width = 120
        '
        'Adicionar
        '
        Me.Adicionar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Adicionar.DataPropertyName = "Adicionar"
        Me.Adicionar.HeaderText = "#"
        Me.Adicionar.Image = Global.View.Fiscal.My.Resources.Resources.add16Preto
        Me.Adicionar.Name = "Adicionar"
        Me.Adicionar.ReadOnly = True
        Me.Adicionar.Width = 45
        '
        'TipoNF
        '
        Me.TipoNF.DataPropertyName = "TipoNF"
        Me.TipoNF.HeaderText = "TipoNF"
        Me.TipoNF.Name = "TipoNF"
        Me.TipoNF.ReadOnly = True
        Me.TipoNF.Visible = False
        Me.TipoNF.Width = 87
        '
        'CHVNFE
        '
        Me.CHVNFE.DataPropertyName = "CHVNFE"
        Me.CHVNFE.HeaderText = "CHVNFE"
        Me.CHVNFE.Name = "CHVNFE"
        Me.CHVNFE.ReadOnly = True
        Me.CHVNFE.Visible = False
        Me.CHVNFE.Width = 94
        '
        'CPFCNPJ
        '
        Me.CPFCNPJ.DataPropertyName = "CGC"
        Me.CPFCNPJ.HeaderText = "CPFCNPJ"
        Me.CPFCNPJ.Name = "CPFCNPJ"
        Me.CPFCNPJ.ReadOnly = True
        Me.CPFCNPJ.Visible = False
        Me.CPFCNPJ.Width = 97
        '
        'IEC
        '
        Me.IEC.DataPropertyName = "IE"
        Me.IEC.HeaderText = "IEC"
        Me.IEC.Name = "IEC"
        Me.IEC.ReadOnly = True
        Me.IEC.Visible = False
        Me.IEC.Width = 57
        '
        'dgRef
        '
        Me.dgRef.AllowUserToAddRows = False
        Me.dgRef.AllowUserToDeleteRows = False
        Me.dgRef.AllowUserToResizeRows = False
        Me.dgRef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgRef.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgRef.BackgroundColor = System.Drawing.Color.White
        Me.dgRef.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgRef.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgRef.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgRef.ColumnHeadersHeight = 31
        Me.dgRef.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tpDoc, Me.nNF, Me.Chave, Me.cUF, Me.AAMM, Me.CNPJ, Me.modelo, Me.serie, Me.IE, Me.remover, Me.finalidade})
        Me.dgRef.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgRef.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgRef.EnableHeadersVisualStyles = False
        Me.dgRef.GridColor = System.Drawing.Color.White
        Me.dgRef.Location = New System.Drawing.Point(4, 293)
        Me.dgRef.MultiSelect = False
        Me.dgRef.Name = "dgRef"
        Me.dgRef.ReadOnly = True
        Me.dgRef.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgRef.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgRef.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgRef.Size = New System.Drawing.Size(1159, 122)
        Me.dgRef.TabIndex = 78010
        '
        'btIncluir
        '
        Me.btIncluir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btIncluir.Location = New System.Drawing.Point(1036, 460)
        Me.btIncluir.Name = "btIncluir"
        Me.btIncluir.Size = New System.Drawing.Size(120, 30)
        Me.btIncluir.TabIndex = 78085
        Me.btIncluir.Text = "&Incluir"
        Me.btIncluir.UseVisualStyleBackColor = False
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnGravar.Location = New System.Drawing.Point(1036, 498)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(120, 30)
        Me.btnGravar.TabIndex = 78084
        Me.btnGravar.Text = "&Finalizar"
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'lblMensagem1
        '
        Me.lblMensagem1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem1.BackColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatAppearance.BorderSize = 0
        Me.lblMensagem1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem1.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem1.Image = CType(resources.GetObject("lblMensagem1.Image"), System.Drawing.Image)
        Me.lblMensagem1.Location = New System.Drawing.Point(27, 173)
        Me.lblMensagem1.Name = "lblMensagem1"
        Me.lblMensagem1.Size = New System.Drawing.Size(1096, 88)
        Me.lblMensagem1.TabIndex = 78003
        Me.lblMensagem1.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem1.UseVisualStyleBackColor = False
        Me.lblMensagem1.Visible = False
        '
        'lblMensagem2
        '
        Me.lblMensagem2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem2.BackColor = System.Drawing.Color.White
        Me.lblMensagem2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem2.FlatAppearance.BorderSize = 0
        Me.lblMensagem2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem2.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem2.Image = CType(resources.GetObject("lblMensagem2.Image"), System.Drawing.Image)
        Me.lblMensagem2.Location = New System.Drawing.Point(39, 324)
        Me.lblMensagem2.Name = "lblMensagem2"
        Me.lblMensagem2.Size = New System.Drawing.Size(1084, 88)
        Me.lblMensagem2.TabIndex = 78086
        Me.lblMensagem2.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem2.UseVisualStyleBackColor = False
        Me.lblMensagem2.Visible = False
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
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvProdutos.ColumnHeadersHeight = 39
        Me.dgvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CProd, Me.Ref, Me.NProd, Me.UN, Me.qCOM, Me.Baixar, Me.Retirado, Me.Saldo, Me.vUnCom, Me.vDesc, Me.vProd, Me.marcado, Me.desmarcado, Me.deletar, Me.Documento, Me.VFRETE, Me.VSEGURO, Me.VOUTRO, Me.BCIPI, Me.VIPI, Me.AIPI, Me.BCICMS, Me.PBCICMS, Me.VICMS, Me.AICMS, Me.BCICMSST, Me.AICMSST, Me.VICMSST, Me.PRBCICMS, Me.ID, Me.CST, Me.VIPI_2, Me.BCIPI_2, Me.PIPI_2})
        Me.dgvProdutos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProdutos.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvProdutos.EnableHeadersVisualStyles = False
        Me.dgvProdutos.GridColor = System.Drawing.Color.White
        Me.dgvProdutos.Location = New System.Drawing.Point(4, 570)
        Me.dgvProdutos.MultiSelect = False
        Me.dgvProdutos.Name = "dgvProdutos"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProdutos.Size = New System.Drawing.Size(1159, 209)
        Me.dgvProdutos.TabIndex = 78090
        '
        'CProd
        '
        Me.CProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProd.DataPropertyName = "CProd"
        DataGridViewCellStyle11.Format = "00000"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.CProd.DefaultCellStyle = DataGridViewCellStyle11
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
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "n4"
        Me.qCOM.DefaultCellStyle = DataGridViewCellStyle12
        Me.qCOM.HeaderText = "Quantidade"
        Me.qCOM.Name = "qCOM"
        Me.qCOM.ReadOnly = True
        '
        'Baixar
        '
        Me.Baixar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Baixar.DataPropertyName = "Baixar"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "n8"
        DataGridViewCellStyle13.NullValue = "0,00"
        Me.Baixar.DefaultCellStyle = DataGridViewCellStyle13
        Me.Baixar.HeaderText = "Devolver"
        Me.Baixar.Name = "Baixar"
        '
        'Retirado
        '
        Me.Retirado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Retirado.DataPropertyName = "Retirado"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "n4"
        DataGridViewCellStyle14.NullValue = "0,00"
        Me.Retirado.DefaultCellStyle = DataGridViewCellStyle14
        Me.Retirado.HeaderText = "Convertido"
        Me.Retirado.Name = "Retirado"
        Me.Retirado.ReadOnly = True
        Me.Retirado.Visible = False
        '
        'Saldo
        '
        Me.Saldo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "n4"
        DataGridViewCellStyle15.NullValue = "0,00"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle15
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        Me.Saldo.Visible = False
        '
        'vUnCom
        '
        Me.vUnCom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vUnCom.DataPropertyName = "VUn1"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "n4"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.vUnCom.DefaultCellStyle = DataGridViewCellStyle16
        Me.vUnCom.HeaderText = "Valor"
        Me.vUnCom.Name = "vUnCom"
        Me.vUnCom.ReadOnly = True
        Me.vUnCom.ToolTipText = "Informar o valor unitário de comercialização do produto"
        Me.vUnCom.Width = 120
        '
        'vDesc
        '
        Me.vDesc.DataPropertyName = "ADesc"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "n4"
        DataGridViewCellStyle17.NullValue = "0,00"
        Me.vDesc.DefaultCellStyle = DataGridViewCellStyle17
        Me.vDesc.HeaderText = "Desconto"
        Me.vDesc.Name = "vDesc"
        Me.vDesc.ReadOnly = True
        Me.vDesc.Width = 99
        '
        'vProd
        '
        Me.vProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vProd.DataPropertyName = "VTot"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "n4"
        Me.vProd.DefaultCellStyle = DataGridViewCellStyle18
        Me.vProd.HeaderText = "Total"
        Me.vProd.Name = "vProd"
        Me.vProd.ReadOnly = True
        Me.vProd.Width = 120
        '
        'marcado
        '
        Me.marcado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.marcado.DataPropertyName = "marcado"
        Me.marcado.HeaderText = "Incluir"
        Me.marcado.Name = "marcado"
        Me.marcado.ToolTipText = "Converter apenas que estiverem marcados."
        Me.marcado.Width = 70
        '
        'desmarcado
        '
        Me.desmarcado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.desmarcado.DataPropertyName = "desmarcado"
        Me.desmarcado.HeaderText = "#"
        Me.desmarcado.Name = "desmarcado"
        Me.desmarcado.ToolTipText = "Serão removidos todos demais produtos da relação"
        Me.desmarcado.Visible = False
        Me.desmarcado.Width = 30
        '
        'deletar
        '
        Me.deletar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.deletar.DataPropertyName = "deletar"
        Me.deletar.HeaderText = "#"
        Me.deletar.Image = Global.View.Fiscal.My.Resources.Resources.lixeira16Preto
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
        Me.Documento.Width = 112
        '
        'VFRETE
        '
        Me.VFRETE.DataPropertyName = "VFRETE"
        Me.VFRETE.HeaderText = "VFRETE"
        Me.VFRETE.Name = "VFRETE"
        Me.VFRETE.Visible = False
        Me.VFRETE.Width = 95
        '
        'VSEGURO
        '
        Me.VSEGURO.DataPropertyName = "VSEGURO"
        Me.VSEGURO.HeaderText = "VSEGURO"
        Me.VSEGURO.Name = "VSEGURO"
        Me.VSEGURO.Visible = False
        Me.VSEGURO.Width = 111
        '
        'VOUTRO
        '
        Me.VOUTRO.DataPropertyName = "VOUTRO"
        Me.VOUTRO.HeaderText = "VOUTRO"
        Me.VOUTRO.Name = "VOUTRO"
        Me.VOUTRO.Visible = False
        Me.VOUTRO.Width = 98
        '
        'BCIPI
        '
        Me.BCIPI.DataPropertyName = "BCIPI"
        Me.BCIPI.HeaderText = "BCIPI"
        Me.BCIPI.Name = "BCIPI"
        Me.BCIPI.Visible = False
        Me.BCIPI.Width = 72
        '
        'VIPI
        '
        Me.VIPI.DataPropertyName = "VIPI"
        Me.VIPI.HeaderText = "VIPI"
        Me.VIPI.Name = "VIPI"
        Me.VIPI.Visible = False
        Me.VIPI.Width = 60
        '
        'AIPI
        '
        Me.AIPI.DataPropertyName = "AIPI"
        Me.AIPI.HeaderText = "AIPI"
        Me.AIPI.Name = "AIPI"
        Me.AIPI.Visible = False
        Me.AIPI.Width = 60
        '
        'BCICMS
        '
        Me.BCICMS.DataPropertyName = "BCICMS"
        Me.BCICMS.HeaderText = "BCICMS"
        Me.BCICMS.Name = "BCICMS"
        Me.BCICMS.Visible = False
        Me.BCICMS.Width = 94
        '
        'PBCICMS
        '
        Me.PBCICMS.DataPropertyName = "PBCICMS"
        Me.PBCICMS.HeaderText = "PBCICMS"
        Me.PBCICMS.Name = "PBCICMS"
        Me.PBCICMS.Visible = False
        Me.PBCICMS.Width = 105
        '
        'VICMS
        '
        Me.VICMS.DataPropertyName = "VICMS"
        Me.VICMS.HeaderText = "VICMS"
        Me.VICMS.Name = "VICMS"
        Me.VICMS.Visible = False
        Me.VICMS.Width = 82
        '
        'AICMS
        '
        Me.AICMS.DataPropertyName = "AICMS"
        Me.AICMS.HeaderText = "AICMS"
        Me.AICMS.Name = "AICMS"
        Me.AICMS.Visible = False
        Me.AICMS.Width = 82
        '
        'BCICMSST
        '
        Me.BCICMSST.DataPropertyName = "BCICMSST"
        Me.BCICMSST.HeaderText = "BCICMSST"
        Me.BCICMSST.Name = "BCICMSST"
        Me.BCICMSST.Visible = False
        Me.BCICMSST.Width = 114
        '
        'AICMSST
        '
        Me.AICMSST.DataPropertyName = "AICMSST"
        Me.AICMSST.HeaderText = "AICMSST"
        Me.AICMSST.Name = "AICMSST"
        Me.AICMSST.Visible = False
        Me.AICMSST.Width = 102
        '
        'VICMSST
        '
        Me.VICMSST.DataPropertyName = "VICMSST"
        Me.VICMSST.HeaderText = "VICMSST"
        Me.VICMSST.Name = "VICMSST"
        Me.VICMSST.Visible = False
        Me.VICMSST.Width = 102
        '
        'PRBCICMS
        '
        Me.PRBCICMS.DataPropertyName = "PRBCICMS"
        Me.PRBCICMS.HeaderText = "PRBCICMS"
        Me.PRBCICMS.Name = "PRBCICMS"
        Me.PRBCICMS.Visible = False
        Me.PRBCICMS.Width = 116
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Visible = False
        Me.ID.Width = 47
        '
        'CST
        '
        Me.CST.DataPropertyName = "CST"
        Me.CST.HeaderText = "CST"
        Me.CST.Name = "CST"
        Me.CST.Visible = False
        Me.CST.Width = 64
        '
        'VIPI_2
        '
        Me.VIPI_2.DataPropertyName = "VunAp"
        Me.VIPI_2.HeaderText = "VIPI_2"
        Me.VIPI_2.Name = "VIPI_2"
        Me.VIPI_2.Visible = False
        Me.VIPI_2.Width = 78
        '
        'BCIPI_2
        '
        Me.BCIPI_2.DataPropertyName = "BCIPI_2"
        Me.BCIPI_2.HeaderText = "BCIPI_2"
        Me.BCIPI_2.Name = "BCIPI_2"
        Me.BCIPI_2.Visible = False
        Me.BCIPI_2.Width = 90
        '
        'PIPI_2
        '
        Me.PIPI_2.DataPropertyName = "PIPI_2"
        Me.PIPI_2.HeaderText = "PIPI_2"
        Me.PIPI_2.Name = "PIPI_2"
        Me.PIPI_2.Visible = False
        Me.PIPI_2.Width = 78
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
        Me.lblMensagemProdutos.Location = New System.Drawing.Point(39, 625)
        Me.lblMensagemProdutos.Name = "lblMensagemProdutos"
        Me.lblMensagemProdutos.Size = New System.Drawing.Size(1084, 95)
        Me.lblMensagemProdutos.TabIndex = 78093
        Me.lblMensagemProdutos.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemProdutos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemProdutos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemProdutos.UseVisualStyleBackColor = False
        Me.lblMensagemProdutos.Visible = False
        '
        'KachClazz4
        '
        Me.KachClazz4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz4.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz4.Location = New System.Drawing.Point(4, 535)
        Me.KachClazz4.Name = "KachClazz4"
        Me.KachClazz4.Size = New System.Drawing.Size(189, 23)
        Me.KachClazz4.TabIndex = 78092
        Me.KachClazz4.Text = "Produtos do XML"
        '
        'KachClazz3
        '
        Me.KachClazz3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz3.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz3.Location = New System.Drawing.Point(0, 422)
        Me.KachClazz3.Name = "KachClazz3"
        Me.KachClazz3.Size = New System.Drawing.Size(294, 20)
        Me.KachClazz3.TabIndex = 78014
        Me.KachClazz3.Text = "Lançar Manualmente"
        '
        'KachClazz2
        '
        Me.KachClazz2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz2.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz2.Location = New System.Drawing.Point(3, 269)
        Me.KachClazz2.Name = "KachClazz2"
        Me.KachClazz2.Size = New System.Drawing.Size(294, 23)
        Me.KachClazz2.TabIndex = 78012
        Me.KachClazz2.Text = "Relação das Notas Referênciadas"
        '
        'KachClazz1
        '
        Me.KachClazz1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz1.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz1.Location = New System.Drawing.Point(3, 115)
        Me.KachClazz1.Name = "KachClazz1"
        Me.KachClazz1.Size = New System.Drawing.Size(216, 23)
        Me.KachClazz1.TabIndex = 78008
        Me.KachClazz1.Text = "Documentos Encontrados "
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(832, 539)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(186, 17)
        Me.Label9.TabIndex = 78095
        Me.Label9.Text = "Total Produtos do(s) XML'(s):"
        '
        'ChromeSeparator8
        '
        Me.ChromeSeparator8.Location = New System.Drawing.Point(0, 0)
        Me.ChromeSeparator8.Margin = New System.Windows.Forms.Padding(0)
        Me.ChromeSeparator8.Name = "ChromeSeparator8"
        Me.ChromeSeparator8.Size = New System.Drawing.Size(1163, 807)
        Me.ChromeSeparator8.TabIndex = 78101
        Me.ChromeSeparator8.TabStop = False
        '
        'ChromeSeparator7
        '
        Me.ChromeSeparator7.Location = New System.Drawing.Point(0, 0)
        Me.ChromeSeparator7.Margin = New System.Windows.Forms.Padding(0)
        Me.ChromeSeparator7.Name = "ChromeSeparator7"
        Me.ChromeSeparator7.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4})
        Me.ChromeSeparator7.Size = New System.Drawing.Size(1163, 807)
        Me.ChromeSeparator7.TabIndex = 78102
        Me.ChromeSeparator7.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 1
        Me.LineShape4.X2 = 1162
        Me.LineShape4.Y1 = 107
        Me.LineShape4.Y2 = 107
        '
        'ChromeSeparator6
        '
        Me.ChromeSeparator6.Location = New System.Drawing.Point(0, 0)
        Me.ChromeSeparator6.Margin = New System.Windows.Forms.Padding(0)
        Me.ChromeSeparator6.Name = "ChromeSeparator6"
        Me.ChromeSeparator6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape5})
        Me.ChromeSeparator6.Size = New System.Drawing.Size(1163, 807)
        Me.ChromeSeparator6.TabIndex = 78103
        Me.ChromeSeparator6.TabStop = False
        '
        'LineShape5
        '
        Me.LineShape5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = -7
        Me.LineShape5.X2 = 1163
        Me.LineShape5.Y1 = 267
        Me.LineShape5.Y2 = 267
        '
        'ChromeSeparator5
        '
        Me.ChromeSeparator5.Location = New System.Drawing.Point(0, 0)
        Me.ChromeSeparator5.Margin = New System.Windows.Forms.Padding(0)
        Me.ChromeSeparator5.Name = "ChromeSeparator5"
        Me.ChromeSeparator5.Size = New System.Drawing.Size(1163, 807)
        Me.ChromeSeparator5.TabIndex = 78104
        Me.ChromeSeparator5.TabStop = False
        '
        'ChromeSeparator4
        '
        Me.ChromeSeparator4.Location = New System.Drawing.Point(0, 0)
        Me.ChromeSeparator4.Margin = New System.Windows.Forms.Padding(0)
        Me.ChromeSeparator4.Name = "ChromeSeparator4"
        Me.ChromeSeparator4.Size = New System.Drawing.Size(1163, 807)
        Me.ChromeSeparator4.TabIndex = 78105
        Me.ChromeSeparator4.TabStop = False
        '
        'ChromeSeparator3
        '
        Me.ChromeSeparator3.Location = New System.Drawing.Point(0, 0)
        Me.ChromeSeparator3.Margin = New System.Windows.Forms.Padding(0)
        Me.ChromeSeparator3.Name = "ChromeSeparator3"
        Me.ChromeSeparator3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape6, Me.LineShape2, Me.LineShape1})
        Me.ChromeSeparator3.Size = New System.Drawing.Size(1163, 807)
        Me.ChromeSeparator3.TabIndex = 78106
        Me.ChromeSeparator3.TabStop = False
        '
        'LineShape6
        '
        Me.LineShape6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape6.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = -7
        Me.LineShape6.X2 = 1162
        Me.LineShape6.Y1 = 563
        Me.LineShape6.Y2 = 563
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 1
        Me.LineShape2.X2 = 1162
        Me.LineShape2.Y1 = 443
        Me.LineShape2.Y2 = 443
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 1
        Me.LineShape1.X2 = 1162
        Me.LineShape1.Y1 = 419
        Me.LineShape1.Y2 = 419
        '
        'ChromeSeparator2
        '
        Me.ChromeSeparator2.Location = New System.Drawing.Point(0, 0)
        Me.ChromeSeparator2.Margin = New System.Windows.Forms.Padding(0)
        Me.ChromeSeparator2.Name = "ChromeSeparator2"
        Me.ChromeSeparator2.Size = New System.Drawing.Size(1163, 807)
        Me.ChromeSeparator2.TabIndex = 78107
        Me.ChromeSeparator2.TabStop = False
        '
        'ChromeSeparator1
        '
        Me.ChromeSeparator1.Location = New System.Drawing.Point(0, 0)
        Me.ChromeSeparator1.Margin = New System.Windows.Forms.Padding(0)
        Me.ChromeSeparator1.Name = "ChromeSeparator1"
        Me.ChromeSeparator1.Size = New System.Drawing.Size(1163, 807)
        Me.ChromeSeparator1.TabIndex = 78108
        Me.ChromeSeparator1.TabStop = False
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.ChromeRadioButton2)
        Me.NsGroupBox1.Controls.Add(Me.ChromeRadioButton1)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(0, 43)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(183, 62)
        Me.NsGroupBox1.TabIndex = 77952
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Está Buscando por notas de produtos que :"
        '
        'ChromeRadioButton2
        '
        Me.ChromeRadioButton2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ChromeRadioButton2.Location = New System.Drawing.Point(89, 20)
        Me.ChromeRadioButton2.Name = "ChromeRadioButton2"
        Me.ChromeRadioButton2.Size = New System.Drawing.Size(88, 20)
        Me.ChromeRadioButton2.TabIndex = 0
        Me.ChromeRadioButton2.Text = "Vendeu"
        '
        'ChromeRadioButton1
        '
        Me.ChromeRadioButton1.Checked = True
        Me.ChromeRadioButton1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ChromeRadioButton1.Location = New System.Drawing.Point(89, 40)
        Me.ChromeRadioButton1.Name = "ChromeRadioButton1"
        Me.ChromeRadioButton1.Size = New System.Drawing.Size(88, 20)
        Me.ChromeRadioButton1.TabIndex = 1
        Me.ChromeRadioButton1.TabStop = True
        Me.ChromeRadioButton1.Text = "Comprou"
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1159, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 737)
        Me.lblRight.TabIndex = 78176
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 737)
        Me.lblLeft.TabIndex = 78177
        '
        'SolarLabel9
        '
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel9.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel9.Location = New System.Drawing.Point(718, 504)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(124, 19)
        Me.SolarLabel9.TabIndex = 78110
        Me.SolarLabel9.Text = "Inscrição Estadual :"
        '
        'txtIE
        '
        Me.txtIE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtIE.ArrowPersonalized = False
        Me.txtIE.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sinal
        Me.txtIE.BackColor = System.Drawing.SystemColors.Window
        Me.txtIE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtIE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtIE.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtIE.Location = New System.Drawing.Point(848, 499)
        Me.txtIE.MaxLength = 88888
        Me.txtIE.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Alfa
        Me.txtIE.MEUDecimais = 2
        Me.txtIE.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtIE.MEULostFocusColor = System.Drawing.Color.White
        Me.txtIE.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtIE.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtIE.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtIE.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfanumerico
        Me.txtIE.Name = "txtIE"
        Me.txtIE.PassaFoco = Me.cboUF
        Me.txtIE.Size = New System.Drawing.Size(170, 25)
        Me.txtIE.SizeHeight = 25
        Me.txtIE.TabIndex = 78109
        Me.txtIE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIE, "I.E Informar apenas em caso de ser nota fiscal de Produtor Rural.")
        Me.txtIE.UF = Nothing
        Me.txtIE.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtIE.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativado
        Me.txtIE.WaterMarkText = "I.E (NF-produtor)"
        '
        'cboUF
        '
        Me.cboUF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboUF.ArrowPersonalized = False
        Me.cboUF.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Bloco
        Me.cboUF.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboUF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboUF.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboUF.FormattingEnabled = True
        Me.cboUF.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboUF.ItemHeight = 17
        Me.cboUF.Items.AddRange(New Object() {"AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"})
        Me.cboUF.Location = New System.Drawing.Point(38, 503)
        Me.cboUF.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Numerico
        Me.cboUF.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboUF.MEULostFocusColor = System.Drawing.Color.White
        Me.cboUF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboUF.MEUWatermark = "Obrigatório"
        Me.cboUF.Name = "cboUF"
        Me.cboUF.PassaFoco = Me.txtserie
        Me.cboUF.Size = New System.Drawing.Size(57, 25)
        Me.cboUF.SizeHeight = 25
        Me.cboUF.TabIndex = 78028
        Me.cboUF.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboUF.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Ativado
        Me.cboUF.WaterMarkText = "Obrigatório"
        '
        'txtserie
        '
        Me.txtserie.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtserie.ArrowPersonalized = False
        Me.txtserie.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sinal
        Me.txtserie.BackColor = System.Drawing.SystemColors.Window
        Me.txtserie.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtserie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtserie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtserie.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtserie.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtserie.Location = New System.Drawing.Point(186, 503)
        Me.txtserie.MaxLength = 88888
        Me.txtserie.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Alfa
        Me.txtserie.MEUDecimais = 2
        Me.txtserie.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtserie.MEULostFocusColor = System.Drawing.Color.White
        Me.txtserie.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtserie.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtserie.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtserie.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfanumerico
        Me.txtserie.Name = "txtserie"
        Me.txtserie.PassaFoco = Me.SolarDataPicker1
        Me.txtserie.Size = New System.Drawing.Size(42, 25)
        Me.txtserie.SizeHeight = 25
        Me.txtserie.TabIndex = 106
        Me.txtserie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtserie, "Série da NF")
        Me.txtserie.UF = Nothing
        Me.txtserie.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtserie.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativado
        Me.txtserie.WaterMarkText = "Série"
        '
        'SolarDataPicker1
        '
        Me.SolarDataPicker1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarDataPicker1.ArrowPersonalized = False
        Me.SolarDataPicker1.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Sinal
        Me.SolarDataPicker1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarDataPicker1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarDataPicker1.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.SolarDataPicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.SolarDataPicker1.Location = New System.Drawing.Point(305, 503)
        Me.SolarDataPicker1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarDataPicker1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarDataPicker1.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.SolarDataPicker1.Name = "SolarDataPicker1"
        Me.SolarDataPicker1.Size = New System.Drawing.Size(109, 25)
        Me.SolarDataPicker1.SizeHeight = 25
        Me.SolarDataPicker1.TabIndex = 107
        Me.SolarDataPicker1.Value = New Date(2017, 5, 19, 0, 0, 0, 0)
        Me.SolarDataPicker1.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarDataPicker1.WaterMarkText = "Opcional"
        '
        'SolarUIButtonRodape2
        '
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
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(542, 535)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 78100
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape2, "Remover TODOS os demais itens desmarcados.")
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'SolarUIButtonRodape1
        '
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
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(514, 535)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 78099
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape1, "Marcar como item que será utilizado.")
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'SolarLabel8
        '
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel8.Location = New System.Drawing.Point(199, 538)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(139, 19)
        Me.SolarLabel8.TabIndex = 78097
        Me.SolarLabel8.Text = "Filtrar no Resultado : "
        '
        'SolarTextBox1
        '
        Me.SolarTextBox1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox1.ArrowPersonalized = False
        Me.SolarTextBox1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sinal
        Me.SolarTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SolarTextBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarTextBox1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.SolarTextBox1.Location = New System.Drawing.Point(344, 535)
        Me.SolarTextBox1.MaxLength = 88888
        Me.SolarTextBox1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Alfa
        Me.SolarTextBox1.MEUDecimais = 2
        Me.SolarTextBox1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.SolarTextBox1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.SolarTextBox1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.SolarTextBox1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.SolarTextBox1.Name = "SolarTextBox1"
        Me.SolarTextBox1.PassaFoco = Me.cboUF
        Me.SolarTextBox1.Size = New System.Drawing.Size(164, 25)
        Me.SolarTextBox1.SizeHeight = 25
        Me.SolarTextBox1.TabIndex = 78096
        Me.SolarTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.SolarTextBox1, "Referência do Item")
        Me.SolarTextBox1.UF = Nothing
        Me.SolarTextBox1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.SolarTextBox1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativado
        Me.SolarTextBox1.WaterMarkText = "Código/Referência"
        '
        'vTotProd
        '
        Me.vTotProd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.vTotProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.vTotProd.ArrowPersonalized = False
        Me.vTotProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sinal
        Me.vTotProd.BackColor = System.Drawing.SystemColors.Window
        Me.vTotProd.BorderColor = System.Drawing.Color.Green
        Me.vTotProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vTotProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.vTotProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.vTotProd.Location = New System.Drawing.Point(1027, 533)
        Me.vTotProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Normal
        Me.vTotProd.MEUDecimais = 2
        Me.vTotProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.vTotProd.MEULostFocusColor = System.Drawing.Color.White
        Me.vTotProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.vTotProd.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.vTotProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.vTotProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.vTotProd.Name = "vTotProd"
        Me.vTotProd.PassaFoco = Nothing
        Me.vTotProd.Size = New System.Drawing.Size(128, 25)
        Me.vTotProd.SizeHeight = 25
        Me.vTotProd.TabIndex = 78094
        Me.vTotProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.vTotProd.UF = Nothing
        Me.vTotProd.WaterMarkColor = System.Drawing.Color.Silver
        Me.vTotProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativado
        Me.vTotProd.WaterMarkText = "0,00"
        '
        'SolarLabel7
        '
        Me.SolarLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel7.Location = New System.Drawing.Point(979, 117)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(77, 19)
        Me.SolarLabel7.TabIndex = 78088
        Me.SolarLabel7.Text = "Finalidade :"
        '
        'CboFinalidade
        '
        Me.CboFinalidade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboFinalidade.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.CboFinalidade.ArrowPersonalized = False
        Me.CboFinalidade.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Bloco
        Me.CboFinalidade.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.CboFinalidade.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.CboFinalidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFinalidade.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CboFinalidade.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.CboFinalidade.FormattingEnabled = True
        Me.CboFinalidade.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.CboFinalidade.ItemHeight = 17
        Me.CboFinalidade.Items.AddRange(New Object() {"1-NORMAL", "2-COMPLE", "3-AJUSTE", "4-DEV/RET"})
        Me.CboFinalidade.Location = New System.Drawing.Point(1056, 115)
        Me.CboFinalidade.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Numerico
        Me.CboFinalidade.MEUFocusColor = System.Drawing.Color.Gold
        Me.CboFinalidade.MEULostFocusColor = System.Drawing.Color.White
        Me.CboFinalidade.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.CboFinalidade.MEUWatermark = "Obrigatório"
        Me.CboFinalidade.Name = "CboFinalidade"
        Me.CboFinalidade.PassaFoco = Nothing
        Me.CboFinalidade.Size = New System.Drawing.Size(100, 25)
        Me.CboFinalidade.SizeHeight = 25
        Me.CboFinalidade.TabIndex = 78087
        Me.CboFinalidade.WaterMarkColor = System.Drawing.Color.Silver
        Me.CboFinalidade.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Ativado
        Me.CboFinalidade.WaterMarkText = "Obrigatório"
        '
        'txtAAMM
        '
        Me.txtAAMM.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAAMM.ArrowPersonalized = False
        Me.txtAAMM.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sinal
        Me.txtAAMM.BackColor = System.Drawing.SystemColors.Window
        Me.txtAAMM.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAAMM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAAMM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAAMM.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAAMM.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAAMM.Location = New System.Drawing.Point(420, 503)
        Me.txtAAMM.MaxLength = 88888
        Me.txtAAMM.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Normal
        Me.txtAAMM.MEUDecimais = 2
        Me.txtAAMM.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAAMM.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAAMM.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAAMM.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAAMM.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAAMM.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfanumerico
        Me.txtAAMM.Name = "txtAAMM"
        Me.txtAAMM.PassaFoco = Nothing
        Me.txtAAMM.Size = New System.Drawing.Size(54, 25)
        Me.txtAAMM.SizeHeight = 25
        Me.txtAAMM.TabIndex = 108
        Me.txtAAMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAAMM, "Ano / Mês Emissão da NF")
        Me.txtAAMM.UF = Nothing
        Me.txtAAMM.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAAMM.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativado
        Me.txtAAMM.WaterMarkText = "AAMM"
        '
        'SolarLabel6
        '
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel6.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel6.Location = New System.Drawing.Point(234, 505)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(65, 19)
        Me.SolarLabel6.TabIndex = 78032
        Me.SolarLabel6.Text = "Emissão :"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel5.Location = New System.Drawing.Point(140, 505)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(45, 19)
        Me.SolarLabel5.TabIndex = 78029
        Me.SolarLabel5.Text = "Série :"
        '
        'txtcUF
        '
        Me.txtcUF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtcUF.ArrowPersonalized = False
        Me.txtcUF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sinal
        Me.txtcUF.BackColor = System.Drawing.SystemColors.Window
        Me.txtcUF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtcUF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcUF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcUF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtcUF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtcUF.Location = New System.Drawing.Point(101, 503)
        Me.txtcUF.MaxLength = 88888
        Me.txtcUF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Normal
        Me.txtcUF.MEUDecimais = 2
        Me.txtcUF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtcUF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtcUF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtcUF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtcUF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtcUF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfanumerico
        Me.txtcUF.Name = "txtcUF"
        Me.txtcUF.PassaFoco = Nothing
        Me.txtcUF.Size = New System.Drawing.Size(33, 25)
        Me.txtcUF.SizeHeight = 25
        Me.txtcUF.TabIndex = 105
        Me.txtcUF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtcUF, "Código da UF")
        Me.txtcUF.UF = Nothing
        Me.txtcUF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtcUF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativado
        Me.txtcUF.WaterMarkText = "CUF"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel4.Location = New System.Drawing.Point(4, 505)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(33, 19)
        Me.SolarLabel4.TabIndex = 78026
        Me.SolarLabel4.Text = "UF :"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel3.Location = New System.Drawing.Point(766, 475)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(76, 19)
        Me.SolarLabel3.TabIndex = 78024
        Me.SolarLabel3.Text = "CNPJ/CPF :"
        '
        'txtCNPJ
        '
        Me.txtCNPJ.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCNPJ.ArrowPersonalized = False
        Me.txtCNPJ.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sinal
        Me.txtCNPJ.BackColor = System.Drawing.SystemColors.Window
        Me.txtCNPJ.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCNPJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCNPJ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCNPJ.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCNPJ.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCNPJ.Location = New System.Drawing.Point(848, 472)
        Me.txtCNPJ.MaxLength = 88888
        Me.txtCNPJ.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Alfa
        Me.txtCNPJ.MEUDecimais = 2
        Me.txtCNPJ.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCNPJ.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCNPJ.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCNPJ.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCNPJ.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCNPJ.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfanumerico
        Me.txtCNPJ.Name = "txtCNPJ"
        Me.txtCNPJ.PassaFoco = Me.cboUF
        Me.txtCNPJ.Size = New System.Drawing.Size(170, 25)
        Me.txtCNPJ.SizeHeight = 25
        Me.txtCNPJ.TabIndex = 103
        Me.txtCNPJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCNPJ, "CNPJ do Emitente")
        Me.txtCNPJ.UF = Nothing
        Me.txtCNPJ.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCNPJ.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativado
        Me.txtCNPJ.WaterMarkText = "informe o cpf ou cnpj"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel2.Location = New System.Drawing.Point(553, 475)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(119, 19)
        Me.SolarLabel2.TabIndex = 78022
        Me.SolarLabel2.Text = "Número da Nota :"
        '
        'txtnNF
        '
        Me.txtnNF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtnNF.ArrowPersonalized = False
        Me.txtnNF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sinal
        Me.txtnNF.BackColor = System.Drawing.SystemColors.Window
        Me.txtnNF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtnNF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtnNF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnNF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtnNF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtnNF.Location = New System.Drawing.Point(677, 473)
        Me.txtnNF.MaxLength = 88888
        Me.txtnNF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Alfa
        Me.txtnNF.MEUDecimais = 2
        Me.txtnNF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtnNF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtnNF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtnNF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtnNF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtnNF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfanumerico
        Me.txtnNF.Name = "txtnNF"
        Me.txtnNF.PassaFoco = Me.txtCNPJ
        Me.txtnNF.Size = New System.Drawing.Size(83, 25)
        Me.txtnNF.SizeHeight = 25
        Me.txtnNF.TabIndex = 102
        Me.txtnNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtnNF, "Número da NF")
        Me.txtnNF.UF = Nothing
        Me.txtnNF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtnNF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativado
        Me.txtnNF.WaterMarkText = "Nº"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel1.Location = New System.Drawing.Point(174, 474)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(54, 19)
        Me.SolarLabel1.TabIndex = 78020
        Me.SolarLabel1.Text = "Chave :"
        '
        'txtNFref
        '
        Me.txtNFref.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNFref.ArrowPersonalized = False
        Me.txtNFref.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sinal
        Me.txtNFref.BackColor = System.Drawing.SystemColors.Window
        Me.txtNFref.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNFref.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNFref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNFref.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNFref.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNFref.Location = New System.Drawing.Point(228, 473)
        Me.txtNFref.MaxLength = 88888
        Me.txtNFref.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Alfa
        Me.txtNFref.MEUDecimais = 2
        Me.txtNFref.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNFref.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNFref.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNFref.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNFref.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNFref.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfanumerico
        Me.txtNFref.Name = "txtNFref"
        Me.txtNFref.PassaFoco = Nothing
        Me.txtNFref.Size = New System.Drawing.Size(319, 25)
        Me.txtNFref.SizeHeight = 25
        Me.txtNFref.TabIndex = 101
        Me.txtNFref.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNFref.UF = Nothing
        Me.txtNFref.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNFref.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativado
        Me.txtNFref.WaterMarkText = "Chave Nota Modelo 55"
        '
        'MetroLabel10
        '
        Me.MetroLabel10.AutoSize = True
        Me.MetroLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel10.ForeColor = System.Drawing.Color.SteelBlue
        Me.MetroLabel10.Location = New System.Drawing.Point(4, 474)
        Me.MetroLabel10.Name = "MetroLabel10"
        Me.MetroLabel10.Size = New System.Drawing.Size(63, 19)
        Me.MetroLabel10.TabIndex = 78018
        Me.MetroLabel10.Text = "Modelo :"
        '
        'cbomod
        '
        Me.cbomod.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbomod.ArrowPersonalized = False
        Me.cbomod.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Bloco
        Me.cbomod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbomod.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbomod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbomod.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cbomod.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cbomod.FormattingEnabled = True
        Me.cbomod.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbomod.ItemHeight = 17
        Me.cbomod.Items.AddRange(New Object() {"55-NF-e", "01-Normal", "04-Produtor"})
        Me.cbomod.Location = New System.Drawing.Point(68, 473)
        Me.cbomod.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Numerico
        Me.cbomod.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbomod.MEULostFocusColor = System.Drawing.Color.White
        Me.cbomod.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cbomod.MEUWatermark = "Obrigatório"
        Me.cbomod.Name = "cbomod"
        Me.cbomod.PassaFoco = Nothing
        Me.cbomod.Size = New System.Drawing.Size(101, 25)
        Me.cbomod.SizeHeight = 25
        Me.cbomod.TabIndex = 100
        Me.cbomod.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbomod.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Ativado
        Me.cbomod.WaterMarkText = "Obrigatório"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(3, 449)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(262, 19)
        Me.MetroLabel7.TabIndex = 78016
        Me.MetroLabel7.Text = "Informações do Documento Referênciado"
        '
        'SolarPanel3
        '
        Me.SolarPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.Controls.Add(Me.Label3)
        Me.SolarPanel3.Controls.Add(Me.SolarSeparator2)
        Me.SolarPanel3.Controls.Add(Me.dtFim)
        Me.SolarPanel3.Controls.Add(Me.dtInicio)
        Me.SolarPanel3.Controls.Add(Me.Label2)
        Me.SolarPanel3.Controls.Add(Me.Label1)
        Me.SolarPanel3.Controls.Add(Me.txtParametro)
        Me.SolarPanel3.Controls.Add(Me.optNCli)
        Me.SolarPanel3.Controls.Add(Me.optDoc)
        Me.SolarPanel3.Location = New System.Drawing.Point(186, 43)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(977, 65)
        Me.SolarPanel3.TabIndex = 77953
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(686, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(279, 23)
        Me.Label3.TabIndex = 78009
        Me.Label3.Text = "Apenas NF-e com CHAVE."
        '
        'SolarSeparator2
        '
        Me.SolarSeparator2.AutoSize = True
        Me.SolarSeparator2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator2.Font = New System.Drawing.Font("Arial", 45.0!)
        Me.SolarSeparator2.Location = New System.Drawing.Point(229, 2)
        Me.SolarSeparator2.Name = "SolarSeparator2"
        Me.SolarSeparator2.Size = New System.Drawing.Size(2, 69)
        Me.SolarSeparator2.TabIndex = 78002
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Sinal
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(363, 30)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 77998
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Sinal
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(240, 30)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 77997
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(360, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 78001
        Me.Label2.Text = "e..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(237, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 78000
        Me.Label1.Text = "Emitida entre"
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sinal
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Bold
        Me.txtParametro.Location = New System.Drawing.Point(486, 30)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Alfa
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(479, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 77999
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativado
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'optNCli
        '
        Me.optNCli.Checked = True
        Me.optNCli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNCli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNCli.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNCli.Location = New System.Drawing.Point(85, 41)
        Me.optNCli.Name = "optNCli"
        Me.optNCli.Size = New System.Drawing.Size(149, 16)
        Me.optNCli.TabIndex = 13
        Me.optNCli.TabStop = True
        Me.optNCli.Text = "Nome da Empresa"
        '
        'optDoc
        '
        Me.optDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDoc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDoc.Location = New System.Drawing.Point(85, 11)
        Me.optDoc.Name = "optDoc"
        Me.optDoc.Size = New System.Drawing.Size(117, 16)
        Me.optDoc.TabIndex = 12
        Me.optDoc.Text = "Documento"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 779)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1163, 28)
        Me.SolarPanel1.TabIndex = 77951
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(812, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1163, 42)
        Me.SolarBarraMenu.TabIndex = 77950
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(681, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Referenciar Notas para Devolução"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1106, 9)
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
        Me.NsControlButton2.Image = Global.View.Fiscal.My.Resources.Resources.minimize16Branco1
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
        Me.NsControlButton1.Image = Global.View.Fiscal.My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78130
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.View.Fiscal.My.Resources.Resources.ReferenciarNotasBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'tpDoc
        '
        Me.tpDoc.DataPropertyName = "tpDoc"
        Me.tpDoc.HeaderText = "Tipo"
        Me.tpDoc.Name = "tpDoc"
        Me.tpDoc.ReadOnly = True
        Me.tpDoc.Width = 67
        '
        'nNF
        '
        Me.nNF.DataPropertyName = "nNF"
        Me.nNF.HeaderText = "Documento"
        Me.nNF.Name = "nNF"
        Me.nNF.ReadOnly = True
        Me.nNF.Width = 120
        '
        'Chave
        '
        Me.Chave.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Chave.DataPropertyName = "Chave"
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Chave.DefaultCellStyle = DataGridViewCellStyle19
        Me.Chave.HeaderText = "Chave"
        Me.Chave.Name = "Chave"
        Me.Chave.ReadOnly = True
        '
        'cUF
        '
        Me.cUF.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.cUF.DataPropertyName = "cUF"
        Me.cUF.HeaderText = "Cod.UF"
        Me.cUF.Name = "cUF"
        Me.cUF.ReadOnly = True
        Me.cUF.Width = 70
        '
        'AAMM
        '
        Me.AAMM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AAMM.DataPropertyName = "AAMM"
        Me.AAMM.HeaderText = "Ano/Mês"
        Me.AAMM.Name = "AAMM"
        Me.AAMM.ReadOnly = True
        Me.AAMM.Width = 80
        '
        'CNPJ
        '
        Me.CNPJ.DataPropertyName = "CNPJ"
        Me.CNPJ.HeaderText = "CNPJ" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.CNPJ.Name = "CNPJ"
        Me.CNPJ.ReadOnly = True
        Me.CNPJ.Width = 70
        '
        'modelo
        '
        Me.modelo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.modelo.DataPropertyName = "modelo"
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.modelo.DefaultCellStyle = DataGridViewCellStyle20
        Me.modelo.HeaderText = "Modelo"
        Me.modelo.Name = "modelo"
        Me.modelo.ReadOnly = True
        Me.modelo.Width = 70
        '
        'serie
        '
        Me.serie.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.serie.DataPropertyName = "serie"
        Me.serie.HeaderText = "Série"
        Me.serie.Name = "serie"
        Me.serie.ReadOnly = True
        Me.serie.Width = 50
        '
        'IE
        '
        Me.IE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IE.DataPropertyName = "IE"
        Me.IE.HeaderText = "IE"
        Me.IE.Name = "IE"
        Me.IE.ReadOnly = True
        '
        'remover
        '
        Me.remover.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.remover.HeaderText = "#"
        Me.remover.Image = Global.View.Fiscal.My.Resources.Resources.lixeira16Preto
        Me.remover.Name = "remover"
        Me.remover.ReadOnly = True
        Me.remover.Width = 40
        '
        'finalidade
        '
        Me.finalidade.HeaderText = "finalidade"
        Me.finalidade.Name = "finalidade"
        Me.finalidade.ReadOnly = True
        Me.finalidade.Visible = False
        Me.finalidade.Width = 106
        '
        'frmNotaRererenciada
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1163, 807)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.SolarLabel9)
        Me.Controls.Add(Me.txtIE)
        Me.Controls.Add(Me.SolarUIButtonRodape2)
        Me.Controls.Add(Me.SolarUIButtonRodape1)
        Me.Controls.Add(Me.SolarLabel8)
        Me.Controls.Add(Me.SolarTextBox1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.vTotProd)
        Me.Controls.Add(Me.lblMensagemProdutos)
        Me.Controls.Add(Me.KachClazz4)
        Me.Controls.Add(Me.dgvProdutos)
        Me.Controls.Add(Me.SolarLabel7)
        Me.Controls.Add(Me.CboFinalidade)
        Me.Controls.Add(Me.lblMensagem2)
        Me.Controls.Add(Me.lblMensagem1)
        Me.Controls.Add(Me.btIncluir)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.txtAAMM)
        Me.Controls.Add(Me.SolarLabel6)
        Me.Controls.Add(Me.SolarDataPicker1)
        Me.Controls.Add(Me.txtserie)
        Me.Controls.Add(Me.SolarLabel5)
        Me.Controls.Add(Me.cboUF)
        Me.Controls.Add(Me.txtcUF)
        Me.Controls.Add(Me.SolarLabel4)
        Me.Controls.Add(Me.SolarLabel3)
        Me.Controls.Add(Me.txtCNPJ)
        Me.Controls.Add(Me.SolarLabel2)
        Me.Controls.Add(Me.txtnNF)
        Me.Controls.Add(Me.SolarLabel1)
        Me.Controls.Add(Me.txtNFref)
        Me.Controls.Add(Me.MetroLabel10)
        Me.Controls.Add(Me.cbomod)
        Me.Controls.Add(Me.MetroLabel7)
        Me.Controls.Add(Me.dgRef)
        Me.Controls.Add(Me.KachClazz1)
        Me.Controls.Add(Me.gridNF)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.SolarPanel3)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.KachClazz2)
        Me.Controls.Add(Me.KachClazz3)
        Me.Controls.Add(Me.ChromeSeparator7)
        Me.Controls.Add(Me.ChromeSeparator2)
        Me.Controls.Add(Me.ChromeSeparator3)
        Me.Controls.Add(Me.ChromeSeparator1)
        Me.Controls.Add(Me.ChromeSeparator4)
        Me.Controls.Add(Me.ChromeSeparator6)
        Me.Controls.Add(Me.ChromeSeparator8)
        Me.Controls.Add(Me.ChromeSeparator5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmNotaRererenciada"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NF-e / NF Referenciada"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridNF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox1.ResumeLayout(False)
        Me.SolarPanel3.ResumeLayout(False)
        Me.SolarPanel3.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
