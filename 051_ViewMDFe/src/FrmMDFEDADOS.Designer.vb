Partial Class frmMDFe
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDFe))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgNaoEncerrado = New System.Windows.Forms.DataGridView()
        Me.chMDFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nProt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CaminhoMDFE_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabRelacao = New System.Windows.Forms.TabPage()
        Me.ShapeContainer7 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnInutilizar = New System.Windows.Forms.Button()
        Me.SecondaryTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tabMDFe = New System.Windows.Forms.TabControl()
        Me.tabDados = New System.Windows.Forms.TabPage()
        Me.pnZoon = New System.Windows.Forms.Panel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape14 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabEncerramento = New System.Windows.Forms.TabPage()
        Me.NsGroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblNaoEncerrado = New System.Windows.Forms.Button()
        Me.ShapeContainer8 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape13 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.NsGroupBox4 = New System.Windows.Forms.GroupBox()
        Me.NsLabel12 = New System.Windows.Forms.Label()
        Me.NsLabel11 = New System.Windows.Forms.Label()
        Me.NsLabel10 = New System.Windows.Forms.Label()
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.lblMensagemMDFe = New System.Windows.Forms.Button()
        Me.dgMDFe = New System.Windows.Forms.DataGridView()
        Me.SituacaoCteIMG = New System.Windows.Forms.DataGridViewImageColumn()
        Me.VerSituacao = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEMIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SITUACAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAVEMDFE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.protocolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CaminhoMDFE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.SolarPanel4 = New Solar.Core.SolarPanel()
        Me.optZeus = New System.Windows.Forms.RadioButton()
        Me.optUninfe = New System.Windows.Forms.RadioButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.optDoc = New System.Windows.Forms.RadioButton()
        Me.optChave = New System.Windows.Forms.RadioButton()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.SolarUIButton2 = New Solar.Core.SolarUIButton()
        Me.txtBuscanoResultado = New Solar.Core.SolarTextBox_()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.cbotpProdPred = New Solar.Core.SolarComboBox_()
        Me.txtcapKG = New Solar.Core.SolarTextBox_()
        Me.txtcapM3 = New Solar.Core.SolarTextBox_()
        Me.txttara = New Solar.Core.SolarTextBox_()
        Me.txtRENAVAM = New Solar.Core.SolarTextBox_()
        Me.txtcInt = New Solar.Core.SolarTextBox_()
        Me.txtCprop = New Solar.Core.SolarTextBox_()
        Me.txtRNTRC_Prop = New Solar.Core.SolarTextBox_()
        Me.cbotpProp = New Solar.Core.SolarComboBox_()
        Me.txtCMoto = New Solar.Core.SolarTextBox_()
        Me.SolarUIButtonRodape4 = New Solar.Core.SolarUIButtonRodape()
        Me.txtpPred = New Solar.Core.SolarTextBox_()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.NsGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.txtinfAdFisco = New Solar.Core.SolarTextBox_()
        Me.txtinfCpl = New Solar.Core.SolarTextBox_()
        Me.lblNNFe = New System.Windows.Forms.Label()
        Me.lblNCTes = New System.Windows.Forms.Label()
        Me.SolarUIButtonRodape5 = New Solar.Core.SolarUIButtonRodape()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.txtqCarga = New Solar.Core.SolarTextBox_()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtvCarga = New Solar.Core.SolarTextBox_()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cbocUnid = New Solar.Core.SolarComboBox_()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cboUFPlaca = New Solar.Core.SolarComboBox_()
        Me.txtplaca = New Solar.Core.SolarTextBox_()
        Me.cbotpRodado = New Solar.Core.SolarComboBox_()
        Me.cboTpCarroceria = New Solar.Core.SolarComboBox_()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboPropriedade = New Solar.Core.SolarComboBox_()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.NsLabel5 = New System.Windows.Forms.Label()
        Me.NsLabel6 = New System.Windows.Forms.Label()
        Me.SolarUIButtonRodape7 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape6 = New Solar.Core.SolarUIButtonRodape()
        Me.txtCpf_CnpjCS = New System.Windows.Forms.ComboBox()
        Me.SolarUIButtonRodape3 = New Solar.Core.SolarUIButtonRodape()
        Me.txtnApol = New Solar.Core.SolarTextBox_()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtinfSeg_CNPJ = New Solar.Core.SolarTextBox_()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtCNPJ_CPF_Seguro = New Solar.Core.SolarTextBox_()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cborespSeg = New Solar.Core.SolarComboBox_()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.NsLabel7 = New System.Windows.Forms.Label()
        Me.NsLabel8 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblMensagemC = New System.Windows.Forms.Button()
        Me.txtCEPCarrega = New Solar.Core.SolarTextBox_()
        Me.btnAddMC = New Solar.Core.SolarUIButtonRodape()
        Me.txtxMunIni = New Solar.Core.SolarTextBox_()
        Me.cboUFIni = New Solar.Core.SolarComboBox_()
        Me.gridMCarrega = New System.Windows.Forms.DataGridView()
        Me.RemoveCarrega = New System.Windows.Forms.DataGridViewImageColumn()
        Me.addMunCarrega = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cMunCarrega = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.xMunCarrega = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UfCargaColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.NsLabel2 = New System.Windows.Forms.Label()
        Me.txtCEPDescarrega = New Solar.Core.SolarTextBox_()
        Me.lblMensagemD = New System.Windows.Forms.Button()
        Me.txtDocumentoDescarrega = New Solar.Core.SolarTextBox_()
        Me.btnAddMD = New Solar.Core.SolarUIButtonRodape()
        Me.txtxMuniDesc = New Solar.Core.SolarTextBox_()
        Me.cboUFDesc = New Solar.Core.SolarComboBox_()
        Me.gridMDescarrega = New System.Windows.Forms.DataGridView()
        Me.RemoveDesCarrega = New System.Windows.Forms.DataGridViewImageColumn()
        Me.addMunDesCarrega = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cMunDesCarrega = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UfDescargaColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.xMunDesCarrega = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chaveDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.NsLabel3 = New System.Windows.Forms.Label()
        Me.NsLabel4 = New System.Windows.Forms.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbotpEmit = New Solar.Core.SolarComboBox_()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picEnderecoCobranca = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtRNTRC = New Solar.Core.SolarTextBox_()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtIEEmit = New Solar.Core.SolarTextBox_()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCNpjEmit = New Solar.Core.SolarTextBox_()
        Me.txtFantEmit = New Solar.Core.SolarTextBox_()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtRazaoEmit = New Solar.Core.SolarTextBox_()
        Me.ShapeContainer9 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkDeletar = New System.Windows.Forms.CheckBox()
        Me.txtSerie = New Solar.Core.SolarTextBox_()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.lblTipoEmissao = New System.Windows.Forms.Label()
        Me.lblAmbiente = New System.Windows.Forms.Label()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.NsLabel9 = New System.Windows.Forms.Label()
        Me.txtProtocolo = New Solar.Core.SolarTextBox_()
        Me.txtChaveMDFe = New Solar.Core.SolarTextBox_()
        Me.txtCNPJEmitente = New Solar.Core.SolarTextBox_()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        CType(Me.dgNaoEncerrado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRelacao.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMDFe.SuspendLayout()
        Me.tabDados.SuspendLayout()
        Me.pnZoon.SuspendLayout()
        Me.TabEncerramento.SuspendLayout()
        Me.NsGroupBox5.SuspendLayout()
        Me.NsGroupBox4.SuspendLayout()
        Me.SolarPanel3.SuspendLayout()
        CType(Me.dgMDFe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnBusca.SuspendLayout()
        Me.SolarPanel4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCadastros.SuspendLayout()
        Me.NsGroupBox3.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.gridMCarrega, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridMDescarrega, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox1.SuspendLayout()
        CType(Me.picEnderecoCobranca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox2.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgNaoEncerrado
        '
        Me.dgNaoEncerrado.AllowUserToAddRows = False
        Me.dgNaoEncerrado.AllowUserToDeleteRows = False
        Me.dgNaoEncerrado.AllowUserToResizeRows = False
        Me.dgNaoEncerrado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgNaoEncerrado.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgNaoEncerrado.BackgroundColor = System.Drawing.Color.White
        Me.dgNaoEncerrado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgNaoEncerrado.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgNaoEncerrado.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgNaoEncerrado.ColumnHeadersHeight = 31
        Me.dgNaoEncerrado.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.chMDFe, Me.nProt, Me.CaminhoMDFE_})
        Me.dgNaoEncerrado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgNaoEncerrado.EnableHeadersVisualStyles = False
        Me.dgNaoEncerrado.GridColor = System.Drawing.Color.White
        Me.dgNaoEncerrado.Location = New System.Drawing.Point(4, 55)
        Me.dgNaoEncerrado.MultiSelect = False
        Me.dgNaoEncerrado.Name = "dgNaoEncerrado"
        Me.dgNaoEncerrado.ReadOnly = True
        Me.dgNaoEncerrado.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgNaoEncerrado.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgNaoEncerrado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgNaoEncerrado.Size = New System.Drawing.Size(1200, 540)
        Me.dgNaoEncerrado.TabIndex = 78129
        Me.ToolTip1.SetToolTip(Me.dgNaoEncerrado, "De Duplo Clique na Linha para carregar o Documento.")
        '
        'chMDFe
        '
        Me.chMDFe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.chMDFe.DataPropertyName = "chMDFe"
        Me.chMDFe.HeaderText = "Chave"
        Me.chMDFe.Name = "chMDFe"
        Me.chMDFe.ReadOnly = True
        '
        'nProt
        '
        Me.nProt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.nProt.DataPropertyName = "nProt"
        Me.nProt.HeaderText = "Protocolo"
        Me.nProt.Name = "nProt"
        Me.nProt.ReadOnly = True
        Me.nProt.Width = 250
        '
        'CaminhoMDFE_
        '
        Me.CaminhoMDFE_.DataPropertyName = "CaminhoMDFE"
        Me.CaminhoMDFE_.HeaderText = "CaminhoMDFE_"
        Me.CaminhoMDFE_.Name = "CaminhoMDFE_"
        Me.CaminhoMDFE_.ReadOnly = True
        Me.CaminhoMDFE_.Visible = False
        Me.CaminhoMDFE_.Width = 175
        '
        'tabRelacao
        '
        Me.tabRelacao.BackColor = System.Drawing.Color.White
        Me.tabRelacao.Controls.Add(Me.SolarPanel3)
        Me.tabRelacao.Controls.Add(Me.pnBusca)
        Me.tabRelacao.Controls.Add(Me.ShapeContainer7)
        Me.tabRelacao.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(1, Byte), True)
        Me.tabRelacao.ForeColor = System.Drawing.Color.SkyBlue
        Me.tabRelacao.ImageIndex = 0
        Me.tabRelacao.Location = New System.Drawing.Point(54, 4)
        Me.tabRelacao.Name = "tabRelacao"
        Me.tabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelacao.Size = New System.Drawing.Size(1219, 702)
        Me.tabRelacao.TabIndex = 0
        Me.tabRelacao.Text = "Relação MDF-e's"
        Me.ToolTip1.SetToolTip(Me.tabRelacao, "Clique para ter uma relação de MDF-e's Emitidos por sua empresa.")
        '
        'ShapeContainer7
        '
        Me.ShapeContainer7.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer7.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer7.Name = "ShapeContainer7"
        Me.ShapeContainer7.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape12})
        Me.ShapeContainer7.Size = New System.Drawing.Size(1213, 696)
        Me.ShapeContainer7.TabIndex = 78134
        Me.ShapeContainer7.TabStop = False
        '
        'LineShape12
        '
        Me.LineShape12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape12.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape12.Name = "LineShape12"
        Me.LineShape12.X1 = -4
        Me.LineShape12.X2 = 1216
        Me.LineShape12.Y1 = 92
        Me.LineShape12.Y2 = 92
        '
        'PictureBox5
        '
        Me.PictureBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(45, 41)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 2
        Me.PictureBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox5, "Apenas para Orientação quanto às CIDADES e SUAS DIVISAS")
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.Green
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.finalizar16branco
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(1009, 15)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(195, 34)
        Me.Button1.TabIndex = 78177
        Me.Button1.Text = "Buscar por NÃO ENCERRADOS"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Clique neste botão para obter uma relação de MDF-e(s) Iniciados porém não encerra" & _
        "dos.")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnInutilizar
        '
        Me.btnInutilizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInutilizar.BackColor = System.Drawing.Color.Firebrick
        Me.btnInutilizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInutilizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInutilizar.ForeColor = System.Drawing.Color.White
        Me.btnInutilizar.Image = My.Resources.Resources.encerrar32branco
        Me.btnInutilizar.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnInutilizar.Location = New System.Drawing.Point(1091, 13)
        Me.btnInutilizar.Name = "btnInutilizar"
        Me.btnInutilizar.Size = New System.Drawing.Size(108, 57)
        Me.btnInutilizar.TabIndex = 78176
        Me.btnInutilizar.Text = "Encerrar MDF-e"
        Me.btnInutilizar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnInutilizar, "Digite a chave e o cnpj do emitente ao lado e clique neste botão paa encerrar o M" & _
        "DF-e.")
        Me.btnInutilizar.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'tabMDFe
        '
        Me.tabMDFe.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.tabMDFe.Controls.Add(Me.tabRelacao)
        Me.tabMDFe.Controls.Add(Me.tabDados)
        Me.tabMDFe.Controls.Add(Me.TabEncerramento)
        Me.tabMDFe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tabMDFe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMDFe.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.tabMDFe.ImageList = Me.ImageList1
        Me.tabMDFe.ItemSize = New System.Drawing.Size(200, 50)
        Me.tabMDFe.Location = New System.Drawing.Point(0, 42)
        Me.tabMDFe.Multiline = True
        Me.tabMDFe.Name = "tabMDFe"
        Me.tabMDFe.SelectedIndex = 0
        Me.tabMDFe.Size = New System.Drawing.Size(1277, 710)
        Me.tabMDFe.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabMDFe.TabIndex = 77952
        '
        'tabDados
        '
        Me.tabDados.BackColor = System.Drawing.Color.White
        Me.tabDados.Controls.Add(Me.cbotpProdPred)
        Me.tabDados.Controls.Add(Me.pnZoon)
        Me.tabDados.Controls.Add(Me.Label36)
        Me.tabDados.Controls.Add(Me.btnLimpar)
        Me.tabDados.Controls.Add(Me.Label35)
        Me.tabDados.Controls.Add(Me.btnImprimir)
        Me.tabDados.Controls.Add(Me.txtpPred)
        Me.tabDados.Controls.Add(Me.btnPesquisar)
        Me.tabDados.Controls.Add(Me.btnExcluir)
        Me.tabDados.Controls.Add(Me.btnNovo)
        Me.tabDados.Controls.Add(Me.pnCadastros)
        Me.tabDados.ImageIndex = 1
        Me.tabDados.Location = New System.Drawing.Point(54, 4)
        Me.tabDados.Name = "tabDados"
        Me.tabDados.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDados.Size = New System.Drawing.Size(1219, 702)
        Me.tabDados.TabIndex = 1
        Me.tabDados.Text = "Dados do MDF-e"
        '
        'pnZoon
        '
        Me.pnZoon.Controls.Add(Me.SolarUIButtonRodape4)
        Me.pnZoon.Controls.Add(Me.PictureBox5)
        Me.pnZoon.Location = New System.Drawing.Point(168, 42)
        Me.pnZoon.Name = "pnZoon"
        Me.pnZoon.Size = New System.Drawing.Size(45, 41)
        Me.pnZoon.TabIndex = 77970
        Me.pnZoon.Visible = False
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label36.ForeColor = System.Drawing.Color.Red
        Me.Label36.Location = New System.Drawing.Point(822, 652)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(79, 13)
        Me.Label36.TabIndex = 78181
        Me.Label36.Text = "Tipo de Carga"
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
        Me.btnLimpar.Location = New System.Drawing.Point(1095, 666)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 77968
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label35.ForeColor = System.Drawing.Color.Red
        Me.Label35.Location = New System.Drawing.Point(510, 652)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(122, 13)
        Me.Label35.TabIndex = 78180
        Me.Label35.Text = "Produto Predominante"
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.AutoSize = True
        Me.btnImprimir.BackColor = System.Drawing.Color.LightGray
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.Enabled = False
        Me.btnImprimir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnImprimir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.Black
        Me.btnImprimir.Location = New System.Drawing.Point(384, 666)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(120, 30)
        Me.btnImprimir.TabIndex = 77967
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.UseVisualStyleBackColor = False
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
        Me.btnPesquisar.Location = New System.Drawing.Point(258, 666)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 77966
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'btnExcluir
        '
        Me.btnExcluir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExcluir.AutoSize = True
        Me.btnExcluir.BackColor = System.Drawing.Color.LightGray
        Me.btnExcluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcluir.Enabled = False
        Me.btnExcluir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnExcluir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcluir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.ForeColor = System.Drawing.Color.Black
        Me.btnExcluir.Location = New System.Drawing.Point(132, 666)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 77965
        Me.btnExcluir.Tag = "nao"
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = False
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
        Me.btnNovo.Location = New System.Drawing.Point(6, 666)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 77964
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'LineShape7
        '
        Me.LineShape7.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 10
        Me.LineShape7.X2 = 205
        Me.LineShape7.Y1 = 153
        Me.LineShape7.Y2 = 153
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 6
        Me.LineShape3.X2 = 200
        Me.LineShape3.Y1 = 26
        Me.LineShape3.Y2 = 26
        '
        'LineShape5
        '
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 11
        Me.LineShape5.X2 = 73
        Me.LineShape5.Y1 = 113
        Me.LineShape5.Y2 = 113
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 12
        Me.LineShape2.X2 = 207
        Me.LineShape2.Y1 = 36
        Me.LineShape2.Y2 = 36
        '
        'LineShape6
        '
        Me.LineShape6.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 11
        Me.LineShape6.X2 = 206
        Me.LineShape6.Y1 = 28
        Me.LineShape6.Y2 = 28
        '
        'LineShape8
        '
        Me.LineShape8.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 10
        Me.LineShape8.X2 = 118
        Me.LineShape8.Y1 = 68
        Me.LineShape8.Y2 = 68
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 6
        Me.LineShape1.X2 = 198
        Me.LineShape1.Y1 = 27
        Me.LineShape1.Y2 = 27
        '
        'LineShape14
        '
        Me.LineShape14.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape14.Name = "LineShape14"
        Me.LineShape14.X1 = 6
        Me.LineShape14.X2 = 246
        Me.LineShape14.Y1 = 10
        Me.LineShape14.Y2 = 10
        '
        'LineShape11
        '
        Me.LineShape11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape11.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = -3
        Me.LineShape11.X2 = 1217
        Me.LineShape11.Y1 = 312
        Me.LineShape11.Y2 = 312
        '
        'LineShape10
        '
        Me.LineShape10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape10.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape10.Name = "LineShape10"
        Me.LineShape10.X1 = -2
        Me.LineShape10.X2 = 1218
        Me.LineShape10.Y1 = 94
        Me.LineShape10.Y2 = 94
        '
        'LineShape4
        '
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 6
        Me.LineShape4.X2 = 270
        Me.LineShape4.Y1 = 552
        Me.LineShape4.Y2 = 553
        '
        'TabEncerramento
        '
        Me.TabEncerramento.BackColor = System.Drawing.Color.White
        Me.TabEncerramento.Controls.Add(Me.NsGroupBox5)
        Me.TabEncerramento.Controls.Add(Me.NsGroupBox4)
        Me.TabEncerramento.Controls.Add(Me.ShapeContainer6)
        Me.TabEncerramento.ImageIndex = 2
        Me.TabEncerramento.Location = New System.Drawing.Point(54, 4)
        Me.TabEncerramento.Name = "TabEncerramento"
        Me.TabEncerramento.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEncerramento.Size = New System.Drawing.Size(1219, 702)
        Me.TabEncerramento.TabIndex = 2
        Me.TabEncerramento.Text = "Encerramento"
        '
        'NsGroupBox5
        '
        Me.NsGroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox5.Controls.Add(Me.Button1)
        Me.NsGroupBox5.Controls.Add(Me.lblNaoEncerrado)
        Me.NsGroupBox5.Controls.Add(Me.dgNaoEncerrado)
        Me.NsGroupBox5.Controls.Add(Me.ShapeContainer8)
        Me.NsGroupBox5.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox5.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox5.Location = New System.Drawing.Point(6, 98)
        Me.NsGroupBox5.Name = "NsGroupBox5"
        Me.NsGroupBox5.Size = New System.Drawing.Size(1207, 598)
        Me.NsGroupBox5.TabIndex = 2
        Me.NsGroupBox5.TabStop = False
        Me.NsGroupBox5.Text = "MDF-e (s) não Encerrados (Busca no Sefaz por MDF-e's que ainda não foram encerrado" & _
    "s pelo emitente.)"
        '
        'lblNaoEncerrado
        '
        Me.lblNaoEncerrado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNaoEncerrado.BackColor = System.Drawing.Color.White
        Me.lblNaoEncerrado.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblNaoEncerrado.FlatAppearance.BorderSize = 0
        Me.lblNaoEncerrado.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblNaoEncerrado.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblNaoEncerrado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblNaoEncerrado.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNaoEncerrado.ForeColor = System.Drawing.Color.Gray
        Me.lblNaoEncerrado.Image = CType(resources.GetObject("lblNaoEncerrado.Image"), System.Drawing.Image)
        Me.lblNaoEncerrado.Location = New System.Drawing.Point(76, 113)
        Me.lblNaoEncerrado.Name = "lblNaoEncerrado"
        Me.lblNaoEncerrado.Size = New System.Drawing.Size(1044, 432)
        Me.lblNaoEncerrado.TabIndex = 78130
        Me.lblNaoEncerrado.Text = "Não foi encontrado nenhum registro!"
        Me.lblNaoEncerrado.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblNaoEncerrado.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblNaoEncerrado.UseVisualStyleBackColor = False
        Me.lblNaoEncerrado.Visible = False
        '
        'ShapeContainer8
        '
        Me.ShapeContainer8.Location = New System.Drawing.Point(3, 29)
        Me.ShapeContainer8.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer8.Name = "ShapeContainer8"
        Me.ShapeContainer8.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape13})
        Me.ShapeContainer8.Size = New System.Drawing.Size(1201, 566)
        Me.ShapeContainer8.TabIndex = 78178
        Me.ShapeContainer8.TabStop = False
        '
        'LineShape13
        '
        Me.LineShape13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape13.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape13.Name = "LineShape13"
        Me.LineShape13.X1 = 1
        Me.LineShape13.X2 = 993
        Me.LineShape13.Y1 = 6
        Me.LineShape13.Y2 = 6
        '
        'NsGroupBox4
        '
        Me.NsGroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox4.Controls.Add(Me.txtProtocolo)
        Me.NsGroupBox4.Controls.Add(Me.NsLabel12)
        Me.NsGroupBox4.Controls.Add(Me.btnInutilizar)
        Me.NsGroupBox4.Controls.Add(Me.txtChaveMDFe)
        Me.NsGroupBox4.Controls.Add(Me.txtCNPJEmitente)
        Me.NsGroupBox4.Controls.Add(Me.NsLabel11)
        Me.NsGroupBox4.Controls.Add(Me.NsLabel10)
        Me.NsGroupBox4.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox4.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.NsGroupBox4.Name = "NsGroupBox4"
        Me.NsGroupBox4.Size = New System.Drawing.Size(1207, 79)
        Me.NsGroupBox4.TabIndex = 0
        Me.NsGroupBox4.TabStop = False
        Me.NsGroupBox4.Text = "Dados do Enceamento (CNPJ do Emitende do MDF-e / Chave do MDF-e / Protocolo da Aut" & _
    "orização.)"
        '
        'NsLabel12
        '
        Me.NsLabel12.BackColor = System.Drawing.Color.Navy
        Me.NsLabel12.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel12.ForeColor = System.Drawing.Color.White
        Me.NsLabel12.Location = New System.Drawing.Point(466, 42)
        Me.NsLabel12.Name = "NsLabel12"
        Me.NsLabel12.Size = New System.Drawing.Size(90, 27)
        Me.NsLabel12.TabIndex = 78177
        Me.NsLabel12.Text = "*Protocolo"
        Me.NsLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NsLabel11
        '
        Me.NsLabel11.BackColor = System.Drawing.Color.Navy
        Me.NsLabel11.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel11.ForeColor = System.Drawing.Color.White
        Me.NsLabel11.Location = New System.Drawing.Point(759, 42)
        Me.NsLabel11.Name = "NsLabel11"
        Me.NsLabel11.Size = New System.Drawing.Size(56, 27)
        Me.NsLabel11.TabIndex = 78140
        Me.NsLabel11.Text = "*CNPJ"
        Me.NsLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NsLabel10
        '
        Me.NsLabel10.BackColor = System.Drawing.Color.Navy
        Me.NsLabel10.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel10.ForeColor = System.Drawing.Color.White
        Me.NsLabel10.Location = New System.Drawing.Point(10, 42)
        Me.NsLabel10.Name = "NsLabel10"
        Me.NsLabel10.Size = New System.Drawing.Size(63, 27)
        Me.NsLabel10.TabIndex = 78138
        Me.NsLabel10.Text = "*Chave"
        Me.NsLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ShapeContainer6
        '
        Me.ShapeContainer6.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer6.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape9})
        Me.ShapeContainer6.Size = New System.Drawing.Size(1213, 696)
        Me.ShapeContainer6.TabIndex = 3
        Me.ShapeContainer6.TabStop = False
        '
        'LineShape9
        '
        Me.LineShape9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape9.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = -10
        Me.LineShape9.X2 = 1221
        Me.LineShape9.Y1 = 92
        Me.LineShape9.Y2 = 92
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "relacao32Azul.png")
        Me.ImageList1.Images.SetKeyName(1, "dados32Azul.png")
        Me.ImageList1.Images.SetKeyName(2, "terminar32Azul.png")
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 710)
        Me.lblLeft.TabIndex = 78178
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label33.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label33.Location = New System.Drawing.Point(1273, 42)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(4, 710)
        Me.Label33.TabIndex = 78179
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.DataPropertyName = "addMunCarrega"
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.add_to_queue_button_16
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Visible = False
        Me.DataGridViewImageColumn1.Width = 22
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn2.DataPropertyName = "addMunDesCarrega"
        Me.DataGridViewImageColumn2.HeaderText = "#"
        Me.DataGridViewImageColumn2.Image = My.Resources.Resources.add_to_queue_button_16
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.Visible = False
        Me.DataGridViewImageColumn2.Width = 22
        '
        'DataGridViewImageColumn3
        '
        Me.DataGridViewImageColumn3.DataPropertyName = "addMunDesCarrega"
        Me.DataGridViewImageColumn3.HeaderText = "#"
        Me.DataGridViewImageColumn3.Image = My.Resources.Resources.add_to_queue_button_16
        Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        Me.DataGridViewImageColumn3.Visible = False
        Me.DataGridViewImageColumn3.Width = 24
        '
        'SolarPanel3
        '
        Me.SolarPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarPanel3.Controls.Add(Me.lblMensagemMDFe)
        Me.SolarPanel3.Controls.Add(Me.dgMDFe)
        Me.SolarPanel3.Location = New System.Drawing.Point(4, 102)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(1211, 594)
        Me.SolarPanel3.TabIndex = 78133
        '
        'lblMensagemMDFe
        '
        Me.lblMensagemMDFe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemMDFe.BackColor = System.Drawing.Color.White
        Me.lblMensagemMDFe.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemMDFe.FlatAppearance.BorderSize = 0
        Me.lblMensagemMDFe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemMDFe.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemMDFe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemMDFe.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensagemMDFe.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemMDFe.Image = CType(resources.GetObject("lblMensagemMDFe.Image"), System.Drawing.Image)
        Me.lblMensagemMDFe.Location = New System.Drawing.Point(64, 79)
        Me.lblMensagemMDFe.Name = "lblMensagemMDFe"
        Me.lblMensagemMDFe.Size = New System.Drawing.Size(1086, 460)
        Me.lblMensagemMDFe.TabIndex = 78132
        Me.lblMensagemMDFe.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemMDFe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemMDFe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemMDFe.UseVisualStyleBackColor = False
        Me.lblMensagemMDFe.Visible = False
        '
        'dgMDFe
        '
        Me.dgMDFe.AllowUserToAddRows = False
        Me.dgMDFe.AllowUserToDeleteRows = False
        Me.dgMDFe.AllowUserToResizeRows = False
        Me.dgMDFe.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgMDFe.BackgroundColor = System.Drawing.Color.White
        Me.dgMDFe.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgMDFe.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(1, Byte), True)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgMDFe.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgMDFe.ColumnHeadersHeight = 31
        Me.dgMDFe.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SituacaoCteIMG, Me.VerSituacao, Me.Doc, Me.DEMIS, Me.SITUACAO, Me.CHAVEMDFE, Me.protocolo, Me.CaminhoMDFE})
        Me.dgMDFe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgMDFe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgMDFe.EnableHeadersVisualStyles = False
        Me.dgMDFe.GridColor = System.Drawing.Color.White
        Me.dgMDFe.Location = New System.Drawing.Point(0, 0)
        Me.dgMDFe.MultiSelect = False
        Me.dgMDFe.Name = "dgMDFe"
        Me.dgMDFe.ReadOnly = True
        Me.dgMDFe.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(1, Byte), True)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgMDFe.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgMDFe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgMDFe.Size = New System.Drawing.Size(1209, 592)
        Me.dgMDFe.TabIndex = 78131
        Me.ToolTip1.SetToolTip(Me.dgMDFe, "De Duplo Clique na Linha para carregar o Documento.")
        '
        'SituacaoCteIMG
        '
        Me.SituacaoCteIMG.DataPropertyName = "SituacaoCteIMG"
        Me.SituacaoCteIMG.HeaderText = "#"
        Me.SituacaoCteIMG.Image = My.Resources.Resources.joiaverde16
        Me.SituacaoCteIMG.Name = "SituacaoCteIMG"
        Me.SituacaoCteIMG.ReadOnly = True
        Me.SituacaoCteIMG.Width = 23
        '
        'VerSituacao
        '
        Me.VerSituacao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VerSituacao.DataPropertyName = "VerSituacao"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
