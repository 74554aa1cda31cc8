Partial Class frmEntradas
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradas))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.TabEntradas = New System.Windows.Forms.TabControl()
        Me.TabRelacao = New System.Windows.Forms.TabPage()
        Me.lblMensagemProduto2 = New System.Windows.Forms.Button()
        Me.Pb2 = New Solar.Core.ProgressbarWithPercentage()
        Me.txtEFisico = New Solar.Core.SolarTextBox_()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtEFiscal = New Solar.Core.SolarTextBox_()
        Me.txtObsDiversas = New Solar.Core.SolarTextBox_()
        Me.dgvProdutos2 = New System.Windows.Forms.DataGridView()
        Me.CProd2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProd2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UN2 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qCom1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vProd2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFOP2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnLimparCX = New System.Windows.Forms.Button()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.txtResponsavel = New Solar.Core.SolarTextBox_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSaldo = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtDevolucao = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtTotalGeral = New System.Windows.Forms.TextBox()
        Me.dgEntradas = New System.Windows.Forms.DataGridView()
        Me.DMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fornecedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Operacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NResp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Devol = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.NCLifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Imprimir = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.xml = New System.Windows.Forms.DataGridViewImageColumn()
        Me.CCoi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCoi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CGC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mdfe = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CHVNFE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboFiltrarPor = New Solar.Core.SolarComboBox_()
        Me.cboCOi = New Solar.Core.SolarTextBox_()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.txtVNF = New Solar.Core.SolarTextBox_()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.txtOperacao = New Solar.Core.SolarTextBox_()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtOrigemNF = New Solar.Core.SolarTextBox_()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCHaveNF = New Solar.Core.SolarTextBox_()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSNF = New Solar.Core.SolarTextBox_()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNNF = New Solar.Core.SolarTextBox_()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCCLiforNF = New Solar.Core.SolarTextBox_()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape41 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabDados = New System.Windows.Forms.TabPage()
        Me.btnAttChave = New Solar.Core.SolarUIButtonRodape()
        Me.txtChaveEditar = New Solar.Core.SolarTextBox_()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.txtGuiaGNRE = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.cbtTpGNRE = New Solar.Core.SolarComboBox_()
        Me.txtNCM = New Solar.Core.SolarTextBox_()
        Me.txtCest = New Solar.Core.SolarTextBox_()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.cboUFGNRE = New Solar.Core.SolarComboBox_()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.dtPagGNRE = New Solar.Core.SolarDataPicker_()
        Me.dtVenciGNRE = New Solar.Core.SolarDataPicker_()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.lblProdutosVenda = New System.Windows.Forms.Button()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.lblPosicao = New System.Windows.Forms.Label()
        Me.txtCMC_ = New Solar.Core.SolarTextBox_()
        Me.txtUCompra_ = New Solar.Core.SolarTextBox_()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtFISICO = New Solar.Core.SolarTextBox_()
        Me.txtFISCAL = New Solar.Core.SolarTextBox_()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtvICMSST2 = New Solar.Core.SolarTextBox_()
        Me.txtvBC_IPI = New Solar.Core.SolarTextBox_()
        Me.txtpIPI = New Solar.Core.SolarTextBox_()
        Me.txtvIPI = New Solar.Core.SolarTextBox_()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtVTotProd = New Solar.Core.SolarTextBox_()
        Me.txtCST = New Solar.Core.SolarTextBox_()
        Me.txtCFOP = New Solar.Core.SolarTextBox_()
        Me.txtPBCICms = New Solar.Core.SolarTextBox_()
        Me.txtvBC = New Solar.Core.SolarTextBox_()
        Me.txtpICMS = New Solar.Core.SolarTextBox_()
        Me.txtvICMS = New Solar.Core.SolarTextBox_()
        Me.txtvBCST = New Solar.Core.SolarTextBox_()
        Me.txtpICMSST = New Solar.Core.SolarTextBox_()
        Me.txtvICMSST = New Solar.Core.SolarTextBox_()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.cboPIS = New Solar.Core.SolarComboBox_()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkFinanceiro = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtvICMSSTT2 = New Solar.Core.SolarTextBox_()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtvDescT = New Solar.Core.SolarTextBox_()
        Me.txtvFreteT = New Solar.Core.SolarTextBox_()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtvOutroT = New Solar.Core.SolarTextBox_()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtvBCT = New Solar.Core.SolarTextBox_()
        Me.txtvICMST = New Solar.Core.SolarTextBox_()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtvBC_IPIT = New Solar.Core.SolarTextBox_()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtvIPIT = New Solar.Core.SolarTextBox_()
        Me.txtvBCSTT = New Solar.Core.SolarTextBox_()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtvICMSSTT = New Solar.Core.SolarTextBox_()
        Me.txtvFreteT2 = New Solar.Core.SolarTextBox_()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtvSegT = New Solar.Core.SolarTextBox_()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtVTotal = New Solar.Core.SolarTextBox_()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtvFrete2 = New Solar.Core.SolarTextBox_()
        Me.txtvOutro = New Solar.Core.SolarTextBox_()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.dasdsa = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtvFrete = New Solar.Core.SolarTextBox_()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtvDesc = New Solar.Core.SolarTextBox_()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtvUnCOM = New Solar.Core.SolarTextBox_()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtQuant = New Solar.Core.SolarTextBox_()
        Me.txtUN2 = New Solar.Core.SolarComboBox_()
        Me.txtQEmb = New Solar.Core.SolarTextBox_()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtNProd = New Solar.Core.SolarTextBox_()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtRef = New Solar.Core.SolarTextBox_()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtCProd = New Solar.Core.SolarTextBox_()
        Me.txtTprod = New Solar.Core.SolarTextBox_()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboTipo = New Solar.Core.SolarComboBox_()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSerie = New Solar.Core.SolarTextBox_()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.dgvProdutos = New System.Windows.Forms.DataGridView()
        Me.CProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UN = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.QEmb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qCOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUnCom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.deletar = New System.Windows.Forms.DataGridViewImageColumn()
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
        Me.IDE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CUSTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LUCRO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEDERAIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescANP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fabrica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AlterarQQEmb = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.picInfoCliente = New System.Windows.Forms.PictureBox()
        Me.picInfoCoi = New System.Windows.Forms.PictureBox()
        Me.SolarUIButtonRodape6 = New Solar.Core.SolarUIButtonRodape()
        Me.btnAddGuiaST = New Solar.Core.SolarUIButtonRodape()
        Me.SolarLabel66 = New Solar.Core.SolarLabel()
        Me.SolarLabel64 = New Solar.Core.SolarLabel()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.SolarLabel30 = New Solar.Core.SolarLabel()
        Me.dtEmis = New Solar.Core.SolarDataPicker_()
        Me.dtMov = New Solar.Core.SolarDataPicker_()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape4 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape5 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape3 = New Solar.Core.SolarUIButtonRodape()
        Me.TabAnexos = New System.Windows.Forms.TabPage()
        Me.lblMensagemScanner = New System.Windows.Forms.Button()
        Me.dgvScanner = New System.Windows.Forms.DataGridView()
        Me.Nota = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CliforAnexo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DOCAnexos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ORIGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Caminho = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DMovAnexos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoAnexo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Abrir = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.txtDocAnexo = New Solar.Core.SolarTextBox_()
        Me.cboTipoAnexo = New Solar.Core.SolarComboBox_()
        Me.txtCCliforAnexo = New Solar.Core.SolarTextBox_()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.dtFimAnexo = New Solar.Core.SolarDataPicker_()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.dtInicioAnexo = New Solar.Core.SolarDataPicker_()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnDigitalizar = New System.Windows.Forms.Button()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtNFAnexo = New Solar.Core.SolarTextBox_()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabFrete = New System.Windows.Forms.TabPage()
        Me.lblMensagemFfrete = New System.Windows.Forms.Button()
        Me.dgFretes = New System.Windows.Forms.DataGridView()
        Me.idfrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONHFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTRANSFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NTransFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ORIGEMFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEMISFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VALORFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ORIGEM2Frete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DCONVFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FIMFrete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ConverterFrete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.deletarFrete = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.pb3 = New Solar.Core.ProgressbarWithPercentage()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtTotalFretesSelecionados = New Solar.Core.SolarTextBox_()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtSomaFretesTotal = New Solar.Core.SolarTextBox_()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtFreteConvertidos = New Solar.Core.SolarTextBox_()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txtFretePendentes = New Solar.Core.SolarTextBox_()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.SolarTextBox1 = New Solar.Core.SolarTextBox_()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.SolarDataPicker_2 = New Solar.Core.SolarDataPicker_()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.SolarDataPicker_1 = New Solar.Core.SolarDataPicker_()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtBoleto = New Solar.Core.SolarTextBox_()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.SolarComboBox_1 = New Solar.Core.SolarComboBox_()
        Me.txtCriterio = New Solar.Core.SolarTextBox_()
        Me.optConvertidos = New System.Windows.Forms.RadioButton()
        Me.optPendentes = New System.Windows.Forms.RadioButton()
        Me.optTodos = New System.Windows.Forms.RadioButton()
        Me.dtFinFrete = New Solar.Core.SolarDataPicker_()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.dtInicioFrete = New Solar.Core.SolarDataPicker_()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblAmbiente = New System.Windows.Forms.Label()
        Me.picCalc1 = New System.Windows.Forms.PictureBox()
        Me.btnCalcularPreco = New System.Windows.Forms.Button()
        Me.btnTransportador = New System.Windows.Forms.Button()
        Me.btnPbs = New System.Windows.Forms.Button()
        Me.btnParcelamento = New System.Windows.Forms.Button()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.lblTipoEmissao = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.bwMakePdf = New System.ComponentModel.BackgroundWorker()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblRegistrosEncontrados = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Pb = New Solar.Core.ProgressbarWithPercentage()
        Me.lblContaGerencial = New System.Windows.Forms.Label()
        Me.TabEntradas.SuspendLayout()
        Me.TabRelacao.SuspendLayout()
        CType(Me.dgvProdutos2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgEntradas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDados.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfoCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnexos.SuspendLayout()
        CType(Me.dgvScanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabFrete.SuspendLayout()
        CType(Me.dgFretes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picCalc1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label3.Location = New System.Drawing.Point(1020, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(4, 698)
        Me.Label3.TabIndex = 78191
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 698)
        Me.lblLeft.TabIndex = 78190
        '
        'TabEntradas
        '
        Me.TabEntradas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabEntradas.Controls.Add(Me.TabRelacao)
        Me.TabEntradas.Controls.Add(Me.TabDados)
        Me.TabEntradas.Controls.Add(Me.TabAnexos)
        Me.TabEntradas.Controls.Add(Me.TabFrete)
        Me.TabEntradas.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.TabEntradas.ImageList = Me.ImageList1
        Me.TabEntradas.Location = New System.Drawing.Point(7, 43)
        Me.TabEntradas.Multiline = True
        Me.TabEntradas.Name = "TabEntradas"
        Me.TabEntradas.SelectedIndex = 0
        Me.TabEntradas.Size = New System.Drawing.Size(1011, 650)
        Me.TabEntradas.TabIndex = 78192
        '
        'TabRelacao
        '
        Me.TabRelacao.Controls.Add(Me.lblMensagemProduto2)
        Me.TabRelacao.Controls.Add(Me.Pb2)
        Me.TabRelacao.Controls.Add(Me.txtEFisico)
        Me.TabRelacao.Controls.Add(Me.Label90)
        Me.TabRelacao.Controls.Add(Me.Label91)
        Me.TabRelacao.Controls.Add(Me.txtEFiscal)
        Me.TabRelacao.Controls.Add(Me.txtObsDiversas)
        Me.TabRelacao.Controls.Add(Me.dgvProdutos2)
        Me.TabRelacao.Controls.Add(Me.btnLimparCX)
        Me.TabRelacao.Controls.Add(Me.lblMensagem)
        Me.TabRelacao.Controls.Add(Me.txtResponsavel)
        Me.TabRelacao.Controls.Add(Me.Label8)
        Me.TabRelacao.Controls.Add(Me.Label7)
        Me.TabRelacao.Controls.Add(Me.txtSaldo)
        Me.TabRelacao.Controls.Add(Me.Label32)
        Me.TabRelacao.Controls.Add(Me.txtDevolucao)
        Me.TabRelacao.Controls.Add(Me.Label33)
        Me.TabRelacao.Controls.Add(Me.txtTotalGeral)
        Me.TabRelacao.Controls.Add(Me.dgEntradas)
        Me.TabRelacao.Controls.Add(Me.Panel1)
        Me.TabRelacao.Controls.Add(Me.ShapeContainer2)
        Me.TabRelacao.ImageIndex = 0
        Me.TabRelacao.Location = New System.Drawing.Point(4, 39)
        Me.TabRelacao.Name = "TabRelacao"
        Me.TabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRelacao.Size = New System.Drawing.Size(1003, 607)
        Me.TabRelacao.TabIndex = 0
        Me.TabRelacao.Text = "Relação de Entradas"
        Me.TabRelacao.UseVisualStyleBackColor = True
        '
        'lblMensagemProduto2
        '
        Me.lblMensagemProduto2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemProduto2.BackColor = System.Drawing.Color.White
        Me.lblMensagemProduto2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemProduto2.FlatAppearance.BorderSize = 0
        Me.lblMensagemProduto2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemProduto2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemProduto2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemProduto2.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemProduto2.Image = CType(resources.GetObject("lblMensagemProduto2.Image"), System.Drawing.Image)
        Me.lblMensagemProduto2.Location = New System.Drawing.Point(55, 400)
        Me.lblMensagemProduto2.Name = "lblMensagemProduto2"
        Me.lblMensagemProduto2.Size = New System.Drawing.Size(871, 132)
        Me.lblMensagemProduto2.TabIndex = 78413
        Me.lblMensagemProduto2.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemProduto2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemProduto2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemProduto2.UseVisualStyleBackColor = False
        Me.lblMensagemProduto2.Visible = False
        '
        'Pb2
        '
        Me.Pb2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pb2.Location = New System.Drawing.Point(402, 557)
        Me.Pb2.Name = "Pb2"
        Me.Pb2.OverlayTextColor = System.Drawing.Color.Black
        Me.Pb2.Percentage = 0R
        Me.Pb2.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pb2.Size = New System.Drawing.Size(597, 46)
        Me.Pb2.Step = 1
        Me.Pb2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pb2.TabIndex = 78392
        Me.Pb2.TextColor = System.Drawing.Color.DimGray
        Me.Pb2.Visible = False
        '
        'txtEFisico
        '
        Me.txtEFisico.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtEFisico.ArrowColor = System.Drawing.Color.Yellow
        Me.txtEFisico.ArrowPersonalized = False
        Me.txtEFisico.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtEFisico.BackColor = System.Drawing.Color.YellowGreen
        Me.txtEFisico.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtEFisico.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEFisico.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEFisico.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtEFisico.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtEFisico.Location = New System.Drawing.Point(402, 576)
        Me.txtEFisico.MaxLength = 888888
        Me.txtEFisico.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtEFisico.MEUDecimais = 2
        Me.txtEFisico.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEFisico.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEFisico.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEFisico.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtEFisico.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtEFisico.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico_Neg
        Me.txtEFisico.Name = "txtEFisico"
        Me.txtEFisico.PassaFoco = Nothing
        Me.txtEFisico.Size = New System.Drawing.Size(99, 25)
        Me.txtEFisico.SizeHeight = 25
        Me.txtEFisico.TabIndex = 78416
        Me.txtEFisico.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtEFisico, "Valor da Base de Cálculo de ICMS - ST da NF")
        Me.txtEFisico.UF = Nothing
        Me.txtEFisico.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtEFisico.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.SomenteLeitura
        Me.txtEFisico.WaterMarkText = "0,00"
        '
        'Label90
        '
        Me.Label90.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label90.BackColor = System.Drawing.Color.SteelBlue
        Me.Label90.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.White
        Me.Label90.Location = New System.Drawing.Point(402, 558)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(99, 14)
        Me.Label90.TabIndex = 78415
        Me.Label90.Text = "FÍSICO"
        '
        'Label91
        '
        Me.Label91.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label91.BackColor = System.Drawing.Color.SteelBlue
        Me.Label91.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.White
        Me.Label91.Location = New System.Drawing.Point(507, 558)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(99, 14)
        Me.Label91.TabIndex = 78417
        Me.Label91.Text = "FISCAL"
        '
        'txtEFiscal
        '
        Me.txtEFiscal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtEFiscal.ArrowColor = System.Drawing.Color.Yellow
        Me.txtEFiscal.ArrowPersonalized = False
        Me.txtEFiscal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtEFiscal.BackColor = System.Drawing.Color.YellowGreen
        Me.txtEFiscal.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtEFiscal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEFiscal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEFiscal.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtEFiscal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtEFiscal.Location = New System.Drawing.Point(507, 576)
        Me.txtEFiscal.MaxLength = 888888
        Me.txtEFiscal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtEFiscal.MEUDecimais = 2
        Me.txtEFiscal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEFiscal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEFiscal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEFiscal.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtEFiscal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtEFiscal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico_Neg
        Me.txtEFiscal.Name = "txtEFiscal"
        Me.txtEFiscal.PassaFoco = Nothing
        Me.txtEFiscal.Size = New System.Drawing.Size(99, 25)
        Me.txtEFiscal.SizeHeight = 25
        Me.txtEFiscal.TabIndex = 78418
        Me.txtEFiscal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtEFiscal, "Valor Total do ICMS - ST da NF")
        Me.txtEFiscal.UF = Nothing
        Me.txtEFiscal.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtEFiscal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.SomenteLeitura
        Me.txtEFiscal.WaterMarkText = "0,00"
        '
        'txtObsDiversas
        '
        Me.txtObsDiversas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObsDiversas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObsDiversas.ArrowPersonalized = False
        Me.txtObsDiversas.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtObsDiversas.BackColor = System.Drawing.SystemColors.Window
        Me.txtObsDiversas.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtObsDiversas.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObsDiversas.Enabled = False
        Me.txtObsDiversas.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObsDiversas.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObsDiversas.Location = New System.Drawing.Point(612, 557)
        Me.txtObsDiversas.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtObsDiversas.MEUDecimais = 2
        Me.txtObsDiversas.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObsDiversas.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObsDiversas.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObsDiversas.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtObsDiversas.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObsDiversas.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa_Neg
        Me.txtObsDiversas.Multiline = True
        Me.txtObsDiversas.Name = "txtObsDiversas"
        Me.txtObsDiversas.PassaFoco = Nothing
        Me.txtObsDiversas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObsDiversas.Size = New System.Drawing.Size(388, 46)
        Me.txtObsDiversas.SizeHeight = 25
        Me.txtObsDiversas.TabIndex = 78414
        Me.txtObsDiversas.UF = Nothing
        Me.txtObsDiversas.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtObsDiversas.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.SomenteLeitura
        Me.txtObsDiversas.WaterMarkText = "Opcional"
        '
        'dgvProdutos2
        '
        Me.dgvProdutos2.AllowUserToAddRows = False
        Me.dgvProdutos2.AllowUserToDeleteRows = False
        Me.dgvProdutos2.AllowUserToResizeRows = False
        Me.dgvProdutos2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvProdutos2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvProdutos2.BackgroundColor = System.Drawing.Color.White
        Me.dgvProdutos2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvProdutos2.ColumnHeadersHeight = 41
        Me.dgvProdutos2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CProd2, Me.Ref2, Me.NProd2, Me.UN2, Me.DataGridViewTextBoxColumn4, Me.qCom1, Me.vUn1, Me.vProd2, Me.CST2, Me.CFOP2})
        Me.dgvProdutos2.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProdutos2.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgvProdutos2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvProdutos2.EnableHeadersVisualStyles = False
        Me.dgvProdutos2.GridColor = System.Drawing.Color.White
        Me.dgvProdutos2.Location = New System.Drawing.Point(3, 350)
        Me.dgvProdutos2.Name = "dgvProdutos2"
        Me.dgvProdutos2.ReadOnly = True
        Me.dgvProdutos2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos2.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvProdutos2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvProdutos2.Size = New System.Drawing.Size(997, 202)
        Me.dgvProdutos2.TabIndex = 78412
        '
        'CProd2
        '
        Me.CProd2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProd2.DataPropertyName = "CProd"
        DataGridViewCellStyle14.Format = "00000"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.CProd2.DefaultCellStyle = DataGridViewCellStyle14
        Me.CProd2.HeaderText = "Código"
        Me.CProd2.Name = "CProd2"
        Me.CProd2.ReadOnly = True
        Me.CProd2.Width = 80
        '
        'Ref2
        '
        Me.Ref2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ref2.DataPropertyName = "Ref"
        Me.Ref2.HeaderText = "Referência"
        Me.Ref2.Name = "Ref2"
        Me.Ref2.ReadOnly = True
        '
        'NProd2
        '
        Me.NProd2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NProd2.DataPropertyName = "NProd"
        Me.NProd2.HeaderText = "Descrição do Produto"
        Me.NProd2.Name = "NProd2"
        Me.NProd2.ReadOnly = True
        '
        'UN2
        '
        Me.UN2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UN2.DataPropertyName = "UN"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UN2.DefaultCellStyle = DataGridViewCellStyle15
        Me.UN2.HeaderText = "UN"
        Me.UN2.Items.AddRange(New Object() {"PC", "UN", "CX", "KG", "MT", "SC", "BD", "CT", "EL", "FD", "GL", "JG", "KM", "KT", "LT", "BR", "TB", "CJ", "CE", "TN", "ML", "GR", "M3", "PT", "CM", "M2", "FR", "DS", "MIL", "BO", "ST", "HR"})
        Me.UN2.Name = "UN2"
        Me.UN2.ReadOnly = True
        Me.UN2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UN2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UN2.ToolTipText = "Unidade de Medida"
        Me.UN2.Visible = False
        Me.UN2.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "QEmb"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "1,00"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn4.HeaderText = "Q.Emb"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.ToolTipText = "Quantidade por Embalagem"
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'qCom1
        '
        Me.qCom1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.qCom1.DataPropertyName = "Quant"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N4"
        DataGridViewCellStyle2.NullValue = "0"
        Me.qCom1.DefaultCellStyle = DataGridViewCellStyle2
        Me.qCom1.HeaderText = "Quantidade"
        Me.qCom1.Name = "qCom1"
        Me.qCom1.ReadOnly = True
        '
        'vUn1
        '
        Me.vUn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vUn1.DataPropertyName = "vUn1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N10"
        DataGridViewCellStyle3.NullValue = "0"
        Me.vUn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.vUn1.HeaderText = "Valor"
        Me.vUn1.Name = "vUn1"
        Me.vUn1.ReadOnly = True
        Me.vUn1.ToolTipText = "Informar o valor unitário de comercialização do produto"
        Me.vUn1.Width = 120
        '
        'vProd2
        '
        Me.vProd2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vProd2.DataPropertyName = "vTot"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.vProd2.DefaultCellStyle = DataGridViewCellStyle4
        Me.vProd2.HeaderText = "Total"
        Me.vProd2.Name = "vProd2"
        Me.vProd2.ReadOnly = True
        Me.vProd2.Width = 120
        '
        'CST2
        '
        Me.CST2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CST2.DataPropertyName = "CST"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "000"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.CST2.DefaultCellStyle = DataGridViewCellStyle5
        Me.CST2.HeaderText = "CST"
        Me.CST2.Name = "CST2"
        Me.CST2.ReadOnly = True
        Me.CST2.Visible = False
        Me.CST2.Width = 60
        '
        'CFOP2
        '
        Me.CFOP2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CFOP2.DataPropertyName = "CFOP"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "0000"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.CFOP2.DefaultCellStyle = DataGridViewCellStyle6
        Me.CFOP2.HeaderText = "CFOP"
        Me.CFOP2.Name = "CFOP2"
        Me.CFOP2.ReadOnly = True
        Me.CFOP2.Visible = False
        Me.CFOP2.Width = 60
        '
        'btnLimparCX
        '
        Me.btnLimparCX.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLimparCX.BackColor = System.Drawing.Color.Red
        Me.btnLimparCX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimparCX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimparCX.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimparCX.ForeColor = System.Drawing.Color.White
        Me.btnLimparCX.Image = My.Resources.Resources.vassouraBranco32
        Me.btnLimparCX.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLimparCX.Location = New System.Drawing.Point(778, 227)
        Me.btnLimparCX.Name = "btnLimparCX"
        Me.btnLimparCX.Size = New System.Drawing.Size(167, 45)
        Me.btnLimparCX.TabIndex = 8
        Me.btnLimparCX.Text = "Limpar Filtros"
        Me.btnLimparCX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLimparCX.UseVisualStyleBackColor = False
        Me.btnLimparCX.Visible = False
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
        Me.lblMensagem.Location = New System.Drawing.Point(62, 171)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(871, 132)
        Me.lblMensagem.TabIndex = 78022
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'txtResponsavel
        '
        Me.txtResponsavel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResponsavel.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtResponsavel.ArrowPersonalized = False
        Me.txtResponsavel.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtResponsavel.BackColor = System.Drawing.Color.Snow
        Me.txtResponsavel.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtResponsavel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResponsavel.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtResponsavel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtResponsavel.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtResponsavel.Location = New System.Drawing.Point(951, 245)
        Me.txtResponsavel.MaxLength = 888888
        Me.txtResponsavel.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtResponsavel.MEUDecimais = 2
        Me.txtResponsavel.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtResponsavel.MEULostFocusColor = System.Drawing.Color.White
        Me.txtResponsavel.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NaoAplicado
        Me.txtResponsavel.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtResponsavel.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtResponsavel.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfabetico_Normal
        Me.txtResponsavel.Name = "txtResponsavel"
        Me.txtResponsavel.PassaFoco = Me.dtInicio
        Me.txtResponsavel.Size = New System.Drawing.Size(143, 25)
        Me.txtResponsavel.SizeHeight = 25
        Me.txtResponsavel.TabIndex = 78281
        Me.txtResponsavel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtResponsavel.UF = Nothing
        Me.txtResponsavel.Visible = False
        Me.txtResponsavel.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtResponsavel.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.SomenteLeitura
        Me.txtResponsavel.WaterMarkText = "Responsável"
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
    End Sub

End Class
