Partial Class frmCte
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCte))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tabCTe = New System.Windows.Forms.TabControl()
        Me.tabRelacao = New System.Windows.Forms.TabPage()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnImportarNFe = New System.Windows.Forms.Button()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.gridCtes = New System.Windows.Forms.DataGridView()
        Me.SituacaoCteIMG = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Situacao = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.nCT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChaveCTe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpCTe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpServ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SituacaoCte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CReme = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CEmit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NReme = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CDest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NDest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NToma = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vTPrest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProtocoloAutorizacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CaminhoCTe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.XMLString = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDFeIniciado = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.MDFeConcluido = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cMDF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabCadastro = New System.Windows.Forms.TabPage()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnRepetir = New System.Windows.Forms.Button()
        Me.btnPre = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.txtCanceladas = New Solar.Core.SolarTextBox_()
        Me.txtTotalPeriodo = New Solar.Core.SolarTextBox_()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.optplaca = New System.Windows.Forms.RadioButton()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.optZeus = New System.Windows.Forms.RadioButton()
        Me.optUninfe = New System.Windows.Forms.RadioButton()
        Me.btnCorrecao = New System.Windows.Forms.Button()
        Me.chkInutilizada = New System.Windows.Forms.CheckBox()
        Me.btnInutilizar = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.SolarUIButton2 = New Solar.Core.SolarUIButton()
        Me.txtBuscanoResultado = New Solar.Core.SolarTextBox_()
        Me.chkCancel = New System.Windows.Forms.CheckBox()
        Me.optValorFrete = New System.Windows.Forms.RadioButton()
        Me.optChave = New System.Windows.Forms.RadioButton()
        Me.optRemetente = New System.Windows.Forms.RadioButton()
        Me.optNomeDest = New System.Windows.Forms.RadioButton()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.optNumeroCte = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.NsGroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtDOIP = New Solar.Core.SolarTextBox_()
        Me.txtCFOP = New Solar.Core.SolarTextBox_()
        Me.cbotpDoc = New Solar.Core.SolarComboBox_()
        Me.cboTpDocRef = New Solar.Core.SolarComboBox_()
        Me.txtDocumento = New Solar.Core.SolarTextBox_()
        Me.SolarUIButtonRodape7 = New Solar.Core.SolarUIButtonRodape()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtpICMSST = New Solar.Core.SolarTextBox_()
        Me.txtvICMSST = New Solar.Core.SolarTextBox_()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtvBCST = New Solar.Core.SolarTextBox_()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtvBC = New Solar.Core.SolarTextBox_()
        Me.txtpICMS = New Solar.Core.SolarTextBox_()
        Me.txtvICMS = New Solar.Core.SolarTextBox_()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCST = New Solar.Core.SolarTextBox_()
        Me.txtxObs = New Solar.Core.SolarTextBox_()
        Me.NsGroupBox6 = New System.Windows.Forms.GroupBox()
        Me.dgDocumentos = New System.Windows.Forms.DataGridView()
        Me.RemoveDocumento = New System.Windows.Forms.DataGridViewImageColumn()
        Me.documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TpDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modelo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblInfDoc = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.NsGroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtPlaca = New Solar.Core.SolarTextBox_()
        Me.picCalc1 = New System.Windows.Forms.PictureBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cboUC = New Solar.Core.SolarComboBox_()
        Me.txtBase = New Solar.Core.SolarTextBox_()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtvTPrest = New Solar.Core.SolarTextBox_()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.NsGroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lblInfq = New System.Windows.Forms.Label()
        Me.SolarUIButtonRodape6 = New Solar.Core.SolarUIButtonRodape()
        Me.gridInfQ = New System.Windows.Forms.DataGridView()
        Me.RemoveCarga = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cUnid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpMed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qCarga = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtqCarga = New Solar.Core.SolarTextBox_()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cboTpMed = New Solar.Core.SolarComboBox_()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cbocUnid = New Solar.Core.SolarComboBox_()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btnSplit1 = New Solar.Core.SolarUIButtonRodape()
        Me.pnPP = New Solar.Core.SolarPanel()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtvCarga = New Solar.Core.SolarTextBox_()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtProdutoP = New Solar.Core.SolarTextBox_()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.pnOCC = New Solar.Core.SolarPanel()
        Me.txtOCC = New Solar.Core.SolarTextBox_()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.NsGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.SolarPanel7 = New Solar.Core.SolarPanel()
        Me.SolarPanel8 = New Solar.Core.SolarPanel()
        Me.optFPOutros = New System.Windows.Forms.RadioButton()
        Me.optTPDestinatario = New System.Windows.Forms.RadioButton()
        Me.optinFpS_Neutro = New System.Windows.Forms.RadioButton()
        Me.optinFpS = New System.Windows.Forms.RadioButton()
        Me.SolarPanel5 = New Solar.Core.SolarPanel()
        Me.SolarPanel6 = New Solar.Core.SolarPanel()
        Me.optIPOutros = New System.Windows.Forms.RadioButton()
        Me.optIPRemetente = New System.Windows.Forms.RadioButton()
        Me.optiniPS_Neutro = New System.Windows.Forms.RadioButton()
        Me.optinipS = New System.Windows.Forms.RadioButton()
        Me.SolarUIButtonRodape9 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape8 = New Solar.Core.SolarUIButtonRodape()
        Me.txtCReceb = New Solar.Core.SolarTextBox_()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.SolarUIButtonRodape5 = New Solar.Core.SolarUIButtonRodape()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtCExped = New Solar.Core.SolarTextBox_()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.SolarUIButtonRodape4 = New Solar.Core.SolarUIButtonRodape()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCToma = New Solar.Core.SolarTextBox_()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.SolarUIButtonRodape3 = New Solar.Core.SolarUIButtonRodape()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCDest = New Solar.Core.SolarTextBox_()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCRemet = New Solar.Core.SolarTextBox_()
        Me.picInfoCoi = New System.Windows.Forms.PictureBox()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.cbotpCTe = New Solar.Core.SolarComboBox_()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cbotpServCte = New Solar.Core.SolarComboBox_()
        Me.picEnderecoCobranca = New System.Windows.Forms.PictureBox()
        Me.txtRNTRC = New Solar.Core.SolarTextBox_()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtIEEmit = New Solar.Core.SolarTextBox_()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCNpjEmit = New Solar.Core.SolarTextBox_()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFantEmit = New Solar.Core.SolarTextBox_()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtRazaoEmit = New Solar.Core.SolarTextBox_()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.dtEmissao = New Solar.Core.SolarDataPicker_()
        Me.txtTMedio = New Solar.Core.SolarTextBox_()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblTipoEmissao = New System.Windows.Forms.Label()
        Me.lblAmbiente = New System.Windows.Forms.Label()
        Me.txtSerie = New Solar.Core.SolarTextBox_()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.chkDeletar = New System.Windows.Forms.CheckBox()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.chkSinc = New System.Windows.Forms.CheckBox()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.SolarPanel4 = New Solar.Core.SolarPanel()
        Me.optZeusfrx = New System.Windows.Forms.RadioButton()
        Me.optUnidanfe = New System.Windows.Forms.RadioButton()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.tabCTe.SuspendLayout()
        Me.tabRelacao.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridCtes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCadastro.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        Me.SolarPanel3.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCadastros.SuspendLayout()
        Me.NsGroupBox7.SuspendLayout()
        Me.NsGroupBox6.SuspendLayout()
        CType(Me.dgDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox4.SuspendLayout()
        CType(Me.picCalc1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox5.SuspendLayout()
        CType(Me.gridInfQ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnPP.SuspendLayout()
        Me.pnOCC.SuspendLayout()
        Me.NsGroupBox3.SuspendLayout()
        Me.SolarPanel7.SuspendLayout()
        Me.SolarPanel8.SuspendLayout()
        Me.SolarPanel5.SuspendLayout()
        Me.SolarPanel6.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox2.SuspendLayout()
        CType(Me.picEnderecoCobranca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabCTe
        '
        Me.tabCTe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabCTe.Controls.Add(Me.tabRelacao)
        Me.tabCTe.Controls.Add(Me.TabCadastro)
        Me.tabCTe.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabCTe.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabCTe.Location = New System.Drawing.Point(0, 43)
        Me.tabCTe.Name = "tabCTe"
        Me.tabCTe.Padding = New System.Drawing.Point(24, 5)
        Me.tabCTe.SelectedIndex = 0
        Me.tabCTe.Size = New System.Drawing.Size(1235, 659)
        Me.tabCTe.TabIndex = 77955
        '
        'tabRelacao
        '
        Me.tabRelacao.Controls.Add(Me.Button2)
        Me.tabRelacao.Controls.Add(Me.btnImportarNFe)
        Me.tabRelacao.Controls.Add(Me.lblMensagem)
        Me.tabRelacao.Controls.Add(Me.Button1)
        Me.tabRelacao.Controls.Add(Me.PictureBox5)
        Me.tabRelacao.Controls.Add(Me.Label15)
        Me.tabRelacao.Controls.Add(Me.PictureBox3)
        Me.tabRelacao.Controls.Add(Me.Label14)
        Me.tabRelacao.Controls.Add(Me.txtCanceladas)
        Me.tabRelacao.Controls.Add(Me.Label3)
        Me.tabRelacao.Controls.Add(Me.Label7)
        Me.tabRelacao.Controls.Add(Me.txtTotalPeriodo)
        Me.tabRelacao.Controls.Add(Me.pnBusca)
        Me.tabRelacao.Controls.Add(Me.gridCtes)
        Me.tabRelacao.Controls.Add(Me.ShapeContainer1)
        Me.tabRelacao.Location = New System.Drawing.Point(4, 32)
        Me.tabRelacao.Name = "tabRelacao"
        Me.tabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelacao.Size = New System.Drawing.Size(1227, 623)
        Me.tabRelacao.TabIndex = 0
        Me.tabRelacao.Text = "Relação dos CT-e's"
        Me.tabRelacao.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.MediumSlateBlue
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(590, 584)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(160, 35)
        Me.Button2.TabIndex = 78180
        Me.Button2.Text = "Gerar Chave CT-e"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "Gera Chave CT-e com base em um número e coloca na memória" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTRL+C para que possa c" & _
        "onsultar no sefaz em caso de necessidade.")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'btnImportarNFe
        '
        Me.btnImportarNFe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImportarNFe.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnImportarNFe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImportarNFe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportarNFe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportarNFe.ForeColor = System.Drawing.Color.White
        Me.btnImportarNFe.Image = CType(resources.GetObject("btnImportarNFe.Image"), System.Drawing.Image)
        Me.btnImportarNFe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImportarNFe.Location = New System.Drawing.Point(424, 584)
        Me.btnImportarNFe.Name = "btnImportarNFe"
        Me.btnImportarNFe.Size = New System.Drawing.Size(160, 35)
        Me.btnImportarNFe.TabIndex = 78179
        Me.btnImportarNFe.Text = "Importar XML - CT-e"
        Me.btnImportarNFe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnImportarNFe, "Importar XML - CT-e")
        Me.btnImportarNFe.UseVisualStyleBackColor = False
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
        Me.lblMensagem.Location = New System.Drawing.Point(45, 153)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(1128, 390)
        Me.lblMensagem.TabIndex = 77950
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.Green
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(258, 584)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(160, 35)
        Me.Button1.TabIndex = 78178
        Me.Button1.Text = "Exportar para Excel"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Exportar Relação acima para Excel")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(3, 597)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(22, 18)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 78154
        Me.PictureBox5.TabStop = False
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(31, 596)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 18)
        Me.Label15.TabIndex = 78155
        Me.Label15.Text = "Autorizado"
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(120, 597)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(22, 18)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 78152
        Me.PictureBox3.TabStop = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(148, 596)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 18)
        Me.Label14.TabIndex = 78153
        Me.Label14.Text = "Cancelado"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(799, 595)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 18)
        Me.Label3.TabIndex = 78015
        Me.Label3.Text = "Canceladas :"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(1018, 594)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 18)
        Me.Label7.TabIndex = 78013
        Me.Label7.Text = "Total Geral :"
        '
        'gridCtes
        '
        Me.gridCtes.AllowUserToAddRows = False
        Me.gridCtes.AllowUserToDeleteRows = False
        Me.gridCtes.AllowUserToResizeRows = False
        Me.gridCtes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridCtes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.gridCtes.BackgroundColor = System.Drawing.Color.White
        Me.gridCtes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridCtes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridCtes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridCtes.ColumnHeadersHeight = 31
        Me.gridCtes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SituacaoCteIMG, Me.Situacao, Me.nCT, Me.ChaveCTe, Me.tpCTe, Me.tpServ, Me.DEmis, Me.SituacaoCte, Me.CReme, Me.CEmit, Me.NReme, Me.CDest, Me.NDest, Me.NToma, Me.vTPrest, Me.ProtocoloAutorizacao, Me.CaminhoCTe, Me.XMLString, Me.MDFeIniciado, Me.MDFeConcluido, Me.cMDF, Me.id})
        Me.gridCtes.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridCtes.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridCtes.EnableHeadersVisualStyles = False
        Me.gridCtes.GridColor = System.Drawing.Color.White
        Me.gridCtes.Location = New System.Drawing.Point(3, 100)
        Me.gridCtes.MultiSelect = False
        Me.gridCtes.Name = "gridCtes"
        Me.gridCtes.ReadOnly = True
        Me.gridCtes.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridCtes.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridCtes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridCtes.Size = New System.Drawing.Size(1221, 469)
        Me.gridCtes.TabIndex = 78006
        '
        'SituacaoCteIMG
        '
        Me.SituacaoCteIMG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.SituacaoCteIMG.DataPropertyName = "SituacaoCteIMG"
        Me.SituacaoCteIMG.HeaderText = "#"
        Me.SituacaoCteIMG.Image = CType(resources.GetObject("SituacaoCteIMG.Image"), System.Drawing.Image)
        Me.SituacaoCteIMG.Name = "SituacaoCteIMG"
        Me.SituacaoCteIMG.ReadOnly = True
        Me.SituacaoCteIMG.Width = 22
        '
        'Situacao
        '
        Me.Situacao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Situacao.DataPropertyName = "Situacao"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.Situacao.DefaultCellStyle = DataGridViewCellStyle10
        Me.Situacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Situacao.HeaderText = "#"
        Me.Situacao.Name = "Situacao"
        Me.Situacao.ReadOnly = True
        Me.Situacao.Text = "Ver Situação"
        Me.Situacao.ToolTipText = "Ver Situação do CT-e"
        Me.Situacao.UseColumnTextForButtonValue = True
        '
        'nCT
        '
        Me.nCT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.nCT.DataPropertyName = "nCT"
        Me.nCT.HeaderText = "Nº do CT-e"
        Me.nCT.Name = "nCT"
        Me.nCT.ReadOnly = True
        '
        'ChaveCTe
        '
        Me.ChaveCTe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ChaveCTe.DataPropertyName = "ChaveCTe"
        Me.ChaveCTe.HeaderText = "Chave"
        Me.ChaveCTe.Name = "ChaveCTe"
        Me.ChaveCTe.ReadOnly = True
        Me.ChaveCTe.ToolTipText = "CTRL + C - Para copiar o conteúdo da célula para area de transferência"
        '
        'tpCTe
        '
        Me.tpCTe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.tpCTe.DataPropertyName = "tpCTe"
        Me.tpCTe.HeaderText = "Tipo"
        Me.tpCTe.Name = "tpCTe"
        Me.tpCTe.ReadOnly = True
        Me.tpCTe.Width = 80
        '
        'tpServ
        '
        Me.tpServ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.tpServ.DataPropertyName = "tpServ"
        Me.tpServ.HeaderText = "Serviço"
        Me.tpServ.Name = "tpServ"
        Me.tpServ.ReadOnly = True
        '
        'DEmis
        '
        Me.DEmis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmis.DataPropertyName = "DEmis"
        Me.DEmis.HeaderText = "Emissão"
        Me.DEmis.Name = "DEmis"
        Me.DEmis.ReadOnly = True
        '
        'SituacaoCte
        '
        Me.SituacaoCte.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.SituacaoCte.DataPropertyName = "SituacaoCte"
        Me.SituacaoCte.HeaderText = "Situação"
        Me.SituacaoCte.Name = "SituacaoCte"
        Me.SituacaoCte.ReadOnly = True
        '
        'CReme
        '
        Me.CReme.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CReme.DataPropertyName = "CReme"
        DataGridViewCellStyle11.Format = "00000"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.CReme.DefaultCellStyle = DataGridViewCellStyle11
        Me.CReme.HeaderText = "Código"
        Me.CReme.Name = "CReme"
        Me.CReme.ReadOnly = True
        Me.CReme.Visible = False
        Me.CReme.Width = 70
        '
        'CEmit
        '
        Me.CEmit.DataPropertyName = "CEmit"
        Me.CEmit.HeaderText = "CEmit"
        Me.CEmit.Name = "CEmit"
        Me.CEmit.ReadOnly = True
        Me.CEmit.Visible = False
        Me.CEmit.Width = 76
        '
        'NReme
        '
        Me.NReme.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NReme.DataPropertyName = "NReme"
        Me.NReme.HeaderText = "Remetente"
        Me.NReme.Name = "NReme"
        Me.NReme.ReadOnly = True
        '
        'CDest
        '
        Me.CDest.DataPropertyName = "CDest"
        Me.CDest.HeaderText = "Cófigo"
        Me.CDest.Name = "CDest"
        Me.CDest.ReadOnly = True
        Me.CDest.Visible = False
        Me.CDest.Width = 79
        '
        'NDest
        '
        Me.NDest.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NDest.DataPropertyName = "NDest"
        Me.NDest.HeaderText = "Destinatário"
        Me.NDest.Name = "NDest"
        Me.NDest.ReadOnly = True
        '
        'NToma
        '
        Me.NToma.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NToma.DataPropertyName = "NToma"
        Me.NToma.HeaderText = "Tomador"
        Me.NToma.Name = "NToma"
        Me.NToma.ReadOnly = True
        '
        'vTPrest
        '
        Me.vTPrest.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vTPrest.DataPropertyName = "vTPrest"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "n2"
        Me.vTPrest.DefaultCellStyle = DataGridViewCellStyle12
        Me.vTPrest.HeaderText = "Valor"
        Me.vTPrest.Name = "vTPrest"
        Me.vTPrest.ReadOnly = True
        Me.vTPrest.Width = 130
        '
        'ProtocoloAutorizacao
        '
        Me.ProtocoloAutorizacao.DataPropertyName = "ProtocoloAutorizacao"
        Me.ProtocoloAutorizacao.HeaderText = "Protocolo"
        Me.ProtocoloAutorizacao.Name = "ProtocoloAutorizacao"
        Me.ProtocoloAutorizacao.ReadOnly = True
        Me.ProtocoloAutorizacao.Width = 99
        '
        'CaminhoCTe
        '
        Me.CaminhoCTe.DataPropertyName = "CaminhoCTe"
        Me.CaminhoCTe.HeaderText = "CaminhoCTe"
        Me.CaminhoCTe.Name = "CaminhoCTe"
        Me.CaminhoCTe.ReadOnly = True
        Me.CaminhoCTe.Visible = False
        Me.CaminhoCTe.Width = 123
        '
        'XMLString
        '
        Me.XMLString.DataPropertyName = "XMLString"
        Me.XMLString.HeaderText = "XMLString"
        Me.XMLString.Name = "XMLString"
        Me.XMLString.ReadOnly = True
        Me.XMLString.Visible = False
        Me.XMLString.Width = 106
        '
        'MDFeIniciado
        '
        Me.MDFeIniciado.DataPropertyName = "MDFeIniciado"
        Me.MDFeIniciado.HeaderText = "MDFeIniciado"
        Me.MDFeIniciado.Name = "MDFeIniciado"
        Me.MDFeIniciado.ReadOnly = True
        Me.MDFeIniciado.Visible = False
        Me.MDFeIniciado.Width = 111
        '
        'MDFeConcluido
        '
        Me.MDFeConcluido.DataPropertyName = "MDFeConcluido"
        Me.MDFeConcluido.HeaderText = "MDFeConcluido"
        Me.MDFeConcluido.Name = "MDFeConcluido"
        Me.MDFeConcluido.ReadOnly = True
        Me.MDFeConcluido.Visible = False
        Me.MDFeConcluido.Width = 127
        '
        'cMDF
        '
        Me.cMDF.DataPropertyName = "cMDF"
        Me.cMDF.HeaderText = "cMDF"
        Me.cMDF.Name = "cMDF"
        Me.cMDF.ReadOnly = True
        Me.cMDF.Visible = False
        Me.cMDF.Width = 75
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        Me.id.Width = 45
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1221, 617)
        Me.ShapeContainer1.TabIndex = 78156
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -6
        Me.LineShape2.X2 = 1226
        Me.LineShape2.Y1 = 90
        Me.LineShape2.Y2 = 90
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -6
        Me.LineShape1.X2 = 1226
        Me.LineShape1.Y1 = 577
        Me.LineShape1.Y2 = 577
        '
        'TabCadastro
        '
        Me.TabCadastro.Controls.Add(Me.pnCadastros)
        Me.TabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.TabCadastro.Name = "TabCadastro"
        Me.TabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastro.Size = New System.Drawing.Size(1227, 623)
        Me.TabCadastro.TabIndex = 1
        Me.TabCadastro.Text = "Dados do CT-e"
        Me.TabCadastro.UseVisualStyleBackColor = True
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
        Me.btnLimpar.Location = New System.Drawing.Point(1108, 708)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 77966
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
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
        Me.btnPesquisar.Location = New System.Drawing.Point(262, 708)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 77962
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
        Me.btnExcluir.Location = New System.Drawing.Point(136, 708)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 77961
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
        Me.btnNovo.Location = New System.Drawing.Point(10, 708)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 77960
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'btnRepetir
        '
        Me.btnRepetir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRepetir.AutoSize = True
        Me.btnRepetir.BackColor = System.Drawing.Color.LightGray
        Me.btnRepetir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRepetir.Enabled = False
        Me.btnRepetir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnRepetir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnRepetir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnRepetir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnRepetir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRepetir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRepetir.ForeColor = System.Drawing.Color.Black
        Me.btnRepetir.Location = New System.Drawing.Point(856, 708)
        Me.btnRepetir.Name = "btnRepetir"
        Me.btnRepetir.Size = New System.Drawing.Size(120, 30)
        Me.btnRepetir.TabIndex = 77964
        Me.btnRepetir.Text = "&Repetir / Clonar"
        Me.btnRepetir.UseVisualStyleBackColor = False
        '
        'btnPre
        '
        Me.btnPre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPre.AutoSize = True
        Me.btnPre.BackColor = System.Drawing.Color.LightGray
        Me.btnPre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPre.Enabled = False
        Me.btnPre.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnPre.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPre.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnPre.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnPre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPre.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPre.ForeColor = System.Drawing.Color.Black
        Me.btnPre.Location = New System.Drawing.Point(982, 708)
        Me.btnPre.Name = "btnPre"
        Me.btnPre.Size = New System.Drawing.Size(120, 30)
        Me.btnPre.TabIndex = 77965
        Me.btnPre.Text = "&Pré-visualizar"
        Me.btnPre.UseVisualStyleBackColor = False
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
        Me.btnImprimir.Location = New System.Drawing.Point(388, 708)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(120, 30)
        Me.btnImprimir.TabIndex = 77963
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.Red
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(594, 703)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(160, 35)
        Me.Button4.TabIndex = 78182
        Me.Button4.Text = "Desacordo CT-e"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button4, "Desacordo de CT-e de terceiros emitido contra sua empresa.")
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer2
        '
        Me.Timer2.Interval = 4000
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 702)
        Me.lblLeft.TabIndex = 78180
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label42.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label42.Location = New System.Drawing.Point(1231, 42)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(4, 702)
        Me.Label42.TabIndex = 78181
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewImageColumn1.DataPropertyName = "SituacaoCteIMG"
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn2.DataPropertyName = "RemoveDocumento"
        Me.DataGridViewImageColumn2.HeaderText = "#"
        Me.DataGridViewImageColumn2.Image = CType(resources.GetObject("DataGridViewImageColumn2.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.Width = 22
        '
        'DataGridViewImageColumn3
        '
        Me.DataGridViewImageColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn3.DataPropertyName = "RemoveCarga"
        Me.DataGridViewImageColumn3.HeaderText = "#"
        Me.DataGridViewImageColumn3.Image = CType(resources.GetObject("DataGridViewImageColumn3.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        Me.DataGridViewImageColumn3.Width = 22
        '
        'txtCanceladas
        '
        Me.txtCanceladas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCanceladas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCanceladas.ArrowPersonalized = False
        Me.txtCanceladas.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standard
        Me.txtCanceladas.BackColor = System.Drawing.SystemColors.Window
        Me.txtCanceladas.BorderColor = System.Drawing.Color.Red
        Me.txtCanceladas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCanceladas.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCanceladas.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCanceladas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCanceladas.Location = New System.Drawing.Point(905, 588)
        Me.txtCanceladas.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCanceladas.MEUDecimais = 2
        Me.txtCanceladas.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCanceladas.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCanceladas.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.PERMITE_VAZIO
        Me.txtCanceladas.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCanceladas.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCanceladas.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValoresPositivos
        Me.txtCanceladas.Name = "txtCanceladas"
        Me.txtCanceladas.PassaFoco = Nothing
        Me.txtCanceladas.Size = New System.Drawing.Size(113, 27)
        Me.txtCanceladas.SizeHeight = 25
        Me.txtCanceladas.TabIndex = 78016
        Me.txtCanceladas.Text = "0,00"
        Me.txtCanceladas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCanceladas, "Soma TOTAL da coluna VALOR (CANCELADAS).")
        Me.txtCanceladas.UF = Nothing
        Me.txtCanceladas.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCanceladas.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtCanceladas.WaterMarkText = "0,00"
        '
        'txtTotalPeriodo
        '
        Me.txtTotalPeriodo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalPeriodo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotalPeriodo.ArrowPersonalized = False
        Me.txtTotalPeriodo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standard
        Me.txtTotalPeriodo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalPeriodo.BorderColor = System.Drawing.Color.MediumSeaGreen
        Me.txtTotalPeriodo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalPeriodo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtTotalPeriodo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtTotalPeriodo.ForeColor = System.Drawing.Color.Green
        Me.txtTotalPeriodo.Location = New System.Drawing.Point(1109, 588)
        Me.txtTotalPeriodo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtTotalPeriodo.MEUDecimais = 2
        Me.txtTotalPeriodo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotalPeriodo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotalPeriodo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.PERMITE_VAZIO
        Me.txtTotalPeriodo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTotalPeriodo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTotalPeriodo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValoresPositivos
        Me.txtTotalPeriodo.Name = "txtTotalPeriodo"
        Me.txtTotalPeriodo.PassaFoco = Nothing
        Me.txtTotalPeriodo.Size = New System.Drawing.Size(113, 27)
        Me.txtTotalPeriodo.SizeHeight = 25
        Me.txtTotalPeriodo.TabIndex = 78014
        Me.txtTotalPeriodo.Text = "0,00"
        Me.txtTotalPeriodo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalPeriodo, "Soma TOTAL da coluna VALOR.")
        Me.txtTotalPeriodo.UF = Nothing
        Me.txtTotalPeriodo.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotalPeriodo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtTotalPeriodo.WaterMarkText = "0,00"
        '
        'pnBusca
        '
        Me.pnBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBusca.BackColor = System.Drawing.Color.White
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
