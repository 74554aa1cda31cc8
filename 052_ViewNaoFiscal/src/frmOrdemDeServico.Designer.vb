Partial Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdemDeServico))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkUltimosValores = New System.Windows.Forms.CheckBox()
        Me.TabMais = New System.Windows.Forms.TabPage()
        Me.TabControlMais = New System.Windows.Forms.TabControl()
        Me.TabTec = New System.Windows.Forms.TabPage()
        Me.optDetails = New System.Windows.Forms.RadioButton()
        Me.optAgroup = New System.Windows.Forms.RadioButton()
        Me.btnImprimirConciliacao = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtVTotSSNC = New Solar.Core.SolarTextBox_()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtVTotSSC = New Solar.Core.SolarTextBox_()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtVTotSS = New Solar.Core.SolarTextBox_()
        Me.lblMensagemServico = New System.Windows.Forms.Button()
        Me.dgServicos = New System.Windows.Forms.DataGridView()
        Me.IDS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DMovS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTecS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NTecS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CProdS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProdS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VServS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SituacaoS = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CCLiforS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCliforS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SolarPanel6 = New Solar.Core.SolarPanel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboFiltroSituacaoS = New Solar.Core.SolarComboBox_()
        Me.txtCriterioS = New Solar.Core.SolarTextBox_()
        Me.optNTec = New System.Windows.Forms.RadioButton()
        Me.optNServS = New System.Windows.Forms.RadioButton()
        Me.optNVeicS = New System.Windows.Forms.RadioButton()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SolarSeparator5 = New Solar.Core.SolarSeparator()
        Me.SolarSeparator6 = New Solar.Core.SolarSeparator()
        Me.optValorS = New System.Windows.Forms.RadioButton()
        Me.optNCliforS = New System.Windows.Forms.RadioButton()
        Me.SolarPanel7 = New Solar.Core.SolarPanel()
        Me.chkCanceladasS = New System.Windows.Forms.CheckBox()
        Me.dtFinS = New Solar.Core.SolarDataPicker_()
        Me.dtIniS = New Solar.Core.SolarDataPicker_()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.optDocS = New System.Windows.Forms.RadioButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabVeic = New System.Windows.Forms.TabPage()
        Me.lblMensagemServicosVeiculos = New System.Windows.Forms.Button()
        Me.dgServicosVeiculos = New System.Windows.Forms.DataGridView()
        Me.IDV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmisV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CProdV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProdV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VTotV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtVTotSv = New Solar.Core.SolarTextBox_()
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.SolarPanel9 = New Solar.Core.SolarPanel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cboFiltrarV = New Solar.Core.SolarComboBox_()
        Me.optPlacaV = New System.Windows.Forms.RadioButton()
        Me.optNServV = New System.Windows.Forms.RadioButton()
        Me.optNVeicV = New System.Windows.Forms.RadioButton()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.SolarSeparator7 = New Solar.Core.SolarSeparator()
        Me.SolarSeparator8 = New Solar.Core.SolarSeparator()
        Me.optValorV = New System.Windows.Forms.RadioButton()
        Me.optNCliforV = New System.Windows.Forms.RadioButton()
        Me.txtCriterioV = New Solar.Core.SolarTextBox_()
        Me.dtFinV = New Solar.Core.SolarDataPicker_()
        Me.dtIniV = New Solar.Core.SolarDataPicker_()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.optDocV = New System.Windows.Forms.RadioButton()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cboManterPadrao = New Solar.Core.SolarComboBox_()
        Me.txtFabrica = New Solar.Core.SolarTextBox_()
        Me.txtVTotP = New Solar.Core.SolarTextBox_()
        Me.txtVTotS = New Solar.Core.SolarTextBox_()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.btnParcelamento = New System.Windows.Forms.Button()
        Me.btnPbs = New System.Windows.Forms.Button()
        Me.txtSubTotal = New Solar.Core.SolarTextBox_()
        Me.txtVTotal = New Solar.Core.SolarTextBox_()
        Me.txtvOutroT = New Solar.Core.SolarTextBox_()
        Me.txtvDescT = New Solar.Core.SolarTextBox_()
        Me.txtHG = New Solar.Core.SolarTextBox_()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCVend = New Solar.Core.SolarTextBox_()
        Me.dtEmissao = New Solar.Core.SolarDataPicker_()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.btnCadastroRapido = New Solar.Core.SolarUIButtonRodape()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.picVeiculosClientes = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboCOi = New Solar.Core.SolarTextBox_()
        Me.txtObsDiversas = New Solar.Core.SolarTextBox_()
        Me.txtCanceladas = New Solar.Core.SolarTextBox_()
        Me.txtTotalPeriodo = New Solar.Core.SolarTextBox_()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.optCOI = New System.Windows.Forms.RadioButton()
        Me.optNVendN = New System.Windows.Forms.RadioButton()
        Me.txtSomaProdutosSelecionados = New Solar.Core.SolarTextBox_()
        Me.txtCanceladasOSa = New Solar.Core.SolarTextBox_()
        Me.txtTotalPeriodoOSA = New Solar.Core.SolarTextBox_()
        Me.optObsOSa = New System.Windows.Forms.RadioButton()
        Me.optVeiculoOSA = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabDados = New System.Windows.Forms.TabPage()
        Me.btnRepetir = New System.Windows.Forms.Button()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.pnDados = New Solar.Core.SolarPanel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.txtObsDiversas_1 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.txtFisico_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.txtFiscal_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.SolarLabel67 = New Solar.Core.SolarLabel()
        Me.txtObs_ = New Solar.Core.SolarTextBox_()
        Me.txtOriginal_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel20 = New Solar.Core.SolarLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblProdutosVenda = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboTipoOS = New Solar.Core.SolarComboBox_()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.nsGropuConfig = New System.Windows.Forms.GroupBox()
        Me.nsGroupPessoa = New System.Windows.Forms.GroupBox()
        Me.picInfoCliente = New System.Windows.Forms.PictureBox()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.picStatus = New System.Windows.Forms.PictureBox()
        Me.picFaturarAcima = New System.Windows.Forms.PictureBox()
        Me.picVIp = New System.Windows.Forms.PictureBox()
        Me.picObsdoCliente = New System.Windows.Forms.PictureBox()
        Me.picFazendaCliente = New System.Windows.Forms.PictureBox()
        Me.picEnderecoCobranca = New System.Windows.Forms.PictureBox()
        Me.ngGroupCOI = New System.Windows.Forms.GroupBox()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.picInfoCoi = New System.Windows.Forms.PictureBox()
        Me.dgvProdutos = New System.Windows.Forms.DataGridView()
        Me.CProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qCOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUnCom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vOutro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.deletar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.imTec = New System.Windows.Forms.DataGridViewImageColumn()
        Me.CProdX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEDERAIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CUSTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LUCRO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TServ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ctec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qCOM_BK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabRelacao = New System.Windows.Forms.TabPage()
        Me.lblMensagemProcessos = New System.Windows.Forms.Button()
        Me.dgNFProcessos = New System.Windows.Forms.DataGridView()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObsTrib = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CaminProt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.upload = New System.Windows.Forms.DataGridViewImageColumn()
        Me.lblMensagemProdutos2 = New System.Windows.Forms.Button()
        Me.dgvProdutos2 = New System.Windows.Forms.DataGridView()
        Me.CProd2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProd2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UN2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qCOM2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUnCom2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vProd2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MI2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblRegistros = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SolarPanel8 = New Solar.Core.SolarPanel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cboFiltrar = New Solar.Core.SolarComboBox_()
        Me.optObs = New System.Windows.Forms.RadioButton()
        Me.optVeic = New System.Windows.Forms.RadioButton()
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
        Me.TabFechar = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.gridOSa = New System.Windows.Forms.DataGridView()
        Me.DocOSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmisOSa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCliforOSa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCliforOSa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusOSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDocOSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CVend = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CVeicDOS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgProdutosOSa = New System.Windows.Forms.DataGridView()
        Me.CProdOSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RefOSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProdOSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNOSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantOSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUn1OSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vTotOSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FecharPOSA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.atendOSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.desabOSA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ctecosa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.quantOSAEstepe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocPOSa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vDescOSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoPOSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idpOSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblMensagemProcessos3 = New System.Windows.Forms.Button()
        Me.lblMensagemProdutos3 = New System.Windows.Forms.Button()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.SolarSeparator2 = New Solar.Core.SolarSeparator()
        Me.SolarSeparator3 = New Solar.Core.SolarSeparator()
        Me.optValor = New System.Windows.Forms.RadioButton()
        Me.optNomeCli = New System.Windows.Forms.RadioButton()
        Me.SolarPanel4 = New Solar.Core.SolarPanel()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtNVend2_ = New Solar.Core.SolarTextBox_()
        Me.txtParametro2 = New Solar.Core.SolarTextBox_()
        Me.dtFim2 = New Solar.Core.SolarDataPicker_()
        Me.dtInicio2 = New Solar.Core.SolarDataPicker_()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.optOSA = New System.Windows.Forms.RadioButton()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.Pb = New Solar.Core.ProgressbarWithPercentage()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabMais.SuspendLayout()
        Me.TabControlMais.SuspendLayout()
        Me.TabTec.SuspendLayout()
        CType(Me.dgServicos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel6.SuspendLayout()
        Me.SolarPanel7.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabVeic.SuspendLayout()
        CType(Me.dgServicosVeiculos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel9.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVeiculosClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabDados.SuspendLayout()
        Me.pnDados.SuspendLayout()
        Me.nsGropuConfig.SuspendLayout()
        Me.nsGroupPessoa.SuspendLayout()
        CType(Me.picInfoCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFaturarAcima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVIp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picObsdoCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFazendaCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnderecoCobranca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ngGroupCOI.SuspendLayout()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabRelacao.SuspendLayout()
        CType(Me.dgNFProcessos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvProdutos2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel8.SuspendLayout()
        Me.SolarPanel5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFechar.SuspendLayout()
        CType(Me.gridOSa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgProdutosOSa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel3.SuspendLayout()
        Me.SolarPanel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkUltimosValores
        '
        Me.chkUltimosValores.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkUltimosValores.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkUltimosValores.Location = New System.Drawing.Point(855, 611)
        Me.chkUltimosValores.Name = "chkUltimosValores"
        Me.chkUltimosValores.Size = New System.Drawing.Size(77, 34)
        Me.chkUltimosValores.TabIndex = 78068
        Me.chkUltimosValores.Text = "Ultimos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Valores"
        Me.ToolTip1.SetToolTip(Me.chkUltimosValores, resources.GetString("chkUltimosValores.ToolTip"))
        '
        'TabMais
        '
        Me.TabMais.Controls.Add(Me.TabControlMais)
        Me.TabMais.ImageIndex = 3
        Me.TabMais.Location = New System.Drawing.Point(54, 4)
        Me.TabMais.Name = "TabMais"
        Me.TabMais.Size = New System.Drawing.Size(1060, 651)
        Me.TabMais.TabIndex = 3
        Me.TabMais.Text = "Mais..."
        Me.ToolTip1.SetToolTip(Me.TabMais, "Clique para Ver mais Opções ,...")
        Me.TabMais.UseVisualStyleBackColor = True
        '
        'TabControlMais
        '
        Me.TabControlMais.Controls.Add(Me.TabTec)
        Me.TabControlMais.Controls.Add(Me.TabVeic)
        Me.TabControlMais.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlMais.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlMais.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabControlMais.Location = New System.Drawing.Point(0, 0)
        Me.TabControlMais.Name = "TabControlMais"
        Me.TabControlMais.SelectedIndex = 0
        Me.TabControlMais.Size = New System.Drawing.Size(1060, 651)
        Me.TabControlMais.TabIndex = 0
        '
        'TabTec
        '
        Me.TabTec.BackColor = System.Drawing.Color.White
        Me.TabTec.Controls.Add(Me.optDetails)
        Me.TabTec.Controls.Add(Me.optAgroup)
        Me.TabTec.Controls.Add(Me.btnImprimirConciliacao)
        Me.TabTec.Controls.Add(Me.Label21)
        Me.TabTec.Controls.Add(Me.txtVTotSSNC)
        Me.TabTec.Controls.Add(Me.Label19)
        Me.TabTec.Controls.Add(Me.txtVTotSSC)
        Me.TabTec.Controls.Add(Me.Label18)
        Me.TabTec.Controls.Add(Me.txtVTotSS)
        Me.TabTec.Controls.Add(Me.lblMensagemServico)
        Me.TabTec.Controls.Add(Me.dgServicos)
        Me.TabTec.Controls.Add(Me.SolarPanel6)
        Me.TabTec.Controls.Add(Me.Label25)
        Me.TabTec.Location = New System.Drawing.Point(4, 39)
        Me.TabTec.Name = "TabTec"
        Me.TabTec.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTec.Size = New System.Drawing.Size(1052, 608)
        Me.TabTec.TabIndex = 0
        Me.TabTec.Text = "Serviços por Técnico"
        '
        'optDetails
        '
        Me.optDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.optDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optDetails.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDetails.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDetails.Location = New System.Drawing.Point(91, 559)
        Me.optDetails.Name = "optDetails"
        Me.optDetails.Size = New System.Drawing.Size(110, 23)
        Me.optDetails.TabIndex = 78286
        Me.optDetails.Text = "Detalhado"
        '
        'optAgroup
        '
        Me.optAgroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.optAgroup.Checked = True
        Me.optAgroup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optAgroup.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optAgroup.ForeColor = System.Drawing.Color.SteelBlue
        Me.optAgroup.Location = New System.Drawing.Point(91, 580)
        Me.optAgroup.Name = "optAgroup"
        Me.optAgroup.Size = New System.Drawing.Size(108, 23)
        Me.optAgroup.TabIndex = 78287
        Me.optAgroup.TabStop = True
        Me.optAgroup.Text = "Agrupado"
        '
        'btnImprimirConciliacao
        '
        Me.btnImprimirConciliacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImprimirConciliacao.BackColor = System.Drawing.Color.DimGray
        Me.btnImprimirConciliacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimirConciliacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimirConciliacao.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnImprimirConciliacao.ForeColor = System.Drawing.Color.White
        Me.btnImprimirConciliacao.Image = My.Resources.Resources.printerBranco32
        Me.btnImprimirConciliacao.Location = New System.Drawing.Point(4, 556)
        Me.btnImprimirConciliacao.Name = "btnImprimirConciliacao"
        Me.btnImprimirConciliacao.Size = New System.Drawing.Size(83, 47)
        Me.btnImprimirConciliacao.TabIndex = 78284
        Me.btnImprimirConciliacao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnImprimirConciliacao, "Imprimir Relação")
        Me.btnImprimirConciliacao.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(155, 569)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(237, 30)
        Me.Label21.TabIndex = 78215
        Me.Label21.Text = "Total NÃO Concluído R$ :"
        '
        'txtVTotSSNC
        '
        Me.txtVTotSSNC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVTotSSNC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVTotSSNC.ArrowPersonalized = False
        Me.txtVTotSSNC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Apresentada
        Me.txtVTotSSNC.BackColor = System.Drawing.SystemColors.Window
        Me.txtVTotSSNC.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVTotSSNC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotSSNC.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtVTotSSNC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtVTotSSNC.ForeColor = System.Drawing.Color.Red
        Me.txtVTotSSNC.Location = New System.Drawing.Point(398, 569)
        Me.txtVTotSSNC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Permite_Tudo
        Me.txtVTotSSNC.MEUDecimais = 2
        Me.txtVTotSSNC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotSSNC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotSSNC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVTotSSNC.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVTotSSNC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtVTotSSNC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DECIMAL_
        Me.txtVTotSSNC.Name = "txtVTotSSNC"
        Me.txtVTotSSNC.PassaFoco = Nothing
        Me.txtVTotSSNC.Size = New System.Drawing.Size(113, 27)
        Me.txtVTotSSNC.SizeHeight = 25
        Me.txtVTotSSNC.TabIndex = 78216
        Me.txtVTotSSNC.Text = "0,00"
        Me.txtVTotSSNC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVTotSSNC, "Soma TOTAL da coluna VALOR marcado como NÃO Concluído.")
        Me.txtVTotSSNC.UF = Nothing
        Me.txtVTotSSNC.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtVTotSSNC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Quando_Vazio
        Me.txtVTotSSNC.WaterMarkText = "0,00"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label19.Location = New System.Drawing.Point(517, 569)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(187, 30)
        Me.Label19.TabIndex = 78213
        Me.Label19.Text = "Total Concluído R$ :"
        '
        'txtVTotSSC
        '
        Me.txtVTotSSC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVTotSSC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVTotSSC.ArrowPersonalized = False
        Me.txtVTotSSC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Apresentada
        Me.txtVTotSSC.BackColor = System.Drawing.SystemColors.Window
        Me.txtVTotSSC.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVTotSSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotSSC.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtVTotSSC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtVTotSSC.ForeColor = System.Drawing.Color.Blue
        Me.txtVTotSSC.Location = New System.Drawing.Point(710, 569)
        Me.txtVTotSSC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Permite_Tudo
        Me.txtVTotSSC.MEUDecimais = 2
        Me.txtVTotSSC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotSSC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotSSC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVTotSSC.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVTotSSC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtVTotSSC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DECIMAL_
        Me.txtVTotSSC.Name = "txtVTotSSC"
        Me.txtVTotSSC.PassaFoco = Nothing
        Me.txtVTotSSC.Size = New System.Drawing.Size(113, 27)
        Me.txtVTotSSC.SizeHeight = 25
        Me.txtVTotSSC.TabIndex = 78214
        Me.txtVTotSSC.Text = "0,00"
        Me.txtVTotSSC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVTotSSC, "Soma TOTAL da coluna VALOR marcado como Concluído.")
        Me.txtVTotSSC.UF = Nothing
        Me.txtVTotSSC.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtVTotSSC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Quando_Vazio
        Me.txtVTotSSC.WaterMarkText = "0,00"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(829, 569)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(93, 30)
        Me.Label18.TabIndex = 78211
        Me.Label18.Text = "Total R$ :"
        '
        'txtVTotSS
        '
        Me.txtVTotSS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVTotSS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVTotSS.ArrowPersonalized = False
        Me.txtVTotSS.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Apresentada
        Me.txtVTotSS.BackColor = System.Drawing.SystemColors.Window
        Me.txtVTotSS.BorderColor = System.Drawing.Color.MediumSeaGreen
        Me.txtVTotSS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotSS.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtVTotSS.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtVTotSS.ForeColor = System.Drawing.Color.Green
        Me.txtVTotSS.Location = New System.Drawing.Point(933, 569)
        Me.txtVTotSS.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Permite_Tudo
        Me.txtVTotSS.MEUDecimais = 2
        Me.txtVTotSS.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotSS.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotSS.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVTotSS.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVTotSS.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtVTotSS.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DECIMAL_
        Me.txtVTotSS.Name = "txtVTotSS"
        Me.txtVTotSS.PassaFoco = Nothing
        Me.txtVTotSS.Size = New System.Drawing.Size(113, 27)
        Me.txtVTotSS.SizeHeight = 25
        Me.txtVTotSS.TabIndex = 78212
        Me.txtVTotSS.Text = "0,00"
        Me.txtVTotSS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVTotSS, "Soma TOTAL da coluna VALOR.")
        Me.txtVTotSS.UF = Nothing
        Me.txtVTotSS.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtVTotSS.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Quando_Vazio
        Me.txtVTotSS.WaterMarkText = "0,00"
        '
        'lblMensagemServico
        '
        Me.lblMensagemServico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemServico.BackColor = System.Drawing.Color.White
        Me.lblMensagemServico.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemServico.FlatAppearance.BorderSize = 0
        Me.lblMensagemServico.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemServico.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemServico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemServico.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemServico.Image = CType(resources.GetObject("lblMensagemServico.Image"), System.Drawing.Image)
        Me.lblMensagemServico.Location = New System.Drawing.Point(93, 259)
        Me.lblMensagemServico.Name = "lblMensagemServico"
        Me.lblMensagemServico.Size = New System.Drawing.Size(829, 115)
        Me.lblMensagemServico.TabIndex = 78207
        Me.lblMensagemServico.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemServico.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemServico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemServico.UseVisualStyleBackColor = False
        Me.lblMensagemServico.Visible = False
        '
        'dgServicos
        '
        Me.dgServicos.AllowUserToAddRows = False
        Me.dgServicos.AllowUserToDeleteRows = False
        Me.dgServicos.AllowUserToResizeRows = False
        Me.dgServicos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgServicos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgServicos.BackgroundColor = System.Drawing.Color.White
        Me.dgServicos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgServicos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgServicos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgServicos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgServicos.ColumnHeadersHeight = 41
        Me.dgServicos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDS, Me.DMovS, Me.DocS, Me.CTecS, Me.NTecS, Me.CProdS, Me.NProdS, Me.VServS, Me.SituacaoS, Me.CCLiforS, Me.NCliforS, Me.TT, Me.VV})
        Me.dgServicos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgServicos.EnableHeadersVisualStyles = False
        Me.dgServicos.GridColor = System.Drawing.Color.White
        Me.dgServicos.Location = New System.Drawing.Point(3, 96)
        Me.dgServicos.MultiSelect = False
        Me.dgServicos.Name = "dgServicos"
        Me.dgServicos.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgServicos.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgServicos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgServicos.Size = New System.Drawing.Size(1054, 450)
        Me.dgServicos.TabIndex = 78206
        '
        'IDS
        '
        Me.IDS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IDS.DataPropertyName = "ID"
        Me.IDS.HeaderText = "ID"
        Me.IDS.Name = "IDS"
        Me.IDS.ReadOnly = True
        Me.IDS.Visible = False
        Me.IDS.Width = 56
        '
        'DMovS
        '
        Me.DMovS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DMovS.DataPropertyName = "DMOv"
        Me.DMovS.HeaderText = "Data"
        Me.DMovS.Name = "DMovS"
        Me.DMovS.ReadOnly = True
        '
        'DocS
        '
        Me.DocS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DocS.DataPropertyName = "Doc"
        Me.DocS.HeaderText = "Documento"
        Me.DocS.Name = "DocS"
        Me.DocS.ReadOnly = True
        Me.DocS.Width = 110
        '
        'CTecS
        '
        Me.CTecS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CTecS.DataPropertyName = "CTec"
        Me.CTecS.HeaderText = "Código"
        Me.CTecS.Name = "CTecS"
        Me.CTecS.ReadOnly = True
        Me.CTecS.Width = 80
        '
        'NTecS
        '
        Me.NTecS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NTecS.DataPropertyName = "NTec"
        Me.NTecS.HeaderText = "Nome do Técnico"
        Me.NTecS.Name = "NTecS"
        Me.NTecS.ReadOnly = True
        '
        'CProdS
        '
        Me.CProdS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProdS.DataPropertyName = "CServ"
        Me.CProdS.HeaderText = "Código"
        Me.CProdS.Name = "CProdS"
        Me.CProdS.ReadOnly = True
        Me.CProdS.Width = 80
        '
        'NProdS
        '
        Me.NProdS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NProdS.DataPropertyName = "NProd"
        Me.NProdS.HeaderText = "Descrição do Serviço"
        Me.NProdS.Name = "NProdS"
        Me.NProdS.ReadOnly = True
        '
        'VServS
        '
        Me.VServS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VServS.DataPropertyName = "VServ"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0,00"
        Me.VServS.DefaultCellStyle = DataGridViewCellStyle3
        Me.VServS.HeaderText = "Valor R$"
        Me.VServS.Name = "VServS"
        Me.VServS.ReadOnly = True
        Me.VServS.Width = 110
        '
        'SituacaoS
        '
        Me.SituacaoS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SituacaoS.DataPropertyName = "Situacao"
        Me.SituacaoS.HeaderText = "Concluído"
        Me.SituacaoS.Name = "SituacaoS"
        Me.SituacaoS.ReadOnly = True
        Me.SituacaoS.Width = 105
        '
        'CCLiforS
        '
        Me.CCLiforS.DataPropertyName = "CCLifor"
        Me.CCLiforS.HeaderText = "Código"
        Me.CCLiforS.Name = "CCLiforS"
        Me.CCLiforS.ReadOnly = True
        Me.CCLiforS.Visible = False
        Me.CCLiforS.Width = 103
        '
        'NCliforS
        '
        Me.NCliforS.DataPropertyName = "NCLifor"
        Me.NCliforS.HeaderText = "Nome do Cliente"
        Me.NCliforS.Name = "NCliforS"
        Me.NCliforS.ReadOnly = True
        Me.NCliforS.Visible = False
        Me.NCliforS.Width = 189
        '
        'TT
        '
        Me.TT.DataPropertyName = "TT"
        Me.TT.HeaderText = "TT"
        Me.TT.Name = "TT"
        Me.TT.ReadOnly = True
        Me.TT.Visible = False
        Me.TT.Width = 61
        '
        'VV
        '
        Me.VV.DataPropertyName = "VV"
        Me.VV.HeaderText = "VV"
        Me.VV.Name = "VV"
        Me.VV.ReadOnly = True
        Me.VV.Visible = False
        Me.VV.Width = 64
        '
        'SolarPanel6
        '
        Me.SolarPanel6.BackColor = System.Drawing.Color.White
        Me.SolarPanel6.Controls.Add(Me.Label17)
        Me.SolarPanel6.Controls.Add(Me.cboFiltroSituacaoS)
        Me.SolarPanel6.Controls.Add(Me.optNTec)
        Me.SolarPanel6.Controls.Add(Me.optNServS)
        Me.SolarPanel6.Controls.Add(Me.optNVeicS)
        Me.SolarPanel6.Controls.Add(Me.Button3)
        Me.SolarPanel6.Controls.Add(Me.SolarSeparator5)
        Me.SolarPanel6.Controls.Add(Me.SolarSeparator6)
        Me.SolarPanel6.Controls.Add(Me.optValorS)
        Me.SolarPanel6.Controls.Add(Me.optNCliforS)
        Me.SolarPanel6.Controls.Add(Me.SolarPanel7)
        Me.SolarPanel6.Controls.Add(Me.txtCriterioS)
        Me.SolarPanel6.Controls.Add(Me.dtFinS)
        Me.SolarPanel6.Controls.Add(Me.dtIniS)
        Me.SolarPanel6.Controls.Add(Me.Label16)
        Me.SolarPanel6.Controls.Add(Me.PictureBox3)
        Me.SolarPanel6.Controls.Add(Me.optDocS)
        Me.SolarPanel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarPanel6.Location = New System.Drawing.Point(3, 3)
        Me.SolarPanel6.Name = "SolarPanel6"
        Me.SolarPanel6.Size = New System.Drawing.Size(1046, 90)
        Me.SolarPanel6.TabIndex = 78192
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(564, 5)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 17)
        Me.Label17.TabIndex = 78306
        Me.Label17.Text = "Filtrar"
        '
        'cboFiltroSituacaoS
        '
        Me.cboFiltroSituacaoS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltroSituacaoS.ArrowPersonalized = False
        Me.cboFiltroSituacaoS.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Sempre_apresentada
        Me.cboFiltroSituacaoS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboFiltroSituacaoS.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltroSituacaoS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltroSituacaoS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltroSituacaoS.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboFiltroSituacaoS.FormattingEnabled = True
        Me.cboFiltroSituacaoS.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltroSituacaoS.ItemHeight = 17
        Me.cboFiltroSituacaoS.Items.AddRange(New Object() {"QUALQUER", "CONCLUÍDA", "PENDENTE"})
        Me.cboFiltroSituacaoS.Location = New System.Drawing.Point(567, 25)
        Me.cboFiltroSituacaoS.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Seleciona_em_lista
        Me.cboFiltroSituacaoS.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltroSituacaoS.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltroSituacaoS.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboFiltroSituacaoS.MEUWatermark = "Opcional"
        Me.cboFiltroSituacaoS.Name = "cboFiltroSituacaoS"
        Me.cboFiltroSituacaoS.PassaFoco = Me.txtCriterioS
        Me.cboFiltroSituacaoS.Size = New System.Drawing.Size(149, 25)
        Me.cboFiltroSituacaoS.SizeHeight = 25
        Me.cboFiltroSituacaoS.TabIndex = 78305
        Me.cboFiltroSituacaoS.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltroSituacaoS.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Sempre_apresentada
        Me.cboFiltroSituacaoS.WaterMarkText = "Opcional"
        '
        'txtCriterioS
        '
        Me.txtCriterioS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCriterioS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCriterioS.ArrowPersonalized = False
        Me.txtCriterioS.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Apresentada
        Me.txtCriterioS.BackColor = System.Drawing.SystemColors.Window
        Me.txtCriterioS.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCriterioS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCriterioS.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCriterioS.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCriterioS.Location = New System.Drawing.Point(567, 56)
        Me.txtCriterioS.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Seleciona_em_lista
        Me.txtCriterioS.MEUDecimais = 2
        Me.txtCriterioS.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCriterioS.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCriterioS.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCriterioS.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCriterioS.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCriterioS.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DECIMAL_
        Me.txtCriterioS.Name = "txtCriterioS"
        Me.txtCriterioS.PassaFoco = Nothing
        Me.txtCriterioS.Size = New System.Drawing.Size(471, 27)
        Me.txtCriterioS.SizeHeight = 25
        Me.txtCriterioS.TabIndex = 10
        Me.txtCriterioS.UF = Nothing
        Me.txtCriterioS.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCriterioS.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Quando_Vazio
        Me.txtCriterioS.WaterMarkText = "Digite o parâmetro para busca"
        '
        'optNTec
        '
        Me.optNTec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNTec.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNTec.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNTec.Location = New System.Drawing.Point(317, 4)
        Me.optNTec.Name = "optNTec"
        Me.optNTec.Size = New System.Drawing.Size(124, 23)
        Me.optNTec.TabIndex = 5
        Me.optNTec.Text = "Nome do Técnico"
        '
        'optNServS
        '
        Me.optNServS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNServS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNServS.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNServS.Location = New System.Drawing.Point(441, 3)
        Me.optNServS.Name = "optNServS"
        Me.optNServS.Size = New System.Drawing.Size(110, 23)
        Me.optNServS.TabIndex = 6
        Me.optNServS.Text = "Serviço"
        Me.optNServS.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'optNVeicS
        '
        Me.optNVeicS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNVeicS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNVeicS.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNVeicS.Location = New System.Drawing.Point(441, 35)
        Me.optNVeicS.Name = "optNVeicS"
        Me.optNVeicS.Size = New System.Drawing.Size(110, 23)
        Me.optNVeicS.TabIndex = 7
        Me.optNVeicS.Text = "Veículo / Bem"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(227, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(46, 57)
        Me.Button3.TabIndex = 2
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button3, "Atualizar Consulta")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'SolarSeparator5
        '
        Me.SolarSeparator5.AutoSize = True
        Me.SolarSeparator5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator5.Font = New System.Drawing.Font("Arial", 55.0!)
        Me.SolarSeparator5.Location = New System.Drawing.Point(559, 3)
        Me.SolarSeparator5.Name = "SolarSeparator5"
        Me.SolarSeparator5.Size = New System.Drawing.Size(2, 84)
        Me.SolarSeparator5.TabIndex = 78133
        '
        'SolarSeparator6
        '
        Me.SolarSeparator6.AutoSize = True
        Me.SolarSeparator6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator6.Font = New System.Drawing.Font("Arial", 55.0!)
        Me.SolarSeparator6.Location = New System.Drawing.Point(309, 4)
        Me.SolarSeparator6.Name = "SolarSeparator6"
        Me.SolarSeparator6.Size = New System.Drawing.Size(2, 84)
        Me.SolarSeparator6.TabIndex = 78132
        '
        'optValorS
        '
        Me.optValorS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optValorS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optValorS.ForeColor = System.Drawing.Color.SteelBlue
        Me.optValorS.Location = New System.Drawing.Point(441, 62)
        Me.optValorS.Name = "optValorS"
        Me.optValorS.Size = New System.Drawing.Size(108, 23)
        Me.optValorS.TabIndex = 8
        Me.optValorS.Text = "Valor"
        '
        'optNCliforS
        '
        Me.optNCliforS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNCliforS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNCliforS.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNCliforS.Location = New System.Drawing.Point(317, 35)
        Me.optNCliforS.Name = "optNCliforS"
        Me.optNCliforS.Size = New System.Drawing.Size(124, 23)
        Me.optNCliforS.TabIndex = 4
        Me.optNCliforS.Text = "Nome da Pessoa"
        '
        'SolarPanel7
        '
        Me.SolarPanel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel7.BackColor = System.Drawing.Color.White
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub

End Class
