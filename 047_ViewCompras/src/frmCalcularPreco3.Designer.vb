Partial Class frmCalcularPreco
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalcularPreco))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.gridNF = New System.Windows.Forms.DataGridView()
        Me.CProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADescC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fabrica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AFx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AComis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ASTrib = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VFrete2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VICMSST2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AOutro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ART = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AICMSC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AICMSD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVPromo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVMinimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVVista = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AIF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VPromo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VMinimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VVista = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Venda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tirar = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Original = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BCICMS_INT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BCICMS_EXT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.optStReais = New System.Windows.Forms.RadioButton()
        Me.optSTPercent = New System.Windows.Forms.RadioButton()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkRT = New System.Windows.Forms.CheckBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtADesc = New Solar.Core.SolarTextBox_()
        Me.txtAOutros = New Solar.Core.SolarTextBox_()
        Me.txtAFrete = New Solar.Core.SolarTextBox_()
        Me.txtAsTrib = New Solar.Core.SolarTextBox_()
        Me.txtAIPI = New Solar.Core.SolarTextBox_()
        Me.txtAGST = New Solar.Core.SolarTextBox_()
        Me.txtVtrib = New Solar.Core.SolarTextBox_()
        Me.txtAICMSD = New Solar.Core.SolarTextBox_()
        Me.txtAICMSC = New Solar.Core.SolarTextBox_()
        Me.txtART = New Solar.Core.SolarTextBox_()
        Me.txtACOmis = New Solar.Core.SolarTextBox_()
        Me.txtAIF = New Solar.Core.SolarTextBox_()
        Me.txtMP = New Solar.Core.SolarTextBox_()
        Me.txtMV = New Solar.Core.SolarTextBox_()
        Me.txtMM = New Solar.Core.SolarTextBox_()
        Me.txtMPr = New Solar.Core.SolarTextBox_()
        Me.btnProdutos = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.txtNClifor = New Solar.Core.SolarTextBox_()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCProd = New Solar.Core.SolarTextBox_()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSecao = New Solar.Core.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.txtSubGrupo = New Solar.Core.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.txtGrupo = New Solar.Core.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblProdutos = New System.Windows.Forms.Button()
        Me.txtFisico_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.txtFiscal_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.txtVPrazo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel12 = New Solar.Core.SolarLabel()
        Me.txtVVista_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel11 = New Solar.Core.SolarLabel()
        Me.txtVMinimo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel10 = New Solar.Core.SolarLabel()
        Me.txtVPromo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel9 = New Solar.Core.SolarLabel()
        Me.txtOriginal_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.txtNprod_ = New Solar.Core.SolarTextBox_()
        Me.txtRef_ = New Solar.Core.SolarTextBox_()
        Me.txtCProd_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel18 = New Solar.Core.SolarLabel()
        Me.SolarLabel19 = New Solar.Core.SolarLabel()
        Me.sdfdsf = New Solar.Core.SolarLabel()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cboFormula = New Solar.Core.SolarComboBox_()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboFiltrar = New Solar.Core.SolarComboBox_()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.Pb = New Solar.Core.ProgressbarWithPercentage()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.gridNF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SolarPanel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label3.Location = New System.Drawing.Point(1021, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(4, 698)
        Me.Label3.TabIndex = 78183
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 698)
        Me.lblLeft.TabIndex = 78182
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label5.Location = New System.Drawing.Point(284, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(4, 27)
        Me.Label5.TabIndex = 78186
        Me.ToolTip1.SetToolTip(Me.Label5, "Campo de Preenchimento Opcional")
        '
        'gridNF
        '
        Me.gridNF.AllowUserToAddRows = False
        Me.gridNF.AllowUserToDeleteRows = False
        Me.gridNF.AllowUserToResizeRows = False
        Me.gridNF.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.gridNF.BackgroundColor = System.Drawing.Color.White
        Me.gridNF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridNF.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridNF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridNF.ColumnHeadersHeight = 41
        Me.gridNF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CProd, Me.Ref, Me.NProd, Me.ADescC, Me.fabrica, Me.AIPI, Me.CMC, Me.AFx, Me.AComis, Me.AFrete, Me.ASTrib, Me.VFrete2, Me.VICMSST2, Me.AOutro, Me.ART, Me.AICMSC, Me.AICMSD, Me.AVPromo, Me.AVMinimo, Me.AVVista, Me.AVenda, Me.AIF, Me.VPromo, Me.VMinimo, Me.VVista, Me.Venda, Me.AST, Me.NCM, Me.tirar, Me.Original, Me.CSTPIS, Me.BCICMS_INT, Me.BCICMS_EXT, Me.CST, Me.Doc, Me.id, Me.Quant, Me.ADesc})
        Me.gridNF.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridNF.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridNF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridNF.EnableHeadersVisualStyles = False
        Me.gridNF.GridColor = System.Drawing.Color.White
        Me.gridNF.Location = New System.Drawing.Point(0, 0)
        Me.gridNF.Name = "gridNF"
        Me.gridNF.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridNF.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridNF.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridNF.Size = New System.Drawing.Size(1013, 362)
        Me.gridNF.TabIndex = 78255
        Me.ToolTip1.SetToolTip(Me.gridNF, "De Duplo Clique na Linha para carregar o Documento.")
        '
        'CProd
        '
        Me.CProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProd.DataPropertyName = "CProd"
        Me.CProd.HeaderText = "Código"
        Me.CProd.Name = "CProd"
        Me.CProd.ReadOnly = True
        '
        'Ref
        '
        Me.Ref.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ref.DataPropertyName = "Ref"
        Me.Ref.HeaderText = "Referência"
        Me.Ref.Name = "Ref"
        Me.Ref.Width = 120
        '
        'NProd
        '
        Me.NProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NProd.DataPropertyName = "NProd"
        Me.NProd.HeaderText = "Descrição do Produto"
        Me.NProd.Name = "NProd"
        '
        'ADescC
        '
        Me.ADescC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ADescC.DataPropertyName = "ADescC"
        Me.ADescC.HeaderText = "%Desc."
        Me.ADescC.Name = "ADescC"
        Me.ADescC.ToolTipText = "Desconto"
        Me.ADescC.Visible = False
        '
        'fabrica
        '
        Me.fabrica.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.fabrica.DataPropertyName = "fabrica"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "n2"
        Me.fabrica.DefaultCellStyle = DataGridViewCellStyle4
        Me.fabrica.HeaderText = "R$ Compra"
        Me.fabrica.Name = "fabrica"
        Me.fabrica.ReadOnly = True
        '
        'AIPI
        '
        Me.AIPI.DataPropertyName = "AIPI"
        Me.AIPI.HeaderText = "R$ IPI"
        Me.AIPI.Name = "AIPI"
        Me.AIPI.Visible = False
        Me.AIPI.Width = 53
        '
        'CMC
        '
        Me.CMC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CMC.DataPropertyName = "CMC"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "n2"
        Me.CMC.DefaultCellStyle = DataGridViewCellStyle5
        Me.CMC.HeaderText = "R$ CMC"
        Me.CMC.Name = "CMC"
        Me.CMC.ReadOnly = True
        '
        'AFx
        '
        Me.AFx.DataPropertyName = "AFx"
        Me.AFx.HeaderText = "R$ S.T"
        Me.AFx.Name = "AFx"
        Me.AFx.Visible = False
        Me.AFx.Width = 75
        '
        'AComis
        '
        Me.AComis.DataPropertyName = "AComis"
        Me.AComis.HeaderText = "%Comis."
        Me.AComis.Name = "AComis"
        Me.AComis.Visible = False
        Me.AComis.Width = 97
        '
        'AFrete
        '
        Me.AFrete.DataPropertyName = "AFrete"
        Me.AFrete.HeaderText = "%Frete"
        Me.AFrete.Name = "AFrete"
        Me.AFrete.Visible = False
        Me.AFrete.Width = 84
        '
        'ASTrib
        '
        Me.ASTrib.DataPropertyName = "ASTrib"
        Me.ASTrib.HeaderText = "%Frete2"
        Me.ASTrib.Name = "ASTrib"
        Me.ASTrib.Visible = False
        Me.ASTrib.Width = 93
        '
        'VFrete2
        '
        Me.VFrete2.DataPropertyName = "VFrete2"
        Me.VFrete2.HeaderText = "VFrete2"
        Me.VFrete2.Name = "VFrete2"
        Me.VFrete2.Visible = False
        Me.VFrete2.Width = 90
        '
        'VICMSST2
        '
        Me.VICMSST2.DataPropertyName = "VICMSST2"
        Me.VICMSST2.HeaderText = "VICMSST2"
        Me.VICMSST2.Name = "VICMSST2"
        Me.VICMSST2.Visible = False
        Me.VICMSST2.Width = 112
        '
        'AOutro
        '
        Me.AOutro.DataPropertyName = "AOutro"
        Me.AOutro.HeaderText = "%Outros"
        Me.AOutro.Name = "AOutro"
        Me.AOutro.Visible = False
        Me.AOutro.Width = 93
        '
        'ART
        '
        Me.ART.DataPropertyName = "ART"
        Me.ART.HeaderText = "%A.R.T"
        Me.ART.Name = "ART"
        Me.ART.ToolTipText = "Alícota de Redução Tributária do Crédito de ICMS"
        Me.ART.Visible = False
        Me.ART.Width = 86
        '
        'AICMSC
        '
        Me.AICMSC.DataPropertyName = "AICMSC"
        Me.AICMSC.HeaderText = "%ICMS.C"
        Me.AICMSC.Name = "AICMSC"
        Me.AICMSC.Visible = False
        Me.AICMSC.Width = 102
        '
        'AICMSD
        '
        Me.AICMSD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AICMSD.DataPropertyName = "AICMSD"
        Me.AICMSD.HeaderText = "%ICMS.D"
        Me.AICMSD.Name = "AICMSD"
        Me.AICMSD.Visible = False
        '
        'AVPromo
        '
        Me.AVPromo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AVPromo.DataPropertyName = "AVPromo"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "n2"
        Me.AVPromo.DefaultCellStyle = DataGridViewCellStyle6
        Me.AVPromo.HeaderText = "%Promo"
        Me.AVPromo.Name = "AVPromo"
        Me.AVPromo.Visible = False
        '
        'AVMinimo
        '
        Me.AVMinimo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AVMinimo.DataPropertyName = "AVMinimo"
        Me.AVMinimo.HeaderText = "%Mínimo"
        Me.AVMinimo.Name = "AVMinimo"
        Me.AVMinimo.Visible = False
        '
        'AVVista
        '
        Me.AVVista.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AVVista.DataPropertyName = "AVVista"
        Me.AVVista.HeaderText = "%Vista"
        Me.AVVista.Name = "AVVista"
        Me.AVVista.Visible = False
        '
        'AVenda
        '
        Me.AVenda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AVenda.DataPropertyName = "AVenda"
        Me.AVenda.HeaderText = "%Venda"
        Me.AVenda.Name = "AVenda"
        Me.AVenda.Visible = False
        '
        'AIF
        '
        Me.AIF.DataPropertyName = "AIF"
        Me.AIF.HeaderText = "%I.F"
        Me.AIF.Name = "AIF"
        Me.AIF.Visible = False
        Me.AIF.Width = 64
        '
        'VPromo
        '
        Me.VPromo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VPromo.DataPropertyName = "VPromo"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.PaleGoldenrod
        DataGridViewCellStyle7.Format = "n2"
        DataGridViewCellStyle7.NullValue = "0,00"
        Me.VPromo.DefaultCellStyle = DataGridViewCellStyle7
        Me.VPromo.HeaderText = "R$ Promoção"
        Me.VPromo.Name = "VPromo"
        '
        'VMinimo
        '
        Me.VMinimo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VMinimo.DataPropertyName = "VMinimo"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightGreen
        DataGridViewCellStyle8.Format = "n2"
        DataGridViewCellStyle8.NullValue = "0,00"
        Me.VMinimo.DefaultCellStyle = DataGridViewCellStyle8
        Me.VMinimo.HeaderText = "R$ Mínimo"
        Me.VMinimo.Name = "VMinimo"
        '
        'VVista
        '
        Me.VVista.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VVista.DataPropertyName = "VVista"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.PaleTurquoise
        DataGridViewCellStyle9.Format = "n2"
        DataGridViewCellStyle9.NullValue = "0,00"
        Me.VVista.DefaultCellStyle = DataGridViewCellStyle9
        Me.VVista.HeaderText = "R$ Vista"
        Me.VVista.Name = "VVista"
        '
        'Venda
        '
        Me.Venda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Venda.DataPropertyName = "Venda"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.PeachPuff
        DataGridViewCellStyle10.Format = "n2"
        DataGridViewCellStyle10.NullValue = "0,00"
        Me.Venda.DefaultCellStyle = DataGridViewCellStyle10
        Me.Venda.HeaderText = "R$ Prazo"
        Me.Venda.Name = "Venda"
        '
        'AST
        '
        Me.AST.DataPropertyName = "AST"
        Me.AST.HeaderText = "R$ AGST"
        Me.AST.Name = "AST"
        Me.AST.Visible = False
        Me.AST.Width = 91
        '
        'NCM
        '
        Me.NCM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NCM.DataPropertyName = "NCM"
        Me.NCM.HeaderText = "NCM"
        Me.NCM.Name = "NCM"
        Me.NCM.Width = 80
        '
        'tirar
        '
        Me.tirar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.tirar.DataPropertyName = "tirar"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Navy
        Me.tirar.DefaultCellStyle = DataGridViewCellStyle11
        Me.tirar.HeaderText = "Remover"
        Me.tirar.Name = "tirar"
        Me.tirar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tirar.Text = "Excluir"
        Me.tirar.ToolTipText = "Clique para Remover"
        Me.tirar.UseColumnTextForButtonValue = True
        '
        'Original
        '
        Me.Original.DataPropertyName = "Original"
        Me.Original.HeaderText = "Original"
        Me.Original.Name = "Original"
        Me.Original.Visible = False
        Me.Original.Width = 87
        '
        'CSTPIS
        '
        Me.CSTPIS.DataPropertyName = "CSTPIS"
        Me.CSTPIS.HeaderText = "CSTPIS"
        Me.CSTPIS.Name = "CSTPIS"
        Me.CSTPIS.Visible = False
        Me.CSTPIS.Width = 90
        '
        'BCICMS_INT
        '
        Me.BCICMS_INT.DataPropertyName = "BCICMS_INT"
        Me.BCICMS_INT.HeaderText = "BCICMS_INT"
        Me.BCICMS_INT.Name = "BCICMS_INT"
        Me.BCICMS_INT.Visible = False
        Me.BCICMS_INT.Width = 127
        '
        'BCICMS_EXT
        '
        Me.BCICMS_EXT.DataPropertyName = "BCICMS_EXT"
        Me.BCICMS_EXT.HeaderText = "BCICMS_EXT"
        Me.BCICMS_EXT.Name = "BCICMS_EXT"
        Me.BCICMS_EXT.Visible = False
        Me.BCICMS_EXT.Width = 135
        '
        'CST
        '
        Me.CST.DataPropertyName = "CST"
        Me.CST.HeaderText = "CST"
        Me.CST.Name = "CST"
        Me.CST.Visible = False
        Me.CST.Width = 65
        '
        'Doc
        '
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Doc"
        Me.Doc.Name = "Doc"
        Me.Doc.Visible = False
        Me.Doc.Width = 62
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.Visible = False
        Me.id.Width = 46
        '
        'Quant
        '
        Me.Quant.DataPropertyName = "Quant"
        Me.Quant.HeaderText = "Quant"
        Me.Quant.Name = "Quant"
        Me.Quant.Visible = False
        Me.Quant.Width = 74
        '
        'ADesc
        '
        Me.ADesc.DataPropertyName = "ADesc"
        Me.ADesc.HeaderText = "ADesc"
        Me.ADesc.Name = "ADesc"
        Me.ADesc.Visible = False
        Me.ADesc.Width = 81
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label24.Location = New System.Drawing.Point(238, 174)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(51, 13)
        Me.Label24.TabIndex = 78281
        Me.Label24.Text = "% Frete 2"
        Me.ToolTip1.SetToolTip(Me.Label24, "Frete que não faz parte do corpo da nota.")
        Me.Label24.Visible = False
        '
        'optStReais
        '
        Me.optStReais.AutoSize = True
        Me.optStReais.Checked = True
        Me.optStReais.Location = New System.Drawing.Point(512, 174)
        Me.optStReais.Name = "optStReais"
        Me.optStReais.Size = New System.Drawing.Size(14, 13)
        Me.optStReais.TabIndex = 78295
        Me.optStReais.TabStop = True
        Me.ToolTip1.SetToolTip(Me.optStReais, "ICMS - ST em Reais")
        Me.optStReais.UseVisualStyleBackColor = True
        '
        'optSTPercent
        '
        Me.optSTPercent.AutoSize = True
        Me.optSTPercent.Location = New System.Drawing.Point(529, 174)
        Me.optSTPercent.Name = "optSTPercent"
        Me.optSTPercent.Size = New System.Drawing.Size(14, 13)
        Me.optSTPercent.TabIndex = 78296
        Me.ToolTip1.SetToolTip(Me.optSTPercent, "ICMS - ST em Percentual")
        Me.optSTPercent.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!)
        Me.Label23.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label23.Location = New System.Drawing.Point(535, 216)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(167, 51)
        Me.Label23.TabIndex = 78297
        Me.Label23.Text = "Se preencher todos os campos " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ajudaremos calcular os valores dos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "produtos de acordo c" & _
    "om seu regime " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de tributação. Marque aqui. !!! >"
        Me.ToolTip1.SetToolTip(Me.Label23, "Se preencher todos os campos ")
        Me.Label23.Visible = False
        '
        'chkRT
        '
        Me.chkRT.AutoSize = True
        Me.chkRT.Checked = True
        Me.chkRT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkRT.Location = New System.Drawing.Point(668, 252)
        Me.chkRT.Name = "chkRT"
        Me.chkRT.Size = New System.Drawing.Size(15, 14)
        Me.chkRT.TabIndex = 78298
        Me.ToolTip1.SetToolTip(Me.chkRT, resources.GetString("chkRT.ToolTip"))
        Me.chkRT.UseVisualStyleBackColor = True
        Me.chkRT.Visible = False
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Image = My.Resources.Resources.atualizarverde32
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(544, 218)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(163, 41)
        Me.Button7.TabIndex = 78299
        Me.Button7.Text = "Atualizar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sem Calcular"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button7, "Se não quer que o Sistema CALCULE preços para você." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Informe o Valor MANUALMENTE na lis" & _
        "ta abaixo e CLIQUE AQUI.")
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Olive
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(368, 220)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(163, 41)
        Me.Button5.TabIndex = 78294
        Me.Button5.Text = "Desfazer Reajuste"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button5, "Se Arrependeu ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clique aqui e poderá desfazer o Ultimo Reajus" & _
        "te que fez agora !!!")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(205, 220)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(160, 41)
        Me.Button4.TabIndex = 78293
        Me.Button4.Text = "Processar Reajuste"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button4, "Clique aqui para Processar Reajuste")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(884, 59)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(123, 36)
        Me.Button2.TabIndex = 78229
        Me.Button2.Text = "Limpar Seleção"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "Limpar Item Selecionado")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'txtADesc
        '
        Me.txtADesc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtADesc.ArrowPersonalized = False
        Me.txtADesc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtADesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtADesc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtADesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtADesc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtADesc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtADesc.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtADesc.Location = New System.Drawing.Point(10, 190)
        Me.txtADesc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtADesc.MEUDecimais = 2
        Me.txtADesc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtADesc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtADesc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtADesc.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtADesc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtADesc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtADesc.Name = "txtADesc"
        Me.txtADesc.PassaFoco = Me.txtAOutros
        Me.txtADesc.Size = New System.Drawing.Size(71, 23)
        Me.txtADesc.SizeHeight = 24
        Me.txtADesc.TabIndex = 9
        Me.txtADesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtADesc, "Desconto unitário obtido na compra do Item.")
        Me.txtADesc.UF = Nothing
        Me.txtADesc.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtADesc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtADesc.WaterMarkText = "0,00"
        '
        'txtAOutros
        '
        Me.txtAOutros.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAOutros.ArrowPersonalized = False
        Me.txtAOutros.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtAOutros.BackColor = System.Drawing.SystemColors.Window
        Me.txtAOutros.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAOutros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAOutros.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAOutros.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAOutros.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtAOutros.Location = New System.Drawing.Point(87, 190)
        Me.txtAOutros.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtAOutros.MEUDecimais = 2
        Me.txtAOutros.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAOutros.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAOutros.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAOutros.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtAOutros.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtAOutros.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtAOutros.Name = "txtAOutros"
        Me.txtAOutros.PassaFoco = Me.txtAFrete
        Me.txtAOutros.Size = New System.Drawing.Size(71, 23)
        Me.txtAOutros.SizeHeight = 24
        Me.txtAOutros.TabIndex = 10
        Me.txtAOutros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAOutros.UF = Nothing
        Me.txtAOutros.WaterMarkColor = System.Drawing.Color.White
        Me.txtAOutros.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtAOutros.WaterMarkText = "0,00"
        '
        'txtAFrete
        '
        Me.txtAFrete.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAFrete.ArrowPersonalized = False
        Me.txtAFrete.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtAFrete.BackColor = System.Drawing.SystemColors.Window
        Me.txtAFrete.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAFrete.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAFrete.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAFrete.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAFrete.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtAFrete.Location = New System.Drawing.Point(164, 190)
        Me.txtAFrete.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtAFrete.MEUDecimais = 2
        Me.txtAFrete.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAFrete.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAFrete.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAFrete.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtAFrete.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtAFrete.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtAFrete.Name = "txtAFrete"
        Me.txtAFrete.PassaFoco = Me.txtAsTrib
        Me.txtAFrete.Size = New System.Drawing.Size(71, 23)
        Me.txtAFrete.SizeHeight = 24
        Me.txtAFrete.TabIndex = 11
        Me.txtAFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAFrete.UF = Nothing
        Me.txtAFrete.WaterMarkColor = System.Drawing.Color.White
        Me.txtAFrete.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtAFrete.WaterMarkText = "0,00"
        '
        'txtAsTrib
        '
        Me.txtAsTrib.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAsTrib.ArrowPersonalized = False
        Me.txtAsTrib.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtAsTrib.BackColor = System.Drawing.SystemColors.Window
        Me.txtAsTrib.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAsTrib.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAsTrib.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAsTrib.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAsTrib.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtAsTrib.Location = New System.Drawing.Point(241, 190)
        Me.txtAsTrib.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtAsTrib.MEUDecimais = 2
        Me.txtAsTrib.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAsTrib.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAsTrib.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAsTrib.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtAsTrib.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtAsTrib.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtAsTrib.Name = "txtAsTrib"
        Me.txtAsTrib.PassaFoco = Me.txtAIPI
        Me.txtAsTrib.Size = New System.Drawing.Size(71, 23)
        Me.txtAsTrib.SizeHeight = 24
        Me.txtAsTrib.TabIndex = 12
        Me.txtAsTrib.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtAsTrib, "Valor do Frete pago por fora da nota,Este valor será aplicado ao ITEM logo deve s" & _
        "er rateado")
        Me.txtAsTrib.UF = Nothing
        Me.txtAsTrib.Visible = False
        Me.txtAsTrib.WaterMarkColor = System.Drawing.Color.White
        Me.txtAsTrib.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtAsTrib.WaterMarkText = "0,00"
        '
        'txtAIPI
        '
        Me.txtAIPI.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAIPI.ArrowPersonalized = False
        Me.txtAIPI.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtAIPI.BackColor = System.Drawing.SystemColors.Window
        Me.txtAIPI.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAIPI.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAIPI.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAIPI.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtAIPI.Location = New System.Drawing.Point(318, 190)
        Me.txtAIPI.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtAIPI.MEUDecimais = 2
        Me.txtAIPI.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAIPI.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAIPI.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAIPI.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtAIPI.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtAIPI.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtAIPI.Name = "txtAIPI"
        Me.txtAIPI.PassaFoco = Me.txtAGST
        Me.txtAIPI.Size = New System.Drawing.Size(71, 23)
        Me.txtAIPI.SizeHeight = 24
        Me.txtAIPI.TabIndex = 13
        Me.txtAIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAIPI.UF = Nothing
        Me.txtAIPI.WaterMarkColor = System.Drawing.Color.White
        Me.txtAIPI.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtAIPI.WaterMarkText = "0,00"
        '
        'txtAGST
        '
        Me.txtAGST.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAGST.ArrowPersonalized = False
        Me.txtAGST.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtAGST.BackColor = System.Drawing.SystemColors.Window
        Me.txtAGST.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAGST.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAGST.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAGST.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtAGST.Location = New System.Drawing.Point(395, 190)
        Me.txtAGST.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtAGST.MEUDecimais = 2
        Me.txtAGST.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAGST.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAGST.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAGST.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtAGST.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtAGST.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtAGST.Name = "txtAGST"
        Me.txtAGST.PassaFoco = Me.txtVtrib
        Me.txtAGST.Size = New System.Drawing.Size(71, 23)
        Me.txtAGST.SizeHeight = 24
        Me.txtAGST.TabIndex = 14
        Me.txtAGST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtAGST, "Trata o Valor do ICMS pago por FORA, este valor será aplicado ao ITEM logo deve s" & _
        "er rateado")
        Me.txtAGST.UF = Nothing
        Me.txtAGST.Visible = False
        Me.txtAGST.WaterMarkColor = System.Drawing.Color.White
        Me.txtAGST.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtAGST.WaterMarkText = "0,00"
        '
        'txtVtrib
        '
        Me.txtVtrib.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVtrib.ArrowPersonalized = False
        Me.txtVtrib.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtVtrib.BackColor = System.Drawing.SystemColors.Window
        Me.txtVtrib.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVtrib.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVtrib.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtVtrib.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtVtrib.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtVtrib.Location = New System.Drawing.Point(472, 190)
        Me.txtVtrib.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtVtrib.MEUDecimais = 2
        Me.txtVtrib.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVtrib.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVtrib.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVtrib.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtVtrib.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVtrib.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtVtrib.Name = "txtVtrib"
        Me.txtVtrib.PassaFoco = Me.txtAICMSD
        Me.txtVtrib.Size = New System.Drawing.Size(71, 23)
        Me.txtVtrib.SizeHeight = 24
        Me.txtVtrib.TabIndex = 15
        Me.txtVtrib.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtVtrib, "Valor pago de Substituição Tributária pelo Item" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ou no formato Norbeta , % para c" & _
        "álculo da ST")
        Me.txtVtrib.UF = Nothing
        Me.txtVtrib.WaterMarkColor = System.Drawing.Color.White
        Me.txtVtrib.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtVtrib.WaterMarkText = "0,00"
        '
        'txtAICMSD
        '
        Me.txtAICMSD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAICMSD.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAICMSD.ArrowPersonalized = False
        Me.txtAICMSD.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtAICMSD.BackColor = System.Drawing.SystemColors.Window
        Me.txtAICMSD.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAICMSD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAICMSD.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAICMSD.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAICMSD.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtAICMSD.Location = New System.Drawing.Point(636, 190)
        Me.txtAICMSD.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtAICMSD.MEUDecimais = 2
        Me.txtAICMSD.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAICMSD.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAICMSD.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAICMSD.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtAICMSD.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtAICMSD.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtAICMSD.Name = "txtAICMSD"
        Me.txtAICMSD.PassaFoco = Me.txtAICMSC
        Me.txtAICMSD.Size = New System.Drawing.Size(71, 23)
        Me.txtAICMSD.SizeHeight = 24
        Me.txtAICMSD.TabIndex = 16
        Me.txtAICMSD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtAICMSD, "Débitos de ICMS pagos na compra ou faturamento " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Não tra" & _
        "ta o Valor da Substituição Tributária pago antecipado nem tanto outros impostos " & _
        "antecipados)")
        Me.txtAICMSD.UF = Nothing
        Me.txtAICMSD.WaterMarkColor = System.Drawing.Color.White
        Me.txtAICMSD.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtAICMSD.WaterMarkText = "0,00"
        '
        'txtAICMSC
        '
        Me.txtAICMSC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAICMSC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAICMSC.ArrowPersonalized = False
        Me.txtAICMSC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtAICMSC.BackColor = System.Drawing.SystemColors.Window
        Me.txtAICMSC.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAICMSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAICMSC.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAICMSC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAICMSC.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtAICMSC.Location = New System.Drawing.Point(713, 190)
        Me.txtAICMSC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtAICMSC.MEUDecimais = 2
        Me.txtAICMSC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAICMSC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAICMSC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAICMSC.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtAICMSC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtAICMSC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtAICMSC.Name = "txtAICMSC"
        Me.txtAICMSC.PassaFoco = Me.txtART
        Me.txtAICMSC.Size = New System.Drawing.Size(71, 23)
        Me.txtAICMSC.SizeHeight = 24
        Me.txtAICMSC.TabIndex = 17
        Me.txtAICMSC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtAICMSC, "Créditos de ICMS obtidos na compra do Item.")
        Me.txtAICMSC.UF = Nothing
        Me.txtAICMSC.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtAICMSC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtAICMSC.WaterMarkText = "0,00"
        '
        'txtART
        '
        Me.txtART.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtART.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtART.ArrowPersonalized = False
        Me.txtART.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtART.BackColor = System.Drawing.SystemColors.Window
        Me.txtART.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtART.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtART.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtART.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtART.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtART.Location = New System.Drawing.Point(790, 190)
        Me.txtART.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtART.MEUDecimais = 2
        Me.txtART.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtART.MEULostFocusColor = System.Drawing.Color.White
        Me.txtART.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtART.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtART.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtART.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtART.Name = "txtART"
        Me.txtART.PassaFoco = Me.txtACOmis
        Me.txtART.Size = New System.Drawing.Size(71, 23)
        Me.txtART.SizeHeight = 24
        Me.txtART.TabIndex = 18
        Me.txtART.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtART, resources.GetString("txtART.ToolTip"))
        Me.txtART.UF = Nothing
        Me.txtART.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtART.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtART.WaterMarkText = "0,00"
        '
        'txtACOmis
        '
        Me.txtACOmis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtACOmis.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtACOmis.ArrowPersonalized = False
        Me.txtACOmis.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtACOmis.BackColor = System.Drawing.SystemColors.Window
        Me.txtACOmis.BorderColor = System.Drawing.Color.Red
        Me.txtACOmis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtACOmis.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtACOmis.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtACOmis.Location = New System.Drawing.Point(867, 190)
        Me.txtACOmis.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtACOmis.MEUDecimais = 2
        Me.txtACOmis.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtACOmis.MEULostFocusColor = System.Drawing.Color.White
        Me.txtACOmis.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtACOmis.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtACOmis.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtACOmis.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtACOmis.Name = "txtACOmis"
        Me.txtACOmis.PassaFoco = Me.txtAIF
        Me.txtACOmis.Size = New System.Drawing.Size(71, 23)
        Me.txtACOmis.SizeHeight = 24
        Me.txtACOmis.TabIndex = 19
        Me.txtACOmis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtACOmis.UF = Nothing
        Me.txtACOmis.WaterMarkColor = System.Drawing.Color.DimGray
        Me.txtACOmis.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtACOmis.WaterMarkText = "0,00"
        '
        'txtAIF
        '
        Me.txtAIF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAIF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAIF.ArrowPersonalized = False
        Me.txtAIF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtAIF.BackColor = System.Drawing.SystemColors.Window
        Me.txtAIF.BorderColor = System.Drawing.Color.Red
        Me.txtAIF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAIF.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAIF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAIF.Location = New System.Drawing.Point(944, 190)
        Me.txtAIF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtAIF.MEUDecimais = 2
        Me.txtAIF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAIF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAIF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAIF.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtAIF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtAIF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtAIF.Name = "txtAIF"
        Me.txtAIF.PassaFoco = Me.txtMP
        Me.txtAIF.Size = New System.Drawing.Size(71, 23)
        Me.txtAIF.SizeHeight = 24
        Me.txtAIF.TabIndex = 20
        Me.txtAIF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAIF.UF = Nothing
        Me.txtAIF.WaterMarkColor = System.Drawing.Color.DimGray
        Me.txtAIF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtAIF.WaterMarkText = "0,00"
        '
        'txtMP
        '
        Me.txtMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMP.ArrowPersonalized = False
        Me.txtMP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtMP.BackColor = System.Drawing.SystemColors.Window
        Me.txtMP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMP.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtMP.Location = New System.Drawing.Point(713, 236)
        Me.txtMP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtMP.MEUDecimais = 2
        Me.txtMP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtMP.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtMP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtMP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtMP.Name = "txtMP"
        Me.txtMP.PassaFoco = Me.txtMV
        Me.txtMP.Size = New System.Drawing.Size(71, 23)
        Me.txtMP.SizeHeight = 24
        Me.txtMP.TabIndex = 21
        Me.txtMP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMP.UF = Nothing
        Me.txtMP.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtMP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtMP.WaterMarkText = "0,00"
        '
        'txtMV
        '
        Me.txtMV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMV.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMV.ArrowPersonalized = False
        Me.txtMV.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtMV.BackColor = System.Drawing.SystemColors.Window
        Me.txtMV.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMV.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMV.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtMV.Location = New System.Drawing.Point(790, 236)
        Me.txtMV.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtMV.MEUDecimais = 2
        Me.txtMV.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMV.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMV.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtMV.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtMV.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtMV.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtMV.Name = "txtMV"
        Me.txtMV.PassaFoco = Me.txtMM
        Me.txtMV.Size = New System.Drawing.Size(71, 23)
        Me.txtMV.SizeHeight = 24
        Me.txtMV.TabIndex = 22
        Me.txtMV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMV.UF = Nothing
        Me.txtMV.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtMV.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtMV.WaterMarkText = "0,00"
        '
        'txtMM
        '
        Me.txtMM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMM.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMM.ArrowPersonalized = False
        Me.txtMM.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtMM.BackColor = System.Drawing.SystemColors.Window
        Me.txtMM.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMM.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMM.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtMM.Location = New System.Drawing.Point(867, 236)
        Me.txtMM.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtMM.MEUDecimais = 2
        Me.txtMM.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMM.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMM.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtMM.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtMM.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtMM.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtMM.Name = "txtMM"
        Me.txtMM.PassaFoco = Me.txtMPr
        Me.txtMM.Size = New System.Drawing.Size(71, 23)
        Me.txtMM.SizeHeight = 24
        Me.txtMM.TabIndex = 23
        Me.txtMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMM.UF = Nothing
        Me.txtMM.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtMM.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtMM.WaterMarkText = "0,00"
        '
        'txtMPr
        '
        Me.txtMPr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMPr.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMPr.ArrowPersonalized = False
        Me.txtMPr.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtMPr.BackColor = System.Drawing.SystemColors.Window
        Me.txtMPr.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMPr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMPr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMPr.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtMPr.Location = New System.Drawing.Point(944, 236)
        Me.txtMPr.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtMPr.MEUDecimais = 2
        Me.txtMPr.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMPr.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMPr.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtMPr.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtMPr.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtMPr.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtMPr.Name = "txtMPr"
        Me.txtMPr.PassaFoco = Me.txtADesc
        Me.txtMPr.Size = New System.Drawing.Size(71, 23)
        Me.txtMPr.SizeHeight = 24
        Me.txtMPr.TabIndex = 27
        Me.txtMPr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMPr.UF = Nothing
        Me.txtMPr.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtMPr.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtMPr.WaterMarkText = "0,00"
        '
        'btnProdutos
        '
        Me.btnProdutos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnProdutos.Location = New System.Drawing.Point(826, 1)
        Me.btnProdutos.Name = "btnProdutos"
        Me.btnProdutos.Size = New System.Drawing.Size(46, 40)
        Me.btnProdutos.TabIndex = 78232
        Me.ToolTip1.SetToolTip(Me.btnProdutos, "Cadastro de Produtos")
        Me.btnProdutos.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(875, 2)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(35, 39)
        Me.Button6.TabIndex = 78231
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Button6, "Interromper uma pesquisa em andamento.")
        Me.Button6.UseVisualStyleBackColor = False
        '
        'txtNClifor
        '
        Me.txtNClifor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNClifor.ArrowPersonalized = False
        Me.txtNClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtNClifor.BackColor = System.Drawing.SystemColors.Window
        Me.txtNClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNClifor.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtNClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtNClifor.Location = New System.Drawing.Point(3, 3)
        Me.txtNClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtNClifor.MEUDecimais = 2
        Me.txtNClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNClifor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtNClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoSemAcento
        Me.txtNClifor.Name = "txtNClifor"
        Me.txtNClifor.PassaFoco = Nothing
        Me.txtNClifor.Size = New System.Drawing.Size(147, 27)
        Me.txtNClifor.SizeHeight = 25
        Me.txtNClifor.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtNClifor, "Se o tipo de consulta for de entrada ou saída. usaremos o valor informado neste c" & _
        "ampo para completar sua pesquisa.")
        Me.txtNClifor.UF = Nothing
        Me.txtNClifor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtNClifor.WaterMarkText = "Nome da Pessoa"
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtParametro.Location = New System.Drawing.Point(156, 3)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoSemAcento
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(147, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtParametro, "Se o tipo de consulta for de entrada ou saída. usaremos o valor informado neste c" & _
        "ampo para completar sua pesquisa.")
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtParametro.WaterMarkText = "Documento"
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = My.Resources.Resources.manter128Verde
        Me.PictureBox6.Location = New System.Drawing.Point(914, 69)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(22, 50)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 78229
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Tag = "d"
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Clique aqui para manter o produto pesquisado na relação abaixo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sem que o mesmo seja excluíd" & _
        "o quando selecionar outro produto." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(só funciona quando a busca é apenas por pr" & _
        "oduto)")
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.Red
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.Location = New System.Drawing.Point(940, 67)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 55)
        Me.Button1.TabIndex = 78228
        Me.Button1.Text = "Limpar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Button1, "Clique aqui para Limpar Todos os Filtros")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.CadetBlue
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.Location = New System.Drawing.Point(912, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(98, 67)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Consultar Adicionar"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Button3, "Clique aqui processar a Consulta ou para adicionar um Produto na relação de Iten" & _
        "s que sofrerão reajuste")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label11.Location = New System.Drawing.Point(599, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(4, 27)
        Me.Label11.TabIndex = 78227
        Me.ToolTip1.SetToolTip(Me.Label11, "Campo de Preenchimento Opcional")
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label10.Location = New System.Drawing.Point(599, 90)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(4, 27)
        Me.Label10.TabIndex = 78226
        Me.ToolTip1.SetToolTip(Me.Label10, "Campo de Preenchimento Opcional")
        '
        'txtCProd
        '
        Me.txtCProd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCProd.ArrowPersonalized = False
        Me.txtCProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtCProd.BackColor = System.Drawing.SystemColors.Window
        Me.txtCProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCProd.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCProd.Location = New System.Drawing.Point(609, 42)
        Me.txtCProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCProd.MEUDecimais = 2
        Me.txtCProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCProd.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoSemAcento
        Me.txtCProd.Name = "txtCProd"
        Me.txtCProd.PassaFoco = Nothing
        Me.txtCProd.Size = New System.Drawing.Size(299, 27)
        Me.txtCProd.SizeHeight = 25
        Me.txtCProd.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtCProd, "Vamos fazer com que a busca seja especificamente para este produto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "completando os demais filtros ap" & _
        "licados do lado esquerdo.")
        Me.txtCProd.UF = Nothing
        Me.txtCProd.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtCProd.WaterMarkText = "Informe o Produto que deseja Buscar"
        '
        'PictureBox7
        '
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Image = My.Resources.Resources.atualizar128Verde
        Me.PictureBox7.Location = New System.Drawing.Point(557, 90)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(27, 27)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 78222
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Tag = "d"
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "Clique aqui para recarregar a relação.")
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Image = My.Resources.Resources.atualizar128Verde
        Me.PictureBox5.Location = New System.Drawing.Point(557, 57)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(27, 27)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 78221
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Tag = "d"
        Me.ToolTip1.SetToolTip(Me.PictureBox5, "Clique aqui para recarregar a relação.")
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = My.Resources.Resources.atualizar128Verde
        Me.PictureBox4.Location = New System.Drawing.Point(557, 24)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(27, 27)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 78220
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Tag = "d"
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Clique aqui para recarregar a relação.")
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label7.Location = New System.Drawing.Point(279, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(4, 27)
        Me.Label7.TabIndex = 78187
        Me.ToolTip1.SetToolTip(Me.Label7, "Campo de Preenchimento Opcional")
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label6.Location = New System.Drawing.Point(279, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(4, 27)
        Me.Label6.TabIndex = 78187
        Me.ToolTip1.SetToolTip(Me.Label6, "Campo de Preenchimento Opcional")
        '
        'txtSecao
        '
        Me.txtSecao.AutoCompleteList = CType(resources.GetObject("txtSecao.AutoCompleteList"), System.Collections.Generic.List(Of String))
        Me.txtSecao.CaseSensitive = False
        Me.txtSecao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSecao.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtSecao.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtSecao.LigarAutoComplete = True
        Me.txtSecao.Location = New System.Drawing.Point(287, 90)
        Me.txtSecao.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSecao.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSecao.MinTypedCharacters = 2
        Me.txtSecao.Name = "txtSecao"
        Me.txtSecao.SelectedIndex = -1
        Me.txtSecao.Size = New System.Drawing.Size(268, 27)
        Me.txtSecao.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtSecao, resources.GetString("txtSecao.ToolTip"))
        Me.txtSecao.ValorSelecionado = Nothing
        Me.txtSecao.WaterMarkText = "Informe uma Seção"
        '
        'txtSubGrupo
        '
        Me.txtSubGrupo.AutoCompleteList = CType(resources.GetObject("txtSubGrupo.AutoCompleteList"), System.Collections.Generic.List(Of String))
        Me.txtSubGrupo.CaseSensitive = False
        Me.txtSubGrupo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSubGrupo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtSubGrupo.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtSubGrupo.LigarAutoComplete = True
        Me.txtSubGrupo.Location = New System.Drawing.Point(287, 57)
        Me.txtSubGrupo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSubGrupo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSubGrupo.MinTypedCharacters = 2
        Me.txtSubGrupo.Name = "txtSubGrupo"
        Me.txtSubGrupo.SelectedIndex = -1
        Me.txtSubGrupo.Size = New System.Drawing.Size(268, 27)
        Me.txtSubGrupo.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtSubGrupo, resources.GetString("txtSubGrupo.ToolTip"))
        Me.txtSubGrupo.ValorSelecionado = Nothing
        Me.txtSubGrupo.WaterMarkText = "Informe o SubGrupo"
        '
        'txtGrupo
        '
        Me.txtGrupo.AutoCompleteList = CType(resources.GetObject("txtGrupo.AutoCompleteList"), System.Collections.Generic.List(Of String))
        Me.txtGrupo.CaseSensitive = False
        Me.txtGrupo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGrupo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtGrupo.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtGrupo.LigarAutoComplete = True
        Me.txtGrupo.Location = New System.Drawing.Point(287, 24)
        Me.txtGrupo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtGrupo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtGrupo.MinTypedCharacters = 2
        Me.txtGrupo.Name = "txtGrupo"
        Me.txtGrupo.SelectedIndex = -1
        Me.txtGrupo.Size = New System.Drawing.Size(268, 27)
        Me.txtGrupo.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtGrupo, resources.GetString("txtGrupo.ToolTip"))
        Me.txtGrupo.ValorSelecionado = Nothing
        Me.txtGrupo.WaterMarkText = "Informe o Grupo"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox2.ForeColor = System.Drawing.Color.Red
        Me.CheckBox2.Location = New System.Drawing.Point(68, 216)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(131, 17)
        Me.CheckBox2.TabIndex = 78233
        Me.CheckBox2.Text = "Não ver PERGUNTAS"
        Me.ToolTip1.SetToolTip(Me.CheckBox2, "Se marcado em alguns  casos o sistema não irá perguntar se deseja que o mesmo va" & _
        "lor seja atribuido aos demais itens da relação.")
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'tm1
        '
        Me.tm1.Interval = 1000
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 591
        Me.LineShape1.X2 = 593
        Me.LineShape1.Y1 = 24
        Me.LineShape1.Y2 = 123
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 269
        Me.LineShape2.X2 = 271
        Me.LineShape2.Y1 = 0
        Me.LineShape2.Y2 = 123
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape5, Me.LineShape4})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1025, 768)
        Me.ShapeContainer1.TabIndex = 78187
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape5
        '
        Me.LineShape5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 2
        Me.LineShape5.X2 = 1032
        Me.LineShape5.Y1 = 268
        Me.LineShape5.Y2 = 268
        '
        'LineShape4
        '
        Me.LineShape4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = -2
        Me.LineShape4.X2 = 1028
        Me.LineShape4.Y1 = 168
        Me.LineShape4.Y2 = 168
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(787, 174)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 78277
        Me.Label12.Text = "% ART."
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(710, 174)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 13)
        Me.Label13.TabIndex = 78275
        Me.Label13.Text = "% ICMS C."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label14.Location = New System.Drawing.Point(7, 174)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 13)
        Me.Label14.TabIndex = 78273
        Me.Label14.Text = "% Desconto."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label15.Location = New System.Drawing.Point(164, 174)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 13)
        Me.Label15.TabIndex = 78271
        Me.Label15.Text = "% Frete 1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label16.Location = New System.Drawing.Point(469, 174)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 13)
        Me.Label16.TabIndex = 78269
        Me.Label16.Text = "R$ S.T"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label17.Location = New System.Drawing.Point(392, 174)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 13)
        Me.Label17.TabIndex = 78267
        Me.Label17.Text = "R$ ST 2"
        Me.Label17.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label18.Location = New System.Drawing.Point(315, 174)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 13)
        Me.Label18.TabIndex = 78265
        Me.Label18.Text = "% IPI"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(633, 174)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 13)
        Me.Label19.TabIndex = 78263
        Me.Label19.Text = "% ICMS D."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label20.Location = New System.Drawing.Point(84, 174)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 13)
        Me.Label20.TabIndex = 78261
        Me.Label20.Text = "% Outros"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(864, 174)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(51, 13)
        Me.Label21.TabIndex = 78259
        Me.Label21.Text = "% Comiss"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(941, 174)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 13)
        Me.Label22.TabIndex = 78257
        Me.Label22.Text = "% Imp.Fed"
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(939, 220)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(80, 13)
        Me.Label26.TabIndex = 78289
        Me.Label26.Text = "% Promoção."
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(862, 220)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 13)
        Me.Label25.TabIndex = 78287
        Me.Label25.Text = "% Mínimo."
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(785, 220)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(52, 13)
        Me.Label27.TabIndex = 78285
        Me.Label27.Text = "% Vista."
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(708, 220)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 13)
        Me.Label28.TabIndex = 78283
        Me.Label28.Text = "% Prazo."
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(7, 220)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(59, 13)
        Me.Label36.TabIndex = 78291
        Me.Label36.Text = "Formula :"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(6, 272)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblProdutos)
        Me.SplitContainer1.Panel1.Controls.Add(Me.gridNF)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtFisico_)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SolarLabel7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtFiscal_)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SolarLabel8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtVPrazo_)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SolarLabel12)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtVVista_)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SolarLabel11)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtVMinimo_)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SolarLabel10)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtVPromo_)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SolarLabel9)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtOriginal_)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SolarLabel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtNprod_)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtRef_)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtCProd_)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SolarLabel18)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SolarLabel19)
        Me.SplitContainer1.Panel2.Controls.Add(Me.sdfdsf)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ShapeContainer3)
        Me.SplitContainer1.Panel2.Cursor = System.Windows.Forms.Cursors.No
        Me.SplitContainer1.Size = New System.Drawing.Size(1013, 464)
        Me.SplitContainer1.SplitterDistance = 362
        Me.SplitContainer1.TabIndex = 78292
        '
        'lblProdutos
        '
        Me.lblProdutos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProdutos.BackColor = System.Drawing.Color.White
        Me.lblProdutos.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblProdutos.FlatAppearance.BorderSize = 0
        Me.lblProdutos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblProdutos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProdutos.ForeColor = System.Drawing.Color.Gray
        Me.lblProdutos.Image = CType(resources.GetObject("lblProdutos.Image"), System.Drawing.Image)
        Me.lblProdutos.Location = New System.Drawing.Point(50, 107)
        Me.lblProdutos.Name = "lblProdutos"
        Me.lblProdutos.Size = New System.Drawing.Size(910, 182)
        Me.lblProdutos.TabIndex = 78254
        Me.lblProdutos.Text = "Não foi encontrado nenhum registro!"
        Me.lblProdutos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblProdutos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblProdutos.UseVisualStyleBackColor = False
        Me.lblProdutos.Visible = False
        '
        'txtFisico_
        '
        Me.txtFisico_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFisico_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFisico_.ArrowPersonalized = False
        Me.txtFisico_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtFisico_.BackColor = System.Drawing.SystemColors.Window
        Me.txtFisico_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFisico_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFisico_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFisico_.Enabled = False
        Me.txtFisico_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFisico_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFisico_.ForeColor = System.Drawing.Color.Black
        Me.txtFisico_.Location = New System.Drawing.Point(776, 31)
        Me.txtFisico_.MaxLength = 8
        Me.txtFisico_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtFisico_.MEUDecimais = 8
        Me.txtFisico_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFisico_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFisico_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFisico_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFisico_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFisico_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtFisico_.Name = "txtFisico_"
        Me.txtFisico_.PassaFoco = Nothing
        Me.txtFisico_.Size = New System.Drawing.Size(112, 25)
        Me.txtFisico_.SizeHeight = 25
        Me.txtFisico_.TabIndex = 78234
        Me.txtFisico_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFisico_.UF = Nothing
        Me.txtFisico_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFisico_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtFisico_.WaterMarkText = ""
        '
        'SolarLabel7
        '
        Me.SolarLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(772, 9)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(95, 19)
        Me.SolarLabel7.TabIndex = 78233
        Me.SolarLabel7.Text = "Estoque Físico"
        '
        'txtFiscal_
        '
        Me.txtFiscal_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFiscal_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFiscal_.ArrowPersonalized = False
        Me.txtFiscal_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtFiscal_.BackColor = System.Drawing.SystemColors.Window
        Me.txtFiscal_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFiscal_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiscal_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiscal_.Enabled = False
        Me.txtFiscal_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFiscal_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFiscal_.ForeColor = System.Drawing.Color.Black
        Me.txtFiscal_.Location = New System.Drawing.Point(893, 31)
        Me.txtFiscal_.MaxLength = 8
        Me.txtFiscal_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtFiscal_.MEUDecimais = 8
        Me.txtFiscal_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFiscal_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFiscal_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFiscal_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFiscal_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFiscal_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtFiscal_.Name = "txtFiscal_"
        Me.txtFiscal_.PassaFoco = Nothing
        Me.txtFiscal_.Size = New System.Drawing.Size(112, 25)
        Me.txtFiscal_.SizeHeight = 25
        Me.txtFiscal_.TabIndex = 78232
        Me.txtFiscal_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFiscal_.UF = Nothing
        Me.txtFiscal_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFiscal_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtFiscal_.WaterMarkText = ""
        '
        'SolarLabel8
        '
        Me.SolarLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(889, 9)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(94, 19)
        Me.SolarLabel8.TabIndex = 78231
        Me.SolarLabel8.Text = "Estoque Fiscal"
        '
        'txtVPrazo_
        '
        Me.txtVPrazo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVPrazo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVPrazo_.ArrowPersonalized = False
        Me.txtVPrazo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtVPrazo_.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVPrazo_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVPrazo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVPrazo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVPrazo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVPrazo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVPrazo_.Location = New System.Drawing.Point(101, 67)
        Me.txtVPrazo_.MaxLength = 8
        Me.txtVPrazo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtVPrazo_.MEUDecimais = 2
        Me.txtVPrazo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVPrazo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVPrazo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVPrazo_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVPrazo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVPrazo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtVPrazo_.Name = "txtVPrazo_"
        Me.txtVPrazo_.PassaFoco = Nothing
        Me.txtVPrazo_.Size = New System.Drawing.Size(112, 25)
        Me.txtVPrazo_.SizeHeight = 25
        Me.txtVPrazo_.TabIndex = 78025
        Me.txtVPrazo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVPrazo_.UF = Nothing
        Me.txtVPrazo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVPrazo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtVPrazo_.WaterMarkText = ""
        '
        'SolarLabel12
        '
        Me.SolarLabel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel12.AutoSize = True
        Me.SolarLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel12.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel12.Location = New System.Drawing.Point(5, 73)
        Me.SolarLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel12.Name = "SolarLabel12"
        Me.SolarLabel12.Size = New System.Drawing.Size(96, 19)
        Me.SolarLabel12.TabIndex = 78024
        Me.SolarLabel12.Text = "Valor à Prazo :"
        '
        'txtVVista_
        '
        Me.txtVVista_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVVista_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVVista_.ArrowPersonalized = False
        Me.txtVVista_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtVVista_.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtVVista_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVVista_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVVista_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVVista_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVVista_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVVista_.Location = New System.Drawing.Point(312, 67)
        Me.txtVVista_.MaxLength = 8
        Me.txtVVista_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtVVista_.MEUDecimais = 2
        Me.txtVVista_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVVista_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVVista_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVVista_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVVista_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVVista_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtVVista_.Name = "txtVVista_"
        Me.txtVVista_.PassaFoco = Nothing
        Me.txtVVista_.Size = New System.Drawing.Size(112, 25)
        Me.txtVVista_.SizeHeight = 25
        Me.txtVVista_.TabIndex = 78023
        Me.txtVVista_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVVista_.UF = Nothing
        Me.txtVVista_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVVista_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtVVista_.WaterMarkText = ""
        '
        'SolarLabel11
        '
        Me.SolarLabel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel11.AutoSize = True
        Me.SolarLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel11.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel11.Location = New System.Drawing.Point(221, 73)
        Me.SolarLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel11.Name = "SolarLabel11"
        Me.SolarLabel11.Size = New System.Drawing.Size(92, 19)
        Me.SolarLabel11.TabIndex = 78022
        Me.SolarLabel11.Text = "Valor à Vista :"
        '
        'txtVMinimo_
        '
        Me.txtVMinimo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVMinimo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVMinimo_.ArrowPersonalized = False
        Me.txtVMinimo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtVMinimo_.BackColor = System.Drawing.Color.Yellow
        Me.txtVMinimo_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVMinimo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVMinimo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVMinimo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVMinimo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVMinimo_.Location = New System.Drawing.Point(529, 67)
        Me.txtVMinimo_.MaxLength = 8
        Me.txtVMinimo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtVMinimo_.MEUDecimais = 2
        Me.txtVMinimo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVMinimo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVMinimo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVMinimo_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVMinimo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVMinimo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtVMinimo_.Name = "txtVMinimo_"
        Me.txtVMinimo_.PassaFoco = Nothing
        Me.txtVMinimo_.Size = New System.Drawing.Size(112, 25)
        Me.txtVMinimo_.SizeHeight = 25
        Me.txtVMinimo_.TabIndex = 78021
        Me.txtVMinimo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVMinimo_.UF = Nothing
        Me.txtVMinimo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVMinimo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtVMinimo_.WaterMarkText = ""
        '
        'SolarLabel10
        '
        Me.SolarLabel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel10.AutoSize = True
        Me.SolarLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel10.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel10.Location = New System.Drawing.Point(430, 73)
        Me.SolarLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel10.Name = "SolarLabel10"
        Me.SolarLabel10.Size = New System.Drawing.Size(98, 19)
        Me.SolarLabel10.TabIndex = 78020
        Me.SolarLabel10.Text = "Valor Mínimo :"
        '
        'txtVPromo_
        '
        Me.txtVPromo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVPromo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVPromo_.ArrowPersonalized = False
        Me.txtVPromo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtVPromo_.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVPromo_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVPromo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVPromo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVPromo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVPromo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVPromo_.Location = New System.Drawing.Point(763, 67)
        Me.txtVPromo_.MaxLength = 8
        Me.txtVPromo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtVPromo_.MEUDecimais = 2
        Me.txtVPromo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVPromo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVPromo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVPromo_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVPromo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVPromo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtVPromo_.Name = "txtVPromo_"
        Me.txtVPromo_.PassaFoco = Nothing
        Me.txtVPromo_.Size = New System.Drawing.Size(112, 25)
        Me.txtVPromo_.SizeHeight = 25
        Me.txtVPromo_.TabIndex = 78019
        Me.txtVPromo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVPromo_.UF = Nothing
        Me.txtVPromo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVPromo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtVPromo_.WaterMarkText = ""
        '
        'SolarLabel9
        '
        Me.SolarLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel9.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel9.Location = New System.Drawing.Point(649, 73)
        Me.SolarLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(113, 19)
        Me.SolarLabel9.TabIndex = 78018
        Me.SolarLabel9.Text = "Valor Promoção :"
        '
        'txtOriginal_
        '
        Me.txtOriginal_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtOriginal_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOriginal_.ArrowPersonalized = False
        Me.txtOriginal_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtOriginal_.BackColor = System.Drawing.SystemColors.Window
        Me.txtOriginal_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOriginal_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOriginal_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOriginal_.Enabled = False
        Me.txtOriginal_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOriginal_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtOriginal_.Location = New System.Drawing.Point(249, 31)
        Me.txtOriginal_.MaxLength = 8
        Me.txtOriginal_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtOriginal_.MEUDecimais = 2
        Me.txtOriginal_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOriginal_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOriginal_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtOriginal_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtOriginal_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtOriginal_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtOriginal_.Name = "txtOriginal_"
        Me.txtOriginal_.PassaFoco = Nothing
        Me.txtOriginal_.Size = New System.Drawing.Size(179, 25)
        Me.txtOriginal_.SizeHeight = 25
        Me.txtOriginal_.TabIndex = 78017
        Me.txtOriginal_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOriginal_.UF = Nothing
        Me.txtOriginal_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtOriginal_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtOriginal_.WaterMarkText = ""
        '
        'SolarLabel1
        '
        Me.SolarLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(245, 9)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(57, 19)
        Me.SolarLabel1.TabIndex = 78016
        Me.SolarLabel1.Text = "Original"
        '
        'txtNprod_
        '
        Me.txtNprod_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNprod_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNprod_.ArrowPersonalized = False
        Me.txtNprod_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtNprod_.BackColor = System.Drawing.SystemColors.Window
        Me.txtNprod_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNprod_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNprod_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNprod_.Enabled = False
        Me.txtNprod_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNprod_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNprod_.Location = New System.Drawing.Point(434, 31)
        Me.txtNprod_.MaxLength = 8
        Me.txtNprod_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNprod_.MEUDecimais = 2
        Me.txtNprod_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNprod_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNprod_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNprod_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNprod_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtNprod_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoSemAcento
        Me.txtNprod_.Name = "txtNprod_"
        Me.txtNprod_.PassaFoco = Nothing
        Me.txtNprod_.Size = New System.Drawing.Size(336, 25)
        Me.txtNprod_.SizeHeight = 25
        Me.txtNprod_.TabIndex = 78015
        Me.txtNprod_.UF = Nothing
        Me.txtNprod_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNprod_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtNprod_.WaterMarkText = ""
        '
        'txtRef_
        '
        Me.txtRef_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRef_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRef_.ArrowPersonalized = False
        Me.txtRef_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtRef_.BackColor = System.Drawing.SystemColors.Window
        Me.txtRef_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRef_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRef_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRef_.Enabled = False
        Me.txtRef_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRef_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRef_.Location = New System.Drawing.Point(85, 31)
        Me.txtRef_.MaxLength = 8
        Me.txtRef_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtRef_.MEUDecimais = 2
        Me.txtRef_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRef_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRef_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRef_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtRef_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtRef_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtRef_.Name = "txtRef_"
        Me.txtRef_.PassaFoco = Nothing
        Me.txtRef_.Size = New System.Drawing.Size(158, 25)
        Me.txtRef_.SizeHeight = 25
        Me.txtRef_.TabIndex = 78013
        Me.txtRef_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRef_.UF = Nothing
        Me.txtRef_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRef_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtRef_.WaterMarkText = ""
        '
        'txtCProd_
        '
        Me.txtCProd_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCProd_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCProd_.ArrowPersonalized = False
        Me.txtCProd_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SemSeta
        Me.txtCProd_.BackColor = System.Drawing.SystemColors.Window
        Me.txtCProd_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCProd_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCProd_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCProd_.Enabled = False
        Me.txtCProd_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCProd_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCProd_.Location = New System.Drawing.Point(9, 31)
        Me.txtCProd_.MaxLength = 8
        Me.txtCProd_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCProd_.MEUDecimais = 2
        Me.txtCProd_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCProd_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCProd_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCProd_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCProd_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCProd_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorPositivo2Decimais
        Me.txtCProd_.Name = "txtCProd_"
        Me.txtCProd_.PassaFoco = Nothing
        Me.txtCProd_.Size = New System.Drawing.Size(70, 25)
        Me.txtCProd_.SizeHeight = 25
        Me.txtCProd_.TabIndex = 78011
        Me.txtCProd_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCProd_.UF = Nothing
        Me.txtCProd_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCProd_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtCProd_.WaterMarkText = ""
        '
        'SolarLabel18
        '
        Me.SolarLabel18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel18.AutoSize = True
        Me.SolarLabel18.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel18.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel18.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel18.Location = New System.Drawing.Point(5, 9)
        Me.SolarLabel18.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel18.Name = "SolarLabel18"
        Me.SolarLabel18.Size = New System.Drawing.Size(53, 19)
        Me.SolarLabel18.TabIndex = 78010
        Me.SolarLabel18.Text = "Código"
        '
        'SolarLabel19
        '
        Me.SolarLabel19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel19.AutoSize = True
        Me.SolarLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel19.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel19.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel19.Location = New System.Drawing.Point(81, 9)
        Me.SolarLabel19.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel19.Name = "SolarLabel19"
        Me.SolarLabel19.Size = New System.Drawing.Size(71, 19)
        Me.SolarLabel19.TabIndex = 78012
        Me.SolarLabel19.Text = "Referencia"
        '
        'sdfdsf
        '
        Me.sdfdsf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sdfdsf.AutoSize = True
        Me.sdfdsf.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.sdfdsf.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.sdfdsf.ForeColor = System.Drawing.Color.Navy
        Me.sdfdsf.Location = New System.Drawing.Point(430, 9)
        Me.sdfdsf.Margin = New System.Windows.Forms.Padding(3)
        Me.sdfdsf.Name = "sdfdsf"
        Me.sdfdsf.Size = New System.Drawing.Size(67, 19)
        Me.sdfdsf.TabIndex = 78014
        Me.sdfdsf.Text = "Descrição"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(1013, 98)
        Me.ShapeContainer3.TabIndex = 78230
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = -8
        Me.LineShape3.X2 = 1022
        Me.LineShape3.Y1 = 3
        Me.LineShape3.Y2 = 3
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.DataPropertyName = "tirar"
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.lixeira16Preto
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ToolTipText = "Se estiver VERDE - Clique aqui e aponte o local onde encontra-se o arquivo de XML" & _
    " de seu documento Fiscal."
        Me.DataGridViewImageColumn1.Width = 40
        '
        'cboFormula
        '
        Me.cboFormula.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFormula.ArrowPersonalized = False
        Me.cboFormula.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.SemSeta
        Me.cboFormula.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFormula.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormula.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cboFormula.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.cboFormula.FormattingEnabled = True
        Me.cboFormula.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFormula.Items.AddRange(New Object() {"PADRÃO 1", "PADRÃO 2", "PADRÃO SEBRAE"})
        Me.cboFormula.Location = New System.Drawing.Point(10, 236)
        Me.cboFormula.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboFormula.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFormula.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFormula.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboFormula.MEUWatermark = "Opcional"
        Me.cboFormula.Name = "cboFormula"
        Me.cboFormula.PassaFoco = Nothing
        Me.cboFormula.Size = New System.Drawing.Size(189, 23)
        Me.cboFormula.SizeHeight = 27
        Me.cboFormula.TabIndex = 25
        Me.cboFormula.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFormula.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Padrao
        Me.cboFormula.WaterMarkText = "Opcional"
        '
        'SolarPanel3
        '
        Me.SolarPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.Controls.Add(Me.btnProdutos)
        Me.SolarPanel3.Controls.Add(Me.Button6)
        Me.SolarPanel3.Controls.Add(Me.TableLayoutPanel1)
        Me.SolarPanel3.Controls.Add(Me.PictureBox6)
        Me.SolarPanel3.Controls.Add(Me.Button1)
        Me.SolarPanel3.Controls.Add(Me.Button3)
        Me.SolarPanel3.Controls.Add(Me.Label11)
        Me.SolarPanel3.Controls.Add(Me.Label10)
        Me.SolarPanel3.Controls.Add(Me.Label9)
        Me.SolarPanel3.Controls.Add(Me.Label8)
        Me.SolarPanel3.Controls.Add(Me.txtCProd)
        Me.SolarPanel3.Controls.Add(Me.PictureBox7)
        Me.SolarPanel3.Controls.Add(Me.PictureBox5)
        Me.SolarPanel3.Controls.Add(Me.PictureBox4)
        Me.SolarPanel3.Controls.Add(Me.Label7)
        Me.SolarPanel3.Controls.Add(Me.Label6)
        Me.SolarPanel3.Controls.Add(Me.txtSecao)
        Me.SolarPanel3.Controls.Add(Me.txtSubGrupo)
        Me.SolarPanel3.Controls.Add(Me.PictureBox3)
        Me.SolarPanel3.Controls.Add(Me.Label4)
        Me.SolarPanel3.Controls.Add(Me.txtGrupo)
        Me.SolarPanel3.Controls.Add(Me.dtFim)
        Me.SolarPanel3.Controls.Add(Me.dtInicio)
        Me.SolarPanel3.Controls.Add(Me.Label2)
        Me.SolarPanel3.Controls.Add(Me.Label1)
        Me.SolarPanel3.Controls.Add(Me.cboFiltrar)
        Me.SolarPanel3.Controls.Add(Me.PictureBox2)
        Me.SolarPanel3.Controls.Add(Me.ShapeContainer2)
        Me.SolarPanel3.Location = New System.Drawing.Point(5, 43)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(1015, 123)
        Me.SolarPanel3.TabIndex = 78184
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtNClifor, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtParametro, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(606, 88)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(306, 32)
        Me.TableLayoutPanel1.TabIndex = 78230
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label9.Location = New System.Drawing.Point(606, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(258, 16)
        Me.Label9.TabIndex = 78225
        Me.Label9.Text = "Informe outros parâmetros de Busca"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label8.Location = New System.Drawing.Point(606, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 16)
        Me.Label8.TabIndex = 78223
        Me.Label8.Text = "Selecione um Produto"
        '
        'PictureBox3
        '
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(281, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(31, 23)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 78185
        Me.PictureBox3.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(318, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 18)
        Me.Label4.TabIndex = 78185
        Me.Label4.Text = "Critérios de Busca"
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.SemSeta
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(124, 92)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(136, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 3
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.SemSeta
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(124, 66)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(136, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 2
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(121, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 16)
        Me.Label2.TabIndex = 78128
        Me.Label2.Text = "Que estejam entre.."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(121, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 16)
        Me.Label1.TabIndex = 78186
        Me.Label1.Text = "Trabalhar com.:"
        '
        'cboFiltrar
        '
        Me.cboFiltrar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltrar.ArrowPersonalized = False
        Me.cboFiltrar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.SemSeta
        Me.cboFiltrar.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboFiltrar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboFiltrar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltrar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboFiltrar.FormattingEnabled = True
        Me.cboFiltrar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltrar.ItemHeight = 17
        Me.cboFiltrar.Items.AddRange(New Object() {"Entradas", "Saídas", "Outros"})
        Me.cboFiltrar.Location = New System.Drawing.Point(124, 21)
        Me.cboFiltrar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboFiltrar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboFiltrar.MEUWatermark = "Opcional"
        Me.cboFiltrar.Name = "cboFiltrar"
        Me.cboFiltrar.PassaFoco = Nothing
        Me.cboFiltrar.Size = New System.Drawing.Size(136, 25)
        Me.cboFiltrar.SizeHeight = 25
        Me.cboFiltrar.TabIndex = 1
        Me.cboFiltrar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Padrao
        Me.cboFiltrar.WaterMarkText = "Opcional"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(114, 121)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(1015, 123)
        Me.ShapeContainer2.TabIndex = 78139
        Me.ShapeContainer2.TabStop = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.Label29)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 740)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1025, 28)
        Me.SolarPanel1.TabIndex = 77957
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(497, 7)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(156, 17)
        Me.Label29.TabIndex = 30
        Me.Label29.Text = "Produtos Carregados : 0"
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(737, 7)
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
        Me.SolarBarraMenu.Controls.Add(Me.Pb)
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1025, 42)
        Me.SolarBarraMenu.TabIndex = 77955
        '
        'Pb
        '
        Me.Pb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pb.Location = New System.Drawing.Point(274, 10)
        Me.Pb.Name = "Pb"
        Me.Pb.OverlayTextColor = System.Drawing.Color.Black
        Me.Pb.Percentage = 0.0R
        Me.Pb.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pb.Size = New System.Drawing.Size(688, 24)
        Me.Pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pb.TabIndex = 78020
        Me.Pb.TextColor = System.Drawing.Color.DimGray
        Me.Pb.Visible = False
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(50, 1)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(458, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Reajustar Valores"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(968, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.calcular_preco_massa128Branco
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmCalcularPreco
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1025, 768)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.chkRT)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.optSTPercent)
        Me.Controls.Add(Me.optStReais)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.cboFormula)
        Me.Controls.Add(Me.txtMPr)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtMM)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtMV)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtMP)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtAsTrib)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtART)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtAICMSC)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtADesc)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtAFrete)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtVtrib)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtAGST)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtAIPI)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtAICMSD)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtAOutros)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtACOmis)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtAIF)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.SolarPanel3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.ForeColor = System.Drawing.Color.SteelBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmCalcularPreco"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reajustar Valores"
        CType(Me.gridNF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SolarPanel3.ResumeLayout(False)
        Me.SolarPanel3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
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
