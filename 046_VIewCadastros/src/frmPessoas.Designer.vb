Partial Class frmPessoas
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPessoas))
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.bkgInternet = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstDados = New System.Windows.Forms.ListBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboTipoCadastro = New Solar.Core.SolarComboBox_()
        Me.txtxIE = New Solar.Core.SolarTextBox_()
        Me.txtRG = New Solar.Core.SolarTextBox_()
        Me.dtDRG = New Solar.Core.SolarDataPicker_()
        Me.SolarUIButton2 = New Solar.Core.SolarUIButton()
        Me.txtFone2x = New Solar.Core.SolarTextBox_()
        Me.txtHome = New Solar.Core.SolarTextBox_()
        Me.txtEmail = New Solar.Core.SolarTextBox_()
        Me.cboTipoEmails = New Solar.Core.SolarComboBox_()
        Me.btnAddEmails = New Solar.Core.SolarUIButtonRodape()
        Me.txtcSit = New Solar.Core.SolarTextBox_()
        Me.picStatus = New System.Windows.Forms.PictureBox()
        Me.txtCContaBCO = New Solar.Core.SolarTextBox_()
        Me.txtSuframa = New Solar.Core.SolarTextBox_()
        Me.txtxEnder = New Solar.Core.SolarTextBox_()
        Me.txtxBairro = New Solar.Core.SolarTextBox_()
        Me.txtxMun = New Solar.Core.SolarTextBox_()
        Me.txtIBGE = New Solar.Core.SolarTextBox_()
        Me.txtCEP = New Solar.Core.SolarTextBox_()
        Me.txtCXPOstal = New Solar.Core.SolarTextBox_()
        Me.txtFone = New Solar.Core.SolarTextBox_()
        Me.cboTipoFones = New Solar.Core.SolarComboBox_()
        Me.btnAddFones = New Solar.Core.SolarUIButtonRodape()
        Me.txtNPais = New Solar.Core.SolarTextBox_()
        Me.txtCPais = New Solar.Core.SolarTextBox_()
        Me.txtCredito = New Solar.Core.SolarTextBox_()
        Me.cboTDoc = New Solar.Core.SolarComboBox_()
        Me.txtParc = New Solar.Core.SolarTextBox_()
        Me.txtCCOIPadrao = New Solar.Core.SolarTextBox_()
        Me.txtCPDV = New Solar.Core.SolarTextBox_()
        Me.txtCargo = New Solar.Core.SolarTextBox_()
        Me.txtADescAP = New Solar.Core.SolarTextBox_()
        Me.txtADescAV = New Solar.Core.SolarTextBox_()
        Me.txtSalNor = New Solar.Core.SolarTextBox_()
        Me.txtFaturarAcimade = New Solar.Core.SolarTextBox_()
        Me.txtCCaixa = New Solar.Core.SolarTextBox_()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.tmControleThread = New System.Windows.Forms.Timer(Me.components)
        Me.tabControl1 = New System.Windows.Forms.TabControl()
        Me.TabRelacao = New System.Windows.Forms.TabPage()
        Me.SolarLabel24 = New Solar.Core.SolarLabel()
        Me.txtCid_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel23 = New Solar.Core.SolarLabel()
        Me.txtEnd_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel22 = New Solar.Core.SolarLabel()
        Me.txtCCLifor = New Solar.Core.SolarTextBox_()
        Me.SolarLabel13 = New Solar.Core.SolarLabel()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.txtFaxa = New Solar.Core.SolarTextBox_()
        Me.SolarLabel9 = New Solar.Core.SolarLabel()
        Me.txtCelulara = New Solar.Core.SolarTextBox_()
        Me.SolarLabel10 = New Solar.Core.SolarLabel()
        Me.txtFonea3 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel11 = New Solar.Core.SolarLabel()
        Me.txtFonea2 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel12 = New Solar.Core.SolarLabel()
        Me.txtFonea = New Solar.Core.SolarTextBox_()
        Me.txtIE = New Solar.Core.SolarTextBox_()
        Me.txtRG2 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.txtCGCCPF = New Solar.Core.SolarTextBox_()
        Me.lblCPFCNPJ2 = New Solar.Core.SolarLabel()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.txtFant = New Solar.Core.SolarTextBox_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.txtNClifor = New Solar.Core.SolarTextBox_()
        Me.PN1 = New Solar.Core.SolarPanel()
        Me.S2 = New System.Windows.Forms.Label()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.S1 = New System.Windows.Forms.Label()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.MetroPanel2 = New Solar.Core.SolarPanel()
        Me.SolarSeparator2 = New Solar.Core.SolarSeparator()
        Me.MetroPanel8 = New Solar.Core.SolarPanel()
        Me.lblRegistros = New Solar.Core.SolarLabel()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.MetroPanel7 = New Solar.Core.SolarPanel()
        Me.optCelular = New System.Windows.Forms.RadioButton()
        Me.optFone2 = New System.Windows.Forms.RadioButton()
        Me.optFone1 = New System.Windows.Forms.RadioButton()
        Me.optCPF = New System.Windows.Forms.RadioButton()
        Me.optCodigo = New System.Windows.Forms.RadioButton()
        Me.optIE = New System.Windows.Forms.RadioButton()
        Me.optRG = New System.Windows.Forms.RadioButton()
        Me.optCNPJ = New System.Windows.Forms.RadioButton()
        Me.optApelido = New System.Windows.Forms.RadioButton()
        Me.optNome = New System.Windows.Forms.RadioButton()
        Me.MetroPanel6 = New Solar.Core.SolarPanel()
        Me.optBloq = New System.Windows.Forms.RadioButton()
        Me.optAtivos = New System.Windows.Forms.RadioButton()
        Me.optUso = New System.Windows.Forms.RadioButton()
        Me.MetroPanel5 = New Solar.Core.SolarPanel()
        Me.optDesabil = New System.Windows.Forms.RadioButton()
        Me.optHabil = New System.Windows.Forms.RadioButton()
        Me.optTodos = New System.Windows.Forms.RadioButton()
        Me.MetroPanel4 = New Solar.Core.SolarPanel()
        Me.OPTtUDO = New System.Windows.Forms.RadioButton()
        Me.optFun = New System.Windows.Forms.RadioButton()
        Me.optFor = New System.Windows.Forms.RadioButton()
        Me.optCli = New System.Windows.Forms.RadioButton()
        Me.MetroLabel1 = New Solar.Core.SolarLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.tabCadastro = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.tabDados = New System.Windows.Forms.TabControl()
        Me.tabBasica = New System.Windows.Forms.TabPage()
        Me.picFotoX = New System.Windows.Forms.PictureBox()
        Me.cboTipoPessoa = New Solar.Core.SolarComboBox_()
        Me.txtxNome = New Solar.Core.SolarTextBox_()
        Me.txtxFant = New Solar.Core.SolarTextBox_()
        Me.NsGroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblMensagemEmails = New System.Windows.Forms.Button()
        Me.MetroLabel42 = New Solar.Core.SolarLabel()
        Me.SolarLabel16 = New Solar.Core.SolarLabel()
        Me.dgEmails = New System.Windows.Forms.DataGridView()
        Me.TipoEmail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.deletarEmail = New System.Windows.Forms.DataGridViewImageColumn()
        Me.idEmail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.NsGroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblMensagemFones = New System.Windows.Forms.Button()
        Me.MetroLabel41 = New Solar.Core.SolarLabel()
        Me.SolarLabel17 = New Solar.Core.SolarLabel()
        Me.dgTelefones = New System.Windows.Forms.DataGridView()
        Me.TipoFone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.deletarFone = New System.Windows.Forms.DataGridViewImageColumn()
        Me.idFone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnRemoveImagem = New Solar.Core.SolarUIButtonRodape()
        Me.btnBuscarFoto = New Solar.Core.SolarUIButtonRodape()
        Me.picFoto = New System.Windows.Forms.PictureBox()
        Me.lblIdEmail = New Solar.Core.SolarLabel()
        Me.lblIdFone = New Solar.Core.SolarLabel()
        Me.MetroLabel15 = New Solar.Core.SolarLabel()
        Me.txtCelular = New Solar.Core.SolarTextBox_()
        Me.MetroLabel30 = New Solar.Core.SolarLabel()
        Me.txtFone3 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel26 = New Solar.Core.SolarLabel()
        Me.txtFone2 = New Solar.Core.SolarTextBox_()
        Me.cbotTributo = New Solar.Core.SolarComboBox_()
        Me.MetroLabel99 = New Solar.Core.SolarLabel()
        Me.MetroButton4 = New Solar.Core.SolarUIButtonRodape()
        Me.btnNovoCentroDeCustos = New Solar.Core.SolarUIButtonRodape()
        Me.cboCCusto = New Solar.Core.SolarComboBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optBloqN = New System.Windows.Forms.RadioButton()
        Me.optBloqS = New System.Windows.Forms.RadioButton()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optHabilN = New System.Windows.Forms.RadioButton()
        Me.optHabilS = New System.Windows.Forms.RadioButton()
        Me.MetroLabel17 = New Solar.Core.SolarLabel()
        Me.lblCadastro = New Solar.Core.SolarLabel()
        Me.MetroLabel14 = New Solar.Core.SolarLabel()
        Me.dtNasc = New Solar.Core.SolarDataPicker_()
        Me.lblNascCad = New Solar.Core.SolarLabel()
        Me.lblCCLifor = New Solar.Core.SolarLabel()
        Me.txtUF2 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel28 = New Solar.Core.SolarLabel()
        Me.MetroLabel29 = New Solar.Core.SolarLabel()
        Me.MetroLabel40 = New Solar.Core.SolarLabel()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.MetroLabel21 = New Solar.Core.SolarLabel()
        Me.txtCPF_CNPJ = New Solar.Core.SolarTextBox_()
        Me.MetroLabel22 = New Solar.Core.SolarLabel()
        Me.MetroLabel23 = New Solar.Core.SolarLabel()
        Me.lblCPF_CNPJ = New Solar.Core.SolarLabel()
        Me.MetroLabel18 = New Solar.Core.SolarLabel()
        Me.SolarLabel27 = New Solar.Core.SolarLabel()
        Me.cboConc = New Solar.Core.SolarComboBox_()
        Me.MetroLabel109 = New Solar.Core.SolarLabel()
        Me.txtNatu = New Solar.Core.SolarTextBox_()
        Me.MetroLabel13 = New Solar.Core.SolarLabel()
        Me.MetroLabel11 = New Solar.Core.SolarLabel()
        Me.MetroLabel10 = New Solar.Core.SolarLabel()
        Me.MetroLabel8 = New Solar.Core.SolarLabel()
        Me.MetroLabel9 = New Solar.Core.SolarLabel()
        Me.lblIE_RG = New Solar.Core.SolarLabel()
        Me.SolarLabel26 = New Solar.Core.SolarLabel()
        Me.MetroLabel16 = New Solar.Core.SolarLabel()
        Me.MetroLabel12 = New Solar.Core.SolarLabel()
        Me.MetroLabel24 = New Solar.Core.SolarLabel()
        Me.MetroLabel27 = New Solar.Core.SolarLabel()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.tabOutras = New System.Windows.Forms.TabPage()
        Me.tabControlCad = New System.Windows.Forms.TabControl()
        Me.tabComum = New System.Windows.Forms.TabPage()
        Me.MetroLabel34 = New Solar.Core.SolarLabel()
        Me.txtLimite = New Solar.Core.SolarTextBox_()
        Me.SolarLabel25 = New Solar.Core.SolarLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.NsGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cboNR_CAMPO = New Solar.Core.SolarComboBox_()
        Me.btnAddAnexo = New Solar.Core.SolarUIButtonRodape()
        Me.lblMensagemAlteracao = New System.Windows.Forms.Button()
        Me.dgAlteracao = New System.Windows.Forms.DataGridView()
        Me.DT_ALT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NR_CAMPO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONT_ANT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InformouSped = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.NsGroupBox4 = New System.Windows.Forms.GroupBox()
        Me.SolarLabel21 = New Solar.Core.SolarLabel()
        Me.txtDocAnexo = New Solar.Core.SolarTextBox_()
        Me.cboTipoAnexo = New Solar.Core.SolarComboBox_()
        Me.SolarLabel18 = New Solar.Core.SolarLabel()
        Me.lblMensagemAnexos = New System.Windows.Forms.Button()
        Me.dgAnexos = New System.Windows.Forms.DataGridView()
        Me.TipoAnexo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Caminho = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Origem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SolarLabel19 = New Solar.Core.SolarLabel()
        Me.SolarLabel20 = New Solar.Core.SolarLabel()
        Me.txtOrigemAnexo = New Solar.Core.SolarTextBox_()
        Me.txtCidRB3 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel64 = New Solar.Core.SolarLabel()
        Me.txtFoneRB3 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel65 = New Solar.Core.SolarLabel()
        Me.txtCCRB3 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel66 = New Solar.Core.SolarLabel()
        Me.txtAgRB3 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel67 = New Solar.Core.SolarLabel()
        Me.txtRB3 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel68 = New Solar.Core.SolarLabel()
        Me.txtCidRB2 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel59 = New Solar.Core.SolarLabel()
        Me.txtFoneRB2 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel60 = New Solar.Core.SolarLabel()
        Me.txtCCRB2 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel61 = New Solar.Core.SolarLabel()
        Me.txtAgRB2 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel62 = New Solar.Core.SolarLabel()
        Me.txtRB2 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel63 = New Solar.Core.SolarLabel()
        Me.txtCidRB1 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel58 = New Solar.Core.SolarLabel()
        Me.txtFoneRB1 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel57 = New Solar.Core.SolarLabel()
        Me.txtCCRB1 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel56 = New Solar.Core.SolarLabel()
        Me.txtAgRB1 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel55 = New Solar.Core.SolarLabel()
        Me.txtRB1 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel54 = New Solar.Core.SolarLabel()
        Me.MetroLabel53 = New Solar.Core.SolarLabel()
        Me.txtNConRC4 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel49 = New Solar.Core.SolarLabel()
        Me.txtNConRC3 = New Solar.Core.SolarTextBox_()
        Me.txtRC4 = New Solar.Core.SolarTextBox_()
        Me.txtFoneRC4 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel45 = New Solar.Core.SolarLabel()
        Me.MetroLabel44 = New Solar.Core.SolarLabel()
        Me.MetroLabel52 = New Solar.Core.SolarLabel()
        Me.txtNConRC2 = New Solar.Core.SolarTextBox_()
        Me.txtRC3 = New Solar.Core.SolarTextBox_()
        Me.txtFoneRC3 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel51 = New Solar.Core.SolarLabel()
        Me.txtNConRC1 = New Solar.Core.SolarTextBox_()
        Me.txtRC2 = New Solar.Core.SolarTextBox_()
        Me.txtFoneRC2 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel50 = New Solar.Core.SolarLabel()
        Me.MetroLabel46 = New Solar.Core.SolarLabel()
        Me.MetroLabel47 = New Solar.Core.SolarLabel()
        Me.MetroLabel36 = New Solar.Core.SolarLabel()
        Me.txtFoneRC1 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel48 = New Solar.Core.SolarLabel()
        Me.txtRC1 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel37 = New Solar.Core.SolarLabel()
        Me.MetroLabel38 = New Solar.Core.SolarLabel()
        Me.MetroLabel43 = New Solar.Core.SolarLabel()
        Me.tabCliOutros = New System.Windows.Forms.TabPage()
        Me.tabOutrasCli = New System.Windows.Forms.TabControl()
        Me.tabAutoContato = New System.Windows.Forms.TabPage()
        Me.dtDNascCon2 = New Solar.Core.SolarDataPicker_()
        Me.MetroLabel78 = New Solar.Core.SolarLabel()
        Me.dtDNascCon1 = New Solar.Core.SolarDataPicker_()
        Me.MetroLabel77 = New Solar.Core.SolarLabel()
        Me.txtNCon2 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel76 = New Solar.Core.SolarLabel()
        Me.txtNCon1 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel75 = New Solar.Core.SolarLabel()
        Me.MetroLabel74 = New Solar.Core.SolarLabel()
        Me.txtNAut4 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel70 = New Solar.Core.SolarLabel()
        Me.txtNAut3 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel71 = New Solar.Core.SolarLabel()
        Me.txtNAut2 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel72 = New Solar.Core.SolarLabel()
        Me.txtNAut1 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel73 = New Solar.Core.SolarLabel()
        Me.MetroLabel69 = New Solar.Core.SolarLabel()
        Me.txbAvalistaOutras = New System.Windows.Forms.TabPage()
        Me.txtADesc = New Solar.Core.SolarTextBox_()
        Me.MetroLabel98 = New Solar.Core.SolarLabel()
        Me.txtDiA2 = New Solar.Core.SolarTextBox_()
        Me.MetroLabel97 = New Solar.Core.SolarLabel()
        Me.txtDia = New Solar.Core.SolarTextBox_()
        Me.MetroLabel96 = New Solar.Core.SolarLabel()
        Me.MetroLabel95 = New Solar.Core.SolarLabel()
        Me.txtDep = New Solar.Core.SolarTextBox_()
        Me.MetroLabel94 = New Solar.Core.SolarLabel()
        Me.txtCpfConj = New Solar.Core.SolarTextBox_()
        Me.MetroLabel93 = New Solar.Core.SolarLabel()
        Me.MetroLabel92 = New Solar.Core.SolarLabel()
        Me.txtNConj = New Solar.Core.SolarTextBox_()
        Me.MetroLabel91 = New Solar.Core.SolarLabel()
        Me.txtCepAval = New Solar.Core.SolarTextBox_()
        Me.txtBairAval = New Solar.Core.SolarTextBox_()
        Me.txtUFAval = New Solar.Core.SolarTextBox_()
        Me.txtCidAval = New Solar.Core.SolarTextBox_()
        Me.MetroLabel90 = New Solar.Core.SolarLabel()
        Me.MetroLabel89 = New Solar.Core.SolarLabel()
        Me.MetroLabel88 = New Solar.Core.SolarLabel()
        Me.MetroLabel87 = New Solar.Core.SolarLabel()
        Me.txtEndAval = New Solar.Core.SolarTextBox_()
        Me.MetroLabel86 = New Solar.Core.SolarLabel()
        Me.txtCeluAval = New Solar.Core.SolarTextBox_()
        Me.MetroLabel85 = New Solar.Core.SolarLabel()
        Me.txtFoneAval = New Solar.Core.SolarTextBox_()
        Me.MetroLabel84 = New Solar.Core.SolarLabel()
        Me.dtDNascAval = New Solar.Core.SolarDataPicker_()
        Me.MetroLabel83 = New Solar.Core.SolarLabel()
        Me.txtRGAval = New Solar.Core.SolarTextBox_()
        Me.MetroLabel82 = New Solar.Core.SolarLabel()
        Me.txtCPFAval = New Solar.Core.SolarTextBox_()
        Me.MetroLabel81 = New Solar.Core.SolarLabel()
        Me.txtNAval = New Solar.Core.SolarTextBox_()
        Me.MetroLabel80 = New Solar.Core.SolarLabel()
        Me.MetroLabel79 = New Solar.Core.SolarLabel()
        Me.MetroLabel35 = New Solar.Core.SolarLabel()
        Me.MetroLabel32 = New Solar.Core.SolarLabel()
        Me.MetroLabel33 = New Solar.Core.SolarLabel()
        Me.txbEndereços = New System.Windows.Forms.TabPage()
        Me.lblMensagemLocal = New System.Windows.Forms.Button()
        Me.btnNovoLocal = New Solar.Core.SolarUIButtonRodape()
        Me.gridLocal = New System.Windows.Forms.DataGridView()
        Me.alterar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.CLocal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NLocal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MatrCRI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MetroLabel110 = New Solar.Core.SolarLabel()
        Me.txtUFCob = New Solar.Core.SolarTextBox_()
        Me.MetroLabel107 = New Solar.Core.SolarLabel()
        Me.txtCidCob = New Solar.Core.SolarTextBox_()
        Me.MetroLabel108 = New Solar.Core.SolarLabel()
        Me.MetroLabel104 = New Solar.Core.SolarLabel()
        Me.txtFaxCob = New Solar.Core.SolarTextBox_()
        Me.txtPostalCob = New Solar.Core.SolarTextBox_()
        Me.MetroLabel105 = New Solar.Core.SolarLabel()
        Me.MetroLabel106 = New Solar.Core.SolarLabel()
        Me.txtFoneCob = New Solar.Core.SolarTextBox_()
        Me.txtCepCob = New Solar.Core.SolarTextBox_()
        Me.MetroLabel103 = New Solar.Core.SolarLabel()
        Me.txtBairCob = New Solar.Core.SolarTextBox_()
        Me.MetroLabel102 = New Solar.Core.SolarLabel()
        Me.txtEndCob = New Solar.Core.SolarTextBox_()
        Me.MetroLabel101 = New Solar.Core.SolarLabel()
        Me.MetroLabel100 = New Solar.Core.SolarLabel()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.tabVeiculos = New System.Windows.Forms.TabPage()
        Me.lblMensagemVeiculosCLiente = New System.Windows.Forms.Button()
        Me.MetroLabel112 = New Solar.Core.SolarLabel()
        Me.gridVeiculosCliente = New System.Windows.Forms.DataGridView()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.CVeic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NVeic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Placa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ano = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MetroButton3 = New Solar.Core.SolarUIButtonRodape()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.tabFunOutros = New System.Windows.Forms.TabPage()
        Me.dtDEnt = New System.Windows.Forms.DateTimePicker()
        Me.SolarLabel15 = New Solar.Core.SolarLabel()
        Me.SolarLabel14 = New Solar.Core.SolarLabel()
        Me.txtAComisG = New Solar.Core.SolarTextBox_()
        Me.txtPIS = New Solar.Core.SolarTextBox_()
        Me.txtCTrab = New Solar.Core.SolarTextBox_()
        Me.cboVendas = New Solar.Core.SolarComboBox_()
        Me.MetroLabel143 = New Solar.Core.SolarLabel()
        Me.txtSalRegF = New Solar.Core.SolarTextBox_()
        Me.MetroLabel141 = New Solar.Core.SolarLabel()
        Me.txtSalNorF = New Solar.Core.SolarTextBox_()
        Me.MetroLabel142 = New Solar.Core.SolarLabel()
        Me.MetroLabel140 = New Solar.Core.SolarLabel()
        Me.cboCivil = New Solar.Core.SolarComboBox_()
        Me.MetroLabel139 = New Solar.Core.SolarLabel()
        Me.MetroLabel138 = New Solar.Core.SolarLabel()
        Me.MetroLabel137 = New Solar.Core.SolarLabel()
        Me.MetroLabel136 = New Solar.Core.SolarLabel()
        Me.MetroLabel135 = New Solar.Core.SolarLabel()
        Me.MetroLabel134 = New Solar.Core.SolarLabel()
        Me.MetroLabel133 = New Solar.Core.SolarLabel()
        Me.MetroLabel132 = New Solar.Core.SolarLabel()
        Me.txtAComisAV = New Solar.Core.SolarTextBox_()
        Me.MetroLabel131 = New Solar.Core.SolarLabel()
        Me.txtAComisAP = New Solar.Core.SolarTextBox_()
        Me.MetroLabel130 = New Solar.Core.SolarLabel()
        Me.cboTComis = New Solar.Core.SolarComboBox_()
        Me.MetroLabel129 = New Solar.Core.SolarLabel()
        Me.cboTSal = New Solar.Core.SolarComboBox_()
        Me.MetroLabel128 = New Solar.Core.SolarLabel()
        Me.txtDUfer = New Solar.Core.SolarDataPicker_()
        Me.MetroLabel127 = New Solar.Core.SolarLabel()
        Me.dtDFer = New Solar.Core.SolarDataPicker_()
        Me.MetroLabel126 = New Solar.Core.SolarLabel()
        Me.dtDSai = New Solar.Core.SolarDataPicker_()
        Me.MetroLabel125 = New Solar.Core.SolarLabel()
        Me.MetroLabel124 = New Solar.Core.SolarLabel()
        Me.MetroLabel123 = New Solar.Core.SolarLabel()
        Me.cboSexo = New Solar.Core.SolarComboBox_()
        Me.MetroLabel122 = New Solar.Core.SolarLabel()
        Me.txtDepFunc = New Solar.Core.SolarTextBox_()
        Me.MetroLabel121 = New Solar.Core.SolarLabel()
        Me.txtFonePais = New Solar.Core.SolarTextBox_()
        Me.cboCasa = New Solar.Core.SolarComboBox_()
        Me.MetroLabel120 = New Solar.Core.SolarLabel()
        Me.txtEndPais = New Solar.Core.SolarTextBox_()
        Me.txtCidPais = New Solar.Core.SolarTextBox_()
        Me.MetroLabel118 = New Solar.Core.SolarLabel()
        Me.MetroLabel119 = New Solar.Core.SolarLabel()
        Me.MetroLabel117 = New Solar.Core.SolarLabel()
        Me.MetroLabel116 = New Solar.Core.SolarLabel()
        Me.txtMae = New Solar.Core.SolarTextBox_()
        Me.MetroLabel114 = New Solar.Core.SolarLabel()
        Me.txtPai = New Solar.Core.SolarTextBox_()
        Me.MetroLabel115 = New Solar.Core.SolarLabel()
        Me.MetroLabel113 = New Solar.Core.SolarLabel()
        Me.tabFornOutros = New System.Windows.Forms.TabPage()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.MetroButton6 = New Solar.Core.SolarUIButtonRodape()
        Me.MetroLabel154 = New Solar.Core.SolarLabel()
        Me.MetroLabel153 = New Solar.Core.SolarLabel()
        Me.MetroLabel152 = New Solar.Core.SolarLabel()
        Me.txtAluguel = New Solar.Core.SolarTextBox_()
        Me.MetroLabel151 = New Solar.Core.SolarLabel()
        Me.cboCasaF = New Solar.Core.SolarComboBox_()
        Me.MetroLabel150 = New Solar.Core.SolarLabel()
        Me.MetroLabel149 = New Solar.Core.SolarLabel()
        Me.txtFoneRepr = New Solar.Core.SolarTextBox_()
        Me.MetroLabel148 = New Solar.Core.SolarLabel()
        Me.txtNRepr = New Solar.Core.SolarTextBox_()
        Me.MetroLabel147 = New Solar.Core.SolarLabel()
        Me.txtRamo = New Solar.Core.SolarTextBox_()
        Me.MetroLabel146 = New Solar.Core.SolarLabel()
        Me.MetroLabel145 = New Solar.Core.SolarLabel()
        Me.MetroLabel144 = New Solar.Core.SolarLabel()
        Me.txtMarca = New Solar.Core.SolarTextBox_()
        Me.tmAT = New System.Windows.Forms.Timer(Me.components)
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn4 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn5 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabControl1.SuspendLayout()
        Me.TabRelacao.SuspendLayout()
        Me.PN1.SuspendLayout()
        Me.MetroPanel2.SuspendLayout()
        Me.MetroPanel8.SuspendLayout()
        Me.MetroPanel7.SuspendLayout()
        Me.MetroPanel6.SuspendLayout()
        Me.MetroPanel5.SuspendLayout()
        Me.MetroPanel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCadastro.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.tabDados.SuspendLayout()
        Me.tabBasica.SuspendLayout()
        CType(Me.picFotoX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox6.SuspendLayout()
        CType(Me.dgEmails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox5.SuspendLayout()
        CType(Me.dgTelefones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox2.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        Me.tabOutras.SuspendLayout()
        Me.tabControlCad.SuspendLayout()
        Me.tabComum.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.NsGroupBox3.SuspendLayout()
        CType(Me.dgAlteracao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox4.SuspendLayout()
        CType(Me.dgAnexos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCliOutros.SuspendLayout()
        Me.tabOutrasCli.SuspendLayout()
        Me.tabAutoContato.SuspendLayout()
        Me.txbAvalistaOutras.SuspendLayout()
        Me.txbEndereços.SuspendLayout()
        CType(Me.gridLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabVeiculos.SuspendLayout()
        CType(Me.gridVeiculosCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFunOutros.SuspendLayout()
        Me.tabFornOutros.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPesquisar
        '
        Me.btnPesquisar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnPesquisar.Location = New System.Drawing.Point(873, 706)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 77953
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'btnExcluir
        '
        Me.btnExcluir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnExcluir.Location = New System.Drawing.Point(747, 706)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 77952
        Me.btnExcluir.Tag = "nao"
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'btnEditar
        '
        Me.btnEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditar.AutoSize = True
        Me.btnEditar.BackColor = System.Drawing.Color.LightGray
        Me.btnEditar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnEditar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnEditar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditar.ForeColor = System.Drawing.Color.Black
        Me.btnEditar.Location = New System.Drawing.Point(621, 706)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 77951
        Me.btnEditar.Tag = "nao"
        Me.btnEditar.Text = "&Editar"
        Me.btnEditar.UseVisualStyleBackColor = False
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
        Me.btnNovo.Location = New System.Drawing.Point(11, 705)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 77949
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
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
        Me.btnLimpar.Location = New System.Drawing.Point(1002, 706)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 77954
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'bkgInternet
        '
        Me.bkgInternet.WorkerReportsProgress = True
        Me.bkgInternet.WorkerSupportsCancellation = True
        '
        'lstDados
        '
        Me.lstDados.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDados.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lstDados.FormattingEnabled = True
        Me.lstDados.ItemHeight = 18
        Me.lstDados.Location = New System.Drawing.Point(223, 66)
        Me.lstDados.Name = "lstDados"
        Me.lstDados.Size = New System.Drawing.Size(40, 22)
        Me.lstDados.TabIndex = 78075
        Me.ToolTip1.SetToolTip(Me.lstDados, resources.GetString("lstDados.ToolTip"))
        Me.lstDados.Visible = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.Green
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(924, 517)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(25, 25)
        Me.Button3.TabIndex = 78314
        Me.Button3.Tag = "t"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button3, "Clique aqui para CONFIRMAR A FOTO.")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(924, 489)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 25)
        Me.Button2.TabIndex = 78313
        Me.Button2.Tag = "t"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button2, "Clique aqui para CAPTURAR UMA FOTO do documento  que  IDENTIFICA o Pagamento ou " &
        "Recebimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "É NECESSÁRIO UMA WEBCAM")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Red
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label2.Location = New System.Drawing.Point(839, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(4, 24)
        Me.Label2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.Label2, "Campo de preenchimento Obrigatório")
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Red
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label20.Location = New System.Drawing.Point(370, 36)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(4, 24)
        Me.Label20.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Label20, "Campo de preenchimento Obrigatório")
        '
        'cboTipoCadastro
        '
        Me.cboTipoCadastro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipoCadastro.ArrowPersonalized = False
        Me.cboTipoCadastro.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Black
        Me.cboTipoCadastro.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipoCadastro.BackColor = System.Drawing.Color.White
        Me.cboTipoCadastro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipoCadastro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoCadastro.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipoCadastro.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipoCadastro.FormattingEnabled = True
        Me.cboTipoCadastro.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipoCadastro.ItemHeight = 17
        Me.cboTipoCadastro.Items.AddRange(New Object() {"CLIENTES", "FORNECEDORES", "FUNCIONÁRIOS"})
        Me.cboTipoCadastro.Location = New System.Drawing.Point(56, 97)
        Me.cboTipoCadastro.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueado
        Me.cboTipoCadastro.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipoCadastro.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipoCadastro.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboTipoCadastro.MEUWatermark = "Obrigatório"
        Me.cboTipoCadastro.Name = "cboTipoCadastro"
        Me.cboTipoCadastro.PassaFoco = Me.txtxIE
        Me.cboTipoCadastro.Size = New System.Drawing.Size(146, 25)
        Me.cboTipoCadastro.SizeHeight = 25
        Me.cboTipoCadastro.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cboTipoCadastro, "Tipo de Cadastro")
        Me.cboTipoCadastro.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipoCadastro.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Comum
        Me.cboTipoCadastro.WaterMarkText = "Obrigatório"
        '
        'txtxIE
        '
        Me.txtxIE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxIE.ArrowPersonalized = False
        Me.txtxIE.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Black
        Me.txtxIE.BackColor = System.Drawing.SystemColors.Window
        Me.txtxIE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxIE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxIE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxIE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxIE.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtxIE.Location = New System.Drawing.Point(245, 97)
        Me.txtxIE.MaxLength = 50
        Me.txtxIE.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtxIE.MEUDecimais = 2
        Me.txtxIE.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxIE.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxIE.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtxIE.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtxIE.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtxIE.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtxIE.Name = "txtxIE"
        Me.txtxIE.PassaFoco = Me.txtRG
        Me.txtxIE.Size = New System.Drawing.Size(128, 25)
        Me.txtxIE.SizeHeight = 25
        Me.txtxIE.TabIndex = 5
        Me.txtxIE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtxIE.UF = Nothing
        Me.txtxIE.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtxIE.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtxIE.WaterMarkText = "Opcional"
        '
        'txtRG
        '
        Me.txtRG.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRG.ArrowPersonalized = False
        Me.txtRG.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Black
        Me.txtRG.BackColor = System.Drawing.SystemColors.Window
        Me.txtRG.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRG.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRG.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRG.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRG.Location = New System.Drawing.Point(421, 97)
        Me.txtRG.MaxLength = 14
        Me.txtRG.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtRG.MEUDecimais = 2
        Me.txtRG.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRG.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRG.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRG.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRG.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtRG.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtRG.Name = "txtRG"
        Me.txtRG.PassaFoco = Me.dtDRG
        Me.txtRG.Size = New System.Drawing.Size(134, 25)
        Me.txtRG.SizeHeight = 25
        Me.txtRG.TabIndex = 6
        Me.txtRG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRG.UF = Nothing
        Me.txtRG.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRG.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtRG.WaterMarkText = "Opcional"
        '
        'dtDRG
        '
        Me.dtDRG.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtDRG.ArrowPersonalized = False
        Me.dtDRG.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Black
        Me.dtDRG.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtDRG.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtDRG.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtDRG.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDRG.Location = New System.Drawing.Point(637, 97)
        Me.dtDRG.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtDRG.MEULostFocusColor = System.Drawing.Color.White
        Me.dtDRG.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.dtDRG.MinimumSize = New System.Drawing.Size(4, 25)
        Me.dtDRG.Name = "dtDRG"
        Me.dtDRG.Size = New System.Drawing.Size(88, 25)
        Me.dtDRG.SizeHeight = 25
        Me.dtDRG.TabIndex = 7
        Me.dtDRG.Value = New Date(2017, 4, 24, 0, 0, 0, 0)
        Me.dtDRG.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtDRG.WaterMarkText = "Opcional"
        '
        'SolarUIButton2
        '
        Me.SolarUIButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButton2.BackColor = System.Drawing.Color.SteelBlue
        Me.SolarUIButton2.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButton2.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.SolarUIButton2.FlatAppearance.BorderSize = 0
        Me.SolarUIButton2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButton2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.SolarUIButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButton2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButton2.ForeColor = System.Drawing.Color.White
        Me.SolarUIButton2.Image = My.Resources.Resources.Juntar32Branco
        Me.SolarUIButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SolarUIButton2.Location = New System.Drawing.Point(260, 526)
        Me.SolarUIButton2.Name = "SolarUIButton2"
        Me.SolarUIButton2.Size = New System.Drawing.Size(119, 53)
        Me.SolarUIButton2.TabIndex = 78074
        Me.SolarUIButton2.Text = "Juntar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Códigos"
        Me.SolarUIButton2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ToolTip1.SetToolTip(Me.SolarUIButton2, resources.GetString("SolarUIButton2.ToolTip"))
        Me.SolarUIButton2.UseVisualStyleBackColor = False
        '
        'txtFone2x
        '
        Me.txtFone2x.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFone2x.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFone2x.ArrowPersonalized = False
        Me.txtFone2x.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Black
        Me.txtFone2x.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFone2x.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFone2x.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFone2x.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFone2x.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFone2x.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFone2x.ForeColor = System.Drawing.Color.Black
        Me.txtFone2x.Location = New System.Drawing.Point(166, 458)
        Me.txtFone2x.MaxLength = 20
        Me.txtFone2x.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtFone2x.MEUDecimais = 2
        Me.txtFone2x.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFone2x.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFone2x.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFone2x.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFone2x.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFone2x.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Números
        Me.txtFone2x.Name = "txtFone2x"
        Me.txtFone2x.PassaFoco = Me.txtHome
        Me.txtFone2x.Size = New System.Drawing.Size(147, 25)
        Me.txtFone2x.SizeHeight = 25
        Me.txtFone2x.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtFone2x, "Fax")
        Me.txtFone2x.UF = Nothing
        Me.txtFone2x.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFone2x.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtFone2x.WaterMarkText = "Opcional"
        '
        'txtHome
        '
        Me.txtHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHome.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtHome.ArrowPersonalized = False
        Me.txtHome.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Black
        Me.txtHome.BackColor = System.Drawing.SystemColors.Window
        Me.txtHome.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtHome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHome.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtHome.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtHome.Location = New System.Drawing.Point(308, 134)
        Me.txtHome.MaxLength = 20
        Me.txtHome.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtHome.MEUDecimais = 2
        Me.txtHome.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtHome.MEULostFocusColor = System.Drawing.Color.White
        Me.txtHome.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtHome.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtHome.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtHome.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Números
        Me.txtHome.Name = "txtHome"
        Me.txtHome.PassaFoco = Me.txtEmail
        Me.txtHome.Size = New System.Drawing.Size(339, 25)
        Me.txtHome.SizeHeight = 25
        Me.txtHome.TabIndex = 10
        Me.txtHome.UF = Nothing
        Me.txtHome.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtHome.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtHome.WaterMarkText = "Opcional"
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEmail.ArrowPersonalized = False
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()
        Me.InitializeComponentPart10()
        Me.InitializeComponentPart11()
        Me.InitializeComponentPart12()
    End Sub

End Class
