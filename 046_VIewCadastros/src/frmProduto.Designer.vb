Partial Class frmProduto
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProduto))
        Me.tabProduto = New System.Windows.Forms.TabControl()
        Me.TabRelacao = New System.Windows.Forms.TabPage()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.SolarLabel69 = New Solar.Core.SolarLabel()
        Me.txtUltimoFornecedor = New Solar.Core.SolarTextBox_()
        Me.txtCTri = New Solar.Core.SolarTextBox_()
        Me.text30 = New Solar.Core.SolarTextBox_()
        Me.txtlegal_tbc = New Solar.Core.SolarTextBox_()
        Me.txtANP = New Solar.Core.SolarTextBox_()
        Me.cboOrigemMerc = New Solar.Core.SolarComboBox_()
        Me.cboPIS = New Solar.Core.SolarComboBox_()
        Me.cboCOFINS = New Solar.Core.SolarComboBox_()
        Me.txtComiAP = New Solar.Core.SolarTextBox_()
        Me.txtBarr = New Solar.Core.SolarTextBox_()
        Me.txtBarras2 = New Solar.Core.SolarTextBox_()
        Me.txtObs = New Solar.Core.SolarTextBox_()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lstSimilar = New System.Windows.Forms.ListBox()
        Me.lstAgrupados = New System.Windows.Forms.ListBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtUltReajuste = New Solar.Core.SolarTextBox_()
        Me.SolarLabel68 = New Solar.Core.SolarLabel()
        Me.SolarLabel67 = New Solar.Core.SolarLabel()
        Me.txtObs_ = New Solar.Core.SolarTextBox_()
        Me.txtFabrica_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel65 = New Solar.Core.SolarLabel()
        Me.SolarLabel66 = New Solar.Core.SolarLabel()
        Me.txtCMC_ = New Solar.Core.SolarTextBox_()
        Me.txtUVen_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel63 = New Solar.Core.SolarLabel()
        Me.txtUCompra_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel64 = New Solar.Core.SolarLabel()
        Me.SolarLabel56 = New Solar.Core.SolarLabel()
        Me.txtReserva = New Solar.Core.SolarTextBox_()
        Me.SolarLabel43 = New Solar.Core.SolarLabel()
        Me.txtDeposito = New Solar.Core.SolarTextBox_()
        Me.SolarLabel44 = New Solar.Core.SolarLabel()
        Me.txtEmprestado = New Solar.Core.SolarTextBox_()
        Me.SolarLabel45 = New Solar.Core.SolarLabel()
        Me.txtConsignado = New Solar.Core.SolarTextBox_()
        Me.txtOriginal_ = New Solar.Core.SolarTextBox_()
        Me.txtRef_ = New Solar.Core.SolarTextBox_()
        Me.txtCProd_ = New Solar.Core.SolarTextBox_()
        Me.NsGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtSTICMS_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel17 = New Solar.Core.SolarLabel()
        Me.txtSTCOFINS_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel16 = New Solar.Core.SolarLabel()
        Me.txtSTPIS_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel15 = New Solar.Core.SolarLabel()
        Me.txtNCM_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel14 = New Solar.Core.SolarLabel()
        Me.txtVencimento_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel13 = New Solar.Core.SolarLabel()
        Me.txtVPrazo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel12 = New Solar.Core.SolarLabel()
        Me.txtVVista_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel11 = New Solar.Core.SolarLabel()
        Me.txtVMinimo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel10 = New Solar.Core.SolarLabel()
        Me.txtVPromo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel9 = New Solar.Core.SolarLabel()
        Me.txtFisico_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.txtFiscal_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.txtMaximo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.txtMinimo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.txtLocal_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.txtSecao_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.txtSubGrupo = New Solar.Core.SolarTextBox_()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.txtGrupo_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.txtUN_ = New Solar.Core.SolarTextBox_()
        Me.MetroLabel5 = New Solar.Core.SolarLabel()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.pnEnterRefina = New Solar.Core.SolarPanel()
        Me.optEnterN = New System.Windows.Forms.RadioButton()
        Me.optEnterS = New System.Windows.Forms.RadioButton()
        Me.SolarPanel5 = New Solar.Core.SolarPanel()
        Me.chkRefinaN = New System.Windows.Forms.RadioButton()
        Me.chkRefinaS = New System.Windows.Forms.RadioButton()
        Me.lblTempo = New Solar.Core.SolarLabel()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.chkDesab = New System.Windows.Forms.RadioButton()
        Me.chkTodos = New System.Windows.Forms.RadioButton()
        Me.txtParametro2 = New Solar.Core.SolarTextBox_()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optpessoa = New System.Windows.Forms.RadioButton()
        Me.chkNao = New System.Windows.Forms.RadioButton()
        Me.optObs = New System.Windows.Forms.RadioButton()
        Me.optLocal = New System.Windows.Forms.RadioButton()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optOriginal = New System.Windows.Forms.RadioButton()
        Me.optNProd = New System.Windows.Forms.RadioButton()
        Me.optMarca = New System.Windows.Forms.RadioButton()
        Me.optCProd = New System.Windows.Forms.RadioButton()
        Me.optRef = New System.Windows.Forms.RadioButton()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.SolarLabel18 = New Solar.Core.SolarLabel()
        Me.SolarLabel19 = New Solar.Core.SolarLabel()
        Me.SolarLabel20 = New Solar.Core.SolarLabel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.dgProdutos = New System.Windows.Forms.DataGridView()
        Me.mCprod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Original = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mNProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Venda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mNClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cgru = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSub = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Local = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QMinimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QMaximo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fisico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Peso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empres = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Consig = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reserva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Depos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTCOFINS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VVista = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VMinimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VPromo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUReaj = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fabrica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NGru = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NSub = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NSec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabCadastro = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.txtFabrica = New Solar.Core.SolarTextBox_()
        Me.SolarLabel62 = New Solar.Core.SolarLabel()
        Me.txtUVen = New Solar.Core.SolarTextBox_()
        Me.SolarLabel61 = New Solar.Core.SolarLabel()
        Me.SolarLabel60 = New Solar.Core.SolarLabel()
        Me.txtCMC = New Solar.Core.SolarTextBox_()
        Me.txtUCompra = New Solar.Core.SolarTextBox_()
        Me.SolarLabel59 = New Solar.Core.SolarLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.picFotoX = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SolarUIButtonRodape5 = New Solar.Core.SolarUIButtonRodape()
        Me.btnBuscarFoto = New Solar.Core.SolarUIButtonRodape()
        Me.btnRemoveImagem = New Solar.Core.SolarUIButtonRodape()
        Me.txtFoto = New Solar.Core.SolarTextBox_()
        Me.picFoto = New System.Windows.Forms.PictureBox()
        Me.SolarLabel47 = New Solar.Core.SolarLabel()
        Me.chkAEspec = New System.Windows.Forms.CheckBox()
        Me.KachClazz4 = New System.Windows.Forms.Label()
        Me.optHa = New System.Windows.Forms.CheckBox()
        Me.KachClazz3 = New System.Windows.Forms.Label()
        Me.optEs = New System.Windows.Forms.CheckBox()
        Me.KachClazz2 = New System.Windows.Forms.Label()
        Me.Check4 = New System.Windows.Forms.CheckBox()
        Me.KachClazz1 = New System.Windows.Forms.Label()
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape15 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.chkPromo = New System.Windows.Forms.CheckBox()
        Me.txtVMinimo = New Solar.Core.SolarTextBox_()
        Me.txtVPrazo = New Solar.Core.SolarTextBox_()
        Me.txtVPromo = New Solar.Core.SolarTextBox_()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtVVista = New Solar.Core.SolarTextBox_()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFiscal = New Solar.Core.SolarTextBox_()
        Me.SolarLabel54 = New Solar.Core.SolarLabel()
        Me.SolarLabel53 = New Solar.Core.SolarLabel()
        Me.txtFisico = New Solar.Core.SolarTextBox_()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape16 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.SolarUIButton3 = New Solar.Core.SolarUIButton()
        Me.chkFilizola = New System.Windows.Forms.CheckBox()
        Me.chkTledo = New System.Windows.Forms.CheckBox()
        Me.lblCargaBalanca = New System.Windows.Forms.Label()
        Me.SolarUIButton2 = New Solar.Core.SolarUIButton()
        Me.lstDados = New System.Windows.Forms.ListBox()
        Me.NsGroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtBCICMS_EXT = New Solar.Core.SolarTextBox_()
        Me.SolarLabel58 = New Solar.Core.SolarLabel()
        Me.txtBCICMS_INT = New Solar.Core.SolarTextBox_()
        Me.SolarLabel57 = New Solar.Core.SolarLabel()
        Me.SolarLabel55 = New Solar.Core.SolarLabel()
        Me.SolarUIButton1 = New Solar.Core.SolarUIButton()
        Me.btnPreco = New Solar.Core.SolarUIButton()
        Me.lblDCad = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel52 = New Solar.Core.SolarLabel()
        Me.SolarLabel51 = New Solar.Core.SolarLabel()
        Me.SolarLabel50 = New Solar.Core.SolarLabel()
        Me.SolarLabel49 = New Solar.Core.SolarLabel()
        Me.txtVencimento = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel48 = New Solar.Core.SolarLabel()
        Me.SolarLabel46 = New Solar.Core.SolarLabel()
        Me.SolarLabel42 = New Solar.Core.SolarLabel()
        Me.SolarLabel40 = New Solar.Core.SolarLabel()
        Me.SolarLabel41 = New Solar.Core.SolarLabel()
        Me.SolarUIButtonRodape4 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarLabel39 = New Solar.Core.SolarLabel()
        Me.SolarUIButtonRodape3 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarLabel38 = New Solar.Core.SolarLabel()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarLabel37 = New Solar.Core.SolarLabel()
        Me.btnCtrib = New Solar.Core.SolarUIButtonRodape()
        Me.MetroLabel9 = New Solar.Core.SolarLabel()
        Me.SolarLabel36 = New Solar.Core.SolarLabel()
        Me.txtCForn = New Solar.Core.SolarTextBox_()
        Me.SolarLabel35 = New Solar.Core.SolarLabel()
        Me.txtMarca = New Solar.Core.SolarTextBox_()
        Me.SolarLabel34 = New Solar.Core.SolarLabel()
        Me.txtEmax = New Solar.Core.SolarTextBox_()
        Me.SolarLabel33 = New Solar.Core.SolarLabel()
        Me.txtEmin = New Solar.Core.SolarTextBox_()
        Me.SolarLabel32 = New Solar.Core.SolarLabel()
        Me.btnVerListaXML = New Solar.Core.SolarUIButtonRodape()
        Me.btnRemover = New Solar.Core.SolarUIButtonRodape()
        Me.Text1 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel31 = New Solar.Core.SolarLabel()
        Me.txtQEmb = New Solar.Core.SolarTextBox_()
        Me.SolarLabel30 = New Solar.Core.SolarLabel()
        Me.txtUN2 = New Solar.Core.SolarComboBox_()
        Me.SolarLabel29 = New Solar.Core.SolarLabel()
        Me.txtUN1 = New Solar.Core.SolarComboBox_()
        Me.SolarLabel28 = New Solar.Core.SolarLabel()
        Me.SolarLabel27 = New Solar.Core.SolarLabel()
        Me.txtProdXML = New Solar.Core.SolarComboBox_()
        Me.MetroLabel14 = New Solar.Core.SolarLabel()
        Me.txtLocal = New Solar.Core.SolarTextBox_()
        Me.SolarLabel26 = New Solar.Core.SolarLabel()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.txtCSec = New Solar.Core.SolarTextBox_()
        Me.SolarLabel25 = New Solar.Core.SolarLabel()
        Me.txtCSub = New Solar.Core.SolarTextBox_()
        Me.SolarLabel24 = New Solar.Core.SolarLabel()
        Me.txtCGru = New Solar.Core.SolarTextBox_()
        Me.MetroLabel12 = New Solar.Core.SolarLabel()
        Me.SolarLabel23 = New Solar.Core.SolarLabel()
        Me.txtNProd = New Solar.Core.SolarTextBox_()
        Me.SolarLabel22 = New Solar.Core.SolarLabel()
        Me.txtNOrig = New Solar.Core.SolarTextBox_()
        Me.SolarLabel21 = New Solar.Core.SolarLabel()
        Me.txtRef = New Solar.Core.SolarTextBox_()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.lblCprod = New Solar.Core.SolarLabel()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape17 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape14 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape13 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Chart4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.gridIVP = New System.Windows.Forms.DataGridView()
        Me.DocS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmisS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FisicoOLD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FisicoMOV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FisicoAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FiscalOlD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FiscalMOV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FiscalAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gridES = New System.Windows.Forms.DataGridView()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EFiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EFisico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SFiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SFisico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VUn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCLifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCoi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCoi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dtFim = New System.Windows.Forms.DateTimePicker()
        Me.dtInicio = New System.Windows.Forms.DateTimePicker()
        Me.chkOSAberta = New System.Windows.Forms.CheckBox()
        Me.lblSaídasFc = New System.Windows.Forms.Label()
        Me.lblEntradasFc = New System.Windows.Forms.Label()
        Me.chkFiscal = New System.Windows.Forms.CheckBox()
        Me.chkFisico = New System.Windows.Forms.CheckBox()
        Me.chkAnaliseParalela = New System.Windows.Forms.CheckBox()
        Me.chkInvent = New System.Windows.Forms.CheckBox()
        Me.chkSaidas = New System.Windows.Forms.CheckBox()
        Me.chkEntradas = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblSaídasFis = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblEntradasFis = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblNProd = New System.Windows.Forms.Label()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblAnalise2 = New System.Windows.Forms.Button()
        Me.lblAnalise1 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnRepetir = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.tabProduto.SuspendLayout()
        Me.TabRelacao.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox3.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        Me.pnEnterRefina.SuspendLayout()
        Me.SolarPanel5.SuspendLayout()
        Me.SolarPanel3.SuspendLayout()
        Me.NsGroupBox2.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCadastro.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.picFotoX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox5.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridIVP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'tabProduto
        Me.tabProduto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabProduto.Controls.Add(Me.TabRelacao)
        Me.tabProduto.Controls.Add(Me.TabCadastro)
        Me.tabProduto.Controls.Add(Me.TabPage1)
        Me.tabProduto.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabProduto.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabProduto.ImageList = Me.ImageList1
        Me.tabProduto.ItemSize = New System.Drawing.Size(0, 33)
        Me.tabProduto.Location = New System.Drawing.Point(0, 43)
        Me.tabProduto.Name = "tabProduto"
        Me.tabProduto.Padding = New System.Drawing.Point(24, 5)
        Me.tabProduto.SelectedIndex = 0
        Me.tabProduto.Size = New System.Drawing.Size(1162, 636)
        Me.tabProduto.TabIndex = 77948
        'TabRelacao
        Me.TabRelacao.BackColor = System.Drawing.Color.White
        Me.TabRelacao.Controls.Add(Me.lblMensagem)
        Me.TabRelacao.Controls.Add(Me.SolarLabel69)
        Me.TabRelacao.Controls.Add(Me.txtUltimoFornecedor)
        Me.TabRelacao.Controls.Add(Me.TableLayoutPanel1)
        Me.TabRelacao.Controls.Add(Me.txtUltReajuste)
        Me.TabRelacao.Controls.Add(Me.SolarLabel68)
        Me.TabRelacao.Controls.Add(Me.SolarLabel67)
        Me.TabRelacao.Controls.Add(Me.txtObs_)
        Me.TabRelacao.Controls.Add(Me.txtFabrica_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel65)
        Me.TabRelacao.Controls.Add(Me.SolarLabel66)
        Me.TabRelacao.Controls.Add(Me.txtCMC_)
        Me.TabRelacao.Controls.Add(Me.txtUVen_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel63)
        Me.TabRelacao.Controls.Add(Me.txtUCompra_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel64)
        Me.TabRelacao.Controls.Add(Me.SolarLabel56)
        Me.TabRelacao.Controls.Add(Me.txtReserva)
        Me.TabRelacao.Controls.Add(Me.SolarLabel43)
        Me.TabRelacao.Controls.Add(Me.txtDeposito)
        Me.TabRelacao.Controls.Add(Me.SolarLabel44)
        Me.TabRelacao.Controls.Add(Me.txtEmprestado)
        Me.TabRelacao.Controls.Add(Me.SolarLabel45)
        Me.TabRelacao.Controls.Add(Me.txtConsignado)
        Me.TabRelacao.Controls.Add(Me.txtOriginal_)
        Me.TabRelacao.Controls.Add(Me.txtRef_)
        Me.TabRelacao.Controls.Add(Me.txtCProd_)
        Me.TabRelacao.Controls.Add(Me.NsGroupBox3)
        Me.TabRelacao.Controls.Add(Me.txtNCM_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel14)
        Me.TabRelacao.Controls.Add(Me.txtVencimento_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel13)
        Me.TabRelacao.Controls.Add(Me.txtVPrazo_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel12)
        Me.TabRelacao.Controls.Add(Me.txtVVista_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel11)
        Me.TabRelacao.Controls.Add(Me.txtVMinimo_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel10)
        Me.TabRelacao.Controls.Add(Me.txtVPromo_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel9)
        Me.TabRelacao.Controls.Add(Me.txtFisico_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel7)
        Me.TabRelacao.Controls.Add(Me.txtFiscal_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel8)
        Me.TabRelacao.Controls.Add(Me.txtMaximo_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel6)
        Me.TabRelacao.Controls.Add(Me.txtMinimo_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel5)
        Me.TabRelacao.Controls.Add(Me.txtLocal_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel4)
        Me.TabRelacao.Controls.Add(Me.txtSecao_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel3)
        Me.TabRelacao.Controls.Add(Me.txtSubGrupo)
        Me.TabRelacao.Controls.Add(Me.SolarLabel2)
        Me.TabRelacao.Controls.Add(Me.txtGrupo_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel1)
        Me.TabRelacao.Controls.Add(Me.txtUN_)
        Me.TabRelacao.Controls.Add(Me.MetroLabel5)
        Me.TabRelacao.Controls.Add(Me.pnBusca)
        Me.TabRelacao.Controls.Add(Me.SolarLabel18)
        Me.TabRelacao.Controls.Add(Me.SolarLabel19)
        Me.TabRelacao.Controls.Add(Me.SolarLabel20)
        Me.TabRelacao.Controls.Add(Me.ShapeContainer1)
        Me.TabRelacao.Controls.Add(Me.lstResultado)
        Me.TabRelacao.Controls.Add(Me.dgProdutos)
        Me.TabRelacao.Location = New System.Drawing.Point(4, 37)
        Me.TabRelacao.Name = "TabRelacao"
        Me.TabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRelacao.Size = New System.Drawing.Size(1154, 595)
        Me.TabRelacao.TabIndex = 0
        Me.TabRelacao.Text = "Relação de Produtos"
        'lblMensagem
        Me.lblMensagem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblMensagem.BackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderSize = 0
        Me.lblMensagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem.Image = CType(resources.GetObject("lblMensagem.Image"), System.Drawing.Image)
        Me.lblMensagem.Location = New System.Drawing.Point(51, 127)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(1058, 146)
        Me.lblMensagem.TabIndex = 77948
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        'SolarLabel69
        Me.SolarLabel69.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel69.AutoSize = True
        Me.SolarLabel69.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel69.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel69.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel69.Location = New System.Drawing.Point(546, 361)
        Me.SolarLabel69.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel69.Name = "SolarLabel69"
        Me.SolarLabel69.Size = New System.Drawing.Size(123, 19)
        Me.SolarLabel69.TabIndex = 78327
        Me.SolarLabel69.Text = "Ultimo Fornecedor"
        'txtUltimoFornecedor
        Me.txtUltimoFornecedor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtUltimoFornecedor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUltimoFornecedor.ArrowPersonalized = False
        Me.txtUltimoFornecedor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowSet1
        Me.txtUltimoFornecedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtUltimoFornecedor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUltimoFornecedor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUltimoFornecedor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUltimoFornecedor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUltimoFornecedor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtUltimoFornecedor.Location = New System.Drawing.Point(550, 383)
        Me.txtUltimoFornecedor.MaxLength = 88888
        Me.txtUltimoFornecedor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueado
        Me.txtUltimoFornecedor.MEUDecimais = 2
        Me.txtUltimoFornecedor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUltimoFornecedor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUltimoFornecedor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUltimoFornecedor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtUltimoFornecedor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtUltimoFornecedor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Maiusculo
        Me.txtUltimoFornecedor.Name = "txtUltimoFornecedor"
        Me.txtUltimoFornecedor.PassaFoco = Me.txtCTri
        Me.txtUltimoFornecedor.Size = New System.Drawing.Size(332, 25)
        Me.txtUltimoFornecedor.SizeHeight = 25
        Me.txtUltimoFornecedor.TabIndex = 78326
        Me.txtUltimoFornecedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtUltimoFornecedor, "Ultimo Fornecedor")
        Me.txtUltimoFornecedor.UF = Nothing
        Me.txtUltimoFornecedor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUltimoFornecedor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtUltimoFornecedor.WaterMarkText = "Ultimo Fornecedor"
        'txtCTri
        Me.txtCTri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCTri.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCTri.ArrowPersonalized = False
        Me.txtCTri.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowSet1
        Me.txtCTri.BackColor = System.Drawing.Color.Snow
        Me.txtCTri.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCTri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCTri.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCTri.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCTri.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtCTri.Location = New System.Drawing.Point(168, 239)
        Me.txtCTri.MaxLength = 88888
        Me.txtCTri.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtCTri.MEUDecimais = 2
        Me.txtCTri.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCTri.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCTri.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCTri.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCTri.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCTri.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Maiusculo
        Me.txtCTri.Name = "txtCTri"
        Me.txtCTri.PassaFoco = Me.text30
        Me.txtCTri.Size = New System.Drawing.Size(378, 25)
        Me.txtCTri.SizeHeight = 25
        Me.txtCTri.TabIndex = 78023
        Me.txtCTri.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCTri, "Situação Tributária do Seu Produto")
        Me.txtCTri.UF = Nothing
        Me.txtCTri.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCTri.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtCTri.WaterMarkText = "Obrigatório"
        'text30
        Me.text30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.text30.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.text30.ArrowPersonalized = False
        Me.text30.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowSet1
        Me.text30.BackColor = System.Drawing.Color.Snow
        Me.text30.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.text30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text30.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.text30.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.text30.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.text30.Location = New System.Drawing.Point(642, 239)
        Me.text30.MaxLength = 8
        Me.text30.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.text30.MEUDecimais = 2
        Me.text30.MEUFocusColor = System.Drawing.Color.Gold
        Me.text30.MEULostFocusColor = System.Drawing.Color.White
        Me.text30.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.text30.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.text30.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.text30.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Maiusculo
        Me.text30.Name = "text30"
        Me.text30.PassaFoco = Me.txtlegal_tbc
        Me.text30.Size = New System.Drawing.Size(75, 25)
        Me.text30.SizeHeight = 25
        Me.text30.TabIndex = 78026
        Me.text30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.text30, "Código N.C.M (Nomeclatura Comum do Mercosul)")
        Me.text30.UF = Nothing
        Me.text30.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.text30.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.text30.WaterMarkText = "Obrigatório"
        'txtlegal_tbc
        Me.txtlegal_tbc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtlegal_tbc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtlegal_tbc.ArrowPersonalized = False
        Me.txtlegal_tbc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowSet1
        Me.txtlegal_tbc.BackColor = System.Drawing.SystemColors.Window
        Me.txtlegal_tbc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtlegal_tbc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtlegal_tbc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtlegal_tbc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtlegal_tbc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtlegal_tbc.Location = New System.Drawing.Point(807, 239)
        Me.txtlegal_tbc.MaxLength = 7
        Me.txtlegal_tbc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtlegal_tbc.MEUDecimais = 2
        Me.txtlegal_tbc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtlegal_tbc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtlegal_tbc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtlegal_tbc.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtlegal_tbc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtlegal_tbc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Maiusculo
        Me.txtlegal_tbc.Name = "txtlegal_tbc"
        Me.txtlegal_tbc.PassaFoco = Me.txtANP
        Me.txtlegal_tbc.Size = New System.Drawing.Size(75, 25)
        Me.txtlegal_tbc.SizeHeight = 25
        Me.txtlegal_tbc.TabIndex = 78029
        Me.txtlegal_tbc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtlegal_tbc, "Código C.E.S.T (Código Especidficador da Substituição Tributária)")
        Me.txtlegal_tbc.UF = Nothing
        Me.txtlegal_tbc.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtlegal_tbc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtlegal_tbc.WaterMarkText = "Opcional"
        'txtANP
        Me.txtANP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtANP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtANP.ArrowPersonalized = False
        Me.txtANP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArrowSet1
        Me.txtANP.BackColor = System.Drawing.SystemColors.Window
        Me.txtANP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtANP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtANP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtANP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtANP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtANP.Location = New System.Drawing.Point(965, 239)
        Me.txtANP.MaxLength = 15
        Me.txtANP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtANP.MEUDecimais = 2
        Me.txtANP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtANP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtANP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtANP.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtANP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtANP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Maiusculo
        Me.txtANP.Name = "txtANP"
        Me.txtANP.PassaFoco = Me.cboOrigemMerc
        Me.txtANP.Size = New System.Drawing.Size(139, 25)
        Me.txtANP.SizeHeight = 25
        Me.txtANP.TabIndex = 78032
        Me.txtANP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtANP, "Código A.N.P, só utilizar este campo em caso de seu produto Ser de FATO um produt" &
        "o derivado de petróleo (NA DÚVIDA, não use !!!)")
        Me.txtANP.UF = Nothing
        Me.txtANP.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtANP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtANP.WaterMarkText = "Opcional"
        'cboOrigemMerc
        Me.cboOrigemMerc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboOrigemMerc.ArrowPersonalized = False
        Me.cboOrigemMerc.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.ArrowSet1
        Me.cboOrigemMerc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboOrigemMerc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboOrigemMerc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrigemMerc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboOrigemMerc.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Default
        Me.cboOrigemMerc.FormattingEnabled = True
        Me.cboOrigemMerc.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboOrigemMerc.ItemHeight = 17
        Me.cboOrigemMerc.Items.AddRange(New Object() {"0 Nacional, exceto as indicadas nos códigos 3, 4, 5 e 8", "1 Estrangeira - Importação direta, exceto a indicada no código 6", "2 Estrangeira - Adquirida no mercado interno, exceto a indicada no código 7", "3 Nacional, mercadoria ou bem com Conteúdo de Importação superior a 40% (quarent" &
                "a por cento) e inferior ou igual a 70% (setenta por cento)", "4 Nacional, cuja produção tenha sido feita em conformidade com os processos prod" &
                "utivos básicos de que tratam o Decreto-Lei nº 288/67, e as Leis nºs 8.248/91, 8." &
                "387/91, 10.176/01 e 11.484/07", "5 Nacional, mercadoria ou bem com Conteúdo de Importação inferior ou igual a 40% " &
                "(quarenta por cento)", "6 Estrangeira - Importação direta, sem similar nacional, constante em lista de Resolu" &
                "ção CAMEX e gás natural", "7 Estrangeira - Adquirida no mercado interno, sem similar nacional, constante em li" &
                "sta de Resolução CAMEX e gás natural", "8 Nacional, mercadoria ou bem com Conteúdo de Importação superior a 70% (setenta por" &
                " cento)"})
        Me.cboOrigemMerc.Location = New System.Drawing.Point(20, 299)
        Me.cboOrigemMerc.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueado
        Me.cboOrigemMerc.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboOrigemMerc.MEULostFocusColor = System.Drawing.Color.White
        Me.cboOrigemMerc.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboOrigemMerc.MEUWatermark = "Opcional"
        Me.cboOrigemMerc.Name = "cboOrigemMerc"
        Me.cboOrigemMerc.PassaFoco = Me.cboPIS
        Me.cboOrigemMerc.Size = New System.Drawing.Size(426, 25)
        Me.cboOrigemMerc.SizeHeight = 25
        Me.cboOrigemMerc.TabIndex = 78067
        Me.cboOrigemMerc.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboOrigemMerc.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.ItemComboBox
        Me.cboOrigemMerc.WaterMarkText = "Opcional"
        'cboPIS
        Me.cboPIS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPIS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboPIS.ArrowPersonalized = False
        Me.cboPIS.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.ArrowSet1
        Me.cboPIS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboPIS.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboPIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPIS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboPIS.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Default
        Me.cboPIS.FormattingEnabled = True
        Me.cboPIS.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboPIS.ItemHeight = 17
        Me.cboPIS.Items.AddRange(New Object() {"01 Operação Tributável com Alíquota Básica", "02 Operação Tributável com Alíquota Diferenciada", "03 Operação Tributável com Alíquota por Unidade de Medida de Produto", "04 Operação Tributável Monofásica - Revenda a Alíquota Zero", "05 Operação Tributável por Substituição Tributária", "06 Operação Tributável a Alíquota Zero", "07 Operação Isenta da Contribuição", "08 Operação sem Incidência da Contribuição", "09 Operação com Suspensão da Contribuição", "49 Outras Operações de Saída", "50 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita Tributada no Mer" &
                "cado Interno", "51 Operação com Direito a Crédito – Vinculada Exclusivamente a Receita Não Tributada no " &
                "Mercado Interno", "52 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita de Exportaçã" &
                "o", "53 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no " &
                "Mercado Interno", "54 Operação com Direito a Crédito - Vinculada a Receitas Tributadas no Mercado Inter" &
                "no e de Exportação", "55 Operação com Direito a Crédito - Vinculada a Receitas Não-Tributadas no Mercado" &
                " Interno e de Exportação", "56 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributada" &
                "s no Mercado Interno, e de Exportação", "60 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Trib" &
                "utada no Mercado Interno", "61 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Não-T" &
                "ributada no Mercado Interno", "62 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita de Ex" &
                "portação", "63 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Trib" &
                "utadas no Mercado Interno", "64 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas no Mercado " &
                "Interno e de Exportação", "65 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Não-Tributadas no Merc" &
                "ado Interno e de Exportação", "66 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Trib" &
                "utadas no Mercado Interno, e de Exportação", "67 Crédito Presumido - Outras Operações", "70 Operação de Aquisição sem Direito a Crédito", "71 Operação de Aquisição com Isenção", "72 Operação de Aquisição com Suspensão", "73 Operação de Aquisição a Alíquota Zero", "74 Operação de Aquisição sem Incidência da Contribuição", "75 Operação de Aquisição por Substituição Tributária", "98 Outras Operações de Entrada", "99 Outras Operações"})
        Me.cboPIS.Location = New System.Drawing.Point(510, 269)
        Me.cboPIS.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueado
        Me.cboPIS.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboPIS.MEULostFocusColor = System.Drawing.Color.White
        Me.cboPIS.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboPIS.MEUWatermark = "Opcional"
        Me.cboPIS.Name = "cboPIS"
        Me.cboPIS.PassaFoco = Me.cboCOFINS
        Me.cboPIS.Size = New System.Drawing.Size(326, 25)
        Me.cboPIS.SizeHeight = 25
        Me.cboPIS.TabIndex = 78034
        Me.cboPIS.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboPIS.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.ItemComboBox
        Me.cboPIS.WaterMarkText = "Opcional"
        'cboCOFINS
        Me.cboCOFINS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCOFINS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCOFINS.ArrowPersonalized = False
        Me.cboCOFINS.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.ArrowSet1
        Me.cboCOFINS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCOFINS.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCOFINS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCOFINS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCOFINS.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Default
        Me.cboCOFINS.FormattingEnabled = True
        Me.cboCOFINS.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCOFINS.ItemHeight = 17
        Call Me.InitializeComponentPart2()
        Call Me.InitializeComponentPart3()
        Call Me.InitializeComponentPart4()
        Call Me.InitializeComponentPart5()
        Call Me.InitializeComponentPart6()
        Call Me.InitializeComponentPart7()
        Call Me.InitializeComponentPart8()
        Call Me.InitializeComponentPart9()
    End Sub

End Class
