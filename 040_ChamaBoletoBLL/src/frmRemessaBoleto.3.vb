Partial Public Class frmRemessaBoleto
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRemessaBoleto))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkCobranca = New System.Windows.Forms.CheckBox()
        Me.chkSemRemessa = New System.Windows.Forms.CheckBox()
        Me.chkCaixa = New System.Windows.Forms.CheckBox()
        Me.chkValorLiquido = New System.Windows.Forms.CheckBox()
        Me.chkApenas28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.btnLiquidar = New System.Windows.Forms.Button()
        Me.txtUltimaRemessa = New Solar.Core.SolarTextBox_()
        Me.txtMora = New Solar.Core.SolarTextBox_()
        Me.txtJuros = New Solar.Core.SolarTextBox_()
        Me.txtDias = New Solar.Core.SolarTextBox_()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.SolarTextBox1 = New Solar.Core.SolarTextBox_()
        Me.SolarTextBox3 = New Solar.Core.SolarTextBox_()
        Me.SolarTextBox2 = New Solar.Core.SolarTextBox_()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.txtAgrup = New Solar.Core.SolarTextBox_()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.tabmanutencao = New System.Windows.Forms.TabControl()
        Me.tabRemessa = New System.Windows.Forms.TabPage()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optEmis = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.optMov = New System.Windows.Forms.RadioButton()
        Me.optVenc = New System.Windows.Forms.RadioButton()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lblMensagem1 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgbancos = New System.Windows.Forms.DataGridView()
        Me.CBco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NBco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Agencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.digAg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.digCC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Correntista = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Printer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCorrentista = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Carteira = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.seqBanco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PostoCop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.seqLocal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCobranca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCarteira = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Filler1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Filler2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EscolhaBco = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.KachClazz1 = New System.Windows.Forms.Label()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtVC = New Solar.Core.SolarTextBox_()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTotal = New Solar.Core.SolarTextBox_()
        Me.txtSelecionado = New Solar.Core.SolarTextBox_()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dvDocumentos = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVenc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Escolha = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COutro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.temnoarquivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.tabRetorno = New System.Windows.Forms.TabPage()
        Me.lblMensagem2 = New System.Windows.Forms.Button()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtBaixaLiquido = New Solar.Core.SolarTextBox_()
        Me.lblbaixaLiquido = New System.Windows.Forms.Label()
        Me.txtBaixaSelecionado = New Solar.Core.SolarTextBox_()
        Me.lblBaixaSelecionado = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkLimpar = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTaxas = New Solar.Core.SolarTextBox_()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtRecebido = New Solar.Core.SolarTextBox_()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.dvRetorno = New System.Windows.Forms.DataGridView()
        Me.Liquidar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.NossoNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SeuNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pessoa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tarifa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Credito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Motivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Baixar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Banco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TemAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CPFCNPJPagador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idCClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NNUMERO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVencAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Forma = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Pb = New Solar.Core.ProgressbarWithPercentage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picFluxo = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabmanutencao.SuspendLayout()
        Me.tabRemessa.SuspendLayout()
        Me.NsGroupBox2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgbancos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRetorno.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        CType(Me.dvRetorno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel3.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFluxo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkCobranca
        '
        Me.chkCobranca.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCobranca.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCobranca.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkCobranca.Location = New System.Drawing.Point(659, 235)
        Me.chkCobranca.Name = "chkCobranca"
        Me.chkCobranca.Size = New System.Drawing.Size(178, 17)
        Me.chkCobranca.TabIndex = 78177
        Me.chkCobranca.Text = "Endereço de Cobrança"
        Me.ToolTip1.SetToolTip(Me.chkCobranca, "Se marcada esta opção o sistema irá utilizar o Endereço de Correspondência da pess" &
        "oa para emissão deste boleto." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Caso não tenha endereço de cobrança o sistema utilizará o endereç" &
        "o normal do cadastro.")
        '
        'chkSemRemessa
        '
        Me.chkSemRemessa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSemRemessa.Checked = True
        Me.chkSemRemessa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSemRemessa.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkSemRemessa.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkSemRemessa.Location = New System.Drawing.Point(843, 235)
        Me.chkSemRemessa.Name = "chkSemRemessa"
        Me.chkSemRemessa.Size = New System.Drawing.Size(100, 17)
        Me.chkSemRemessa.TabIndex = 78161
        Me.chkSemRemessa.Text = "Sem Remessa"
        Me.ToolTip1.SetToolTip(Me.chkSemRemessa, "Filtrar apenas os títulos que ainda não tenham sido gerados remessa.")
        '
        'chkCaixa
        '
        Me.chkCaixa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCaixa.Checked = True
        Me.chkCaixa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCaixa.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCaixa.ForeColor = System.Drawing.Color.Red
        Me.chkCaixa.Location = New System.Drawing.Point(811, 41)
        Me.chkCaixa.Name = "chkCaixa"
        Me.chkCaixa.Size = New System.Drawing.Size(126, 22)
        Me.chkCaixa.TabIndex = 78170
        Me.chkCaixa.Text = "Gerar Caixa"
        Me.chkCaixa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkCaixa, "Grava no Controle de Caixa o Recebimento por meio da Baixa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Em caso de Dúvidas contacte o Suporte" &
        " para melhor entendimento")
        Me.chkCaixa.Visible = False
        '
        'chkValorLiquido
        '
        Me.chkValorLiquido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkValorLiquido.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkValorLiquido.Location = New System.Drawing.Point(518, 26)
        Me.chkValorLiquido.Name = "chkValorLiquido"
        Me.chkValorLiquido.Size = New System.Drawing.Size(138, 17)
        Me.chkValorLiquido.TabIndex = 78165
        Me.chkValorLiquido.Text = "Baixar Valor Líquido ?"
        Me.ToolTip1.SetToolTip(Me.chkValorLiquido, resources.GetString("chkValorLiquido.ToolTip"))
        Me.chkValorLiquido.Visible = False
        '
        'chkApenas28
        '
        Me.chkApenas28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkApenas28.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkApenas28.Location = New System.Drawing.Point(657, 26)
        Me.chkApenas28.Name = "chkApenas28"
        Me.chkApenas28.Size = New System.Drawing.Size(148, 17)
        Me.chkApenas28.TabIndex = 78163
        Me.chkApenas28.Text = "Impedir 6, manter 28 ?"
        Me.ToolTip1.SetToolTip(Me.chkApenas28, resources.GetString("chkApenas28.ToolTip"))
        Me.chkApenas28.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.CheckBox1.Location = New System.Drawing.Point(792, 297)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(149, 17)
        Me.CheckBox1.TabIndex = 78178
        Me.CheckBox1.Text = "Marcar / Desmarcar"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "Clique para marcar ou desmarcar TODOS.")
        Me.CheckBox1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Green
        Me.Panel1.Location = New System.Drawing.Point(909, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(14, 16)
        Me.Panel1.TabIndex = 78174
        Me.ToolTip1.SetToolTip(Me.Panel1, "Se no Grid a linha NOSSO NÚMERO após a leitura do retorno estiver VERDE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Significa que : O Ret" &
        "orno do Banco Foi encontrado em seu contas à Receber" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "com o número idêntico ao que veio no arquivo.")
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel3.Location = New System.Drawing.Point(929, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(14, 16)
        Me.Panel3.TabIndex = 78176
        Me.ToolTip1.SetToolTip(Me.Panel3, resources.GetString("Panel3.ToolTip"))
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = My.Resources.Resources.filtro128preto
        Me.PictureBox3.Location = New System.Drawing.Point(908, 69)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(27, 20)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 78173
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Desconectar do Usuário Logado")
        Me.PictureBox3.Visible = False
        '
        'btnLiquidar
        '
        Me.btnLiquidar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLiquidar.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnLiquidar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLiquidar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLiquidar.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnLiquidar.ForeColor = System.Drawing.Color.White
        Me.btnLiquidar.Image = My.Resources.Resources.liquidarContabranco32
        Me.btnLiquidar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLiquidar.Location = New System.Drawing.Point(6, 29)
        Me.btnLiquidar.Name = "btnLiquidar"
        Me.btnLiquidar.Size = New System.Drawing.Size(506, 56)
        Me.btnLiquidar.TabIndex = 78164
        Me.btnLiquidar.Text = "Clique neste botão para efetuar as Baixas dos Títulos Recebidos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apenas Títulos Liquidados"
        Me.btnLiquidar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnLiquidar, "Só é possível efetuar baixas caso o Sistema Localize as Contas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lançadas no Contas à Receber, Esta i" &
        "dentificação se faz pelo campo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nosso Número do Boleto.")
        Me.btnLiquidar.UseVisualStyleBackColor = False
        '
        'txtUltimaRemessa
        '
        Me.txtUltimaRemessa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUltimaRemessa.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUltimaRemessa.ArrowPersonalized = False
        Me.txtUltimaRemessa.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.txtUltimaRemessa.BackColor = System.Drawing.SystemColors.Window
        Me.txtUltimaRemessa.BorderColor = System.Drawing.Color.Blue
        Me.txtUltimaRemessa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUltimaRemessa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUltimaRemessa.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUltimaRemessa.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtUltimaRemessa.Location = New System.Drawing.Point(300, 6)
        Me.txtUltimaRemessa.MaxLength = 888888
        Me.txtUltimaRemessa.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueada
        Me.txtUltimaRemessa.MEUDecimais = 2
        Me.txtUltimaRemessa.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUltimaRemessa.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUltimaRemessa.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Obrigatório
        Me.txtUltimaRemessa.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtUltimaRemessa.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtUltimaRemessa.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoMaiusculo
        Me.txtUltimaRemessa.Name = "txtUltimaRemessa"
        Me.txtUltimaRemessa.PassaFoco = Nothing
        Me.txtUltimaRemessa.Size = New System.Drawing.Size(73, 25)
        Me.txtUltimaRemessa.SizeHeight = 25
        Me.txtUltimaRemessa.TabIndex = 78169
        Me.txtUltimaRemessa.Text = "0"
        Me.txtUltimaRemessa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtUltimaRemessa, "Ultima Remessa Enviada do Banco Seleconado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dica." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "S" &
        "e você DIGITAR um valor neste campo e pressionar ENTER o sistema " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ATUALIZARÁ o valor da ultima remessa com" &
        "o sendo o digitado neste campo.")
        Me.txtUltimaRemessa.UF = Nothing
        Me.txtUltimaRemessa.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtUltimaRemessa.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.txtUltimaRemessa.WaterMarkText = "0,00"
        '
        'txtMora
        '
        Me.txtMora.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMora.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMora.ArrowPersonalized = False
        Me.txtMora.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.txtMora.BackColor = System.Drawing.SystemColors.Window
        Me.txtMora.BorderColor = System.Drawing.Color.Teal
        Me.txtMora.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMora.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMora.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMora.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtMora.Location = New System.Drawing.Point(464, 6)
        Me.txtMora.MaxLength = 888888
        Me.txtMora.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueada
        Me.txtMora.MEUDecimais = 2
        Me.txtMora.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMora.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMora.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Obrigatório
        Me.txtMora.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtMora.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtMora.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtMora.Name = "txtMora"
        Me.txtMora.PassaFoco = Me.txtJuros
        Me.txtMora.Size = New System.Drawing.Size(73, 25)
        Me.txtMora.SizeHeight = 25
        Me.txtMora.TabIndex = 78167
        Me.txtMora.Text = "0,00"
        Me.txtMora.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMora, "Coloque a Taxa de Multa em % (percentual ) que deverá ser cobrada se o título for" &
        " pago com depois do vencimento." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chave de Configuração 302")
        Me.txtMora.UF = Nothing
        Me.txtMora.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtMora.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.txtMora.WaterMarkText = "0,00"
        '
        'txtJuros
        '
        Me.txtJuros.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJuros.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtJuros.ArrowPersonalized = False
        Me.txtJuros.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.txtJuros.BackColor = System.Drawing.SystemColors.Window
        Me.txtJuros.BorderColor = System.Drawing.Color.Maroon
        Me.txtJuros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJuros.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtJuros.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtJuros.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtJuros.Location = New System.Drawing.Point(641, 6)
        Me.txtJuros.MaxLength = 888888
        Me.txtJuros.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueada
        Me.txtJuros.MEUDecimais = 2
        Me.txtJuros.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtJuros.MEULostFocusColor = System.Drawing.Color.White
        Me.txtJuros.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Obrigatório
        Me.txtJuros.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtJuros.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtJuros.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtJuros.Name = "txtJuros"
        Me.txtJuros.PassaFoco = Nothing
        Me.txtJuros.Size = New System.Drawing.Size(78, 25)
        Me.txtJuros.SizeHeight = 25
        Me.txtJuros.TabIndex = 78163
        Me.txtJuros.Text = "0,00"
        Me.txtJuros.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtJuros, "Valor do Juros que deverá ser cobrado por dia após o vencimento." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chave de Configuração 334")
        Me.txtJuros.UF = Nothing
        Me.txtJuros.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtJuros.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.txtJuros.WaterMarkText = "0,00"
        '
        'txtDias
        '
        Me.txtDias.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDias.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDias.ArrowPersonalized = False
        Me.txtDias.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.txtDias.BackColor = System.Drawing.SystemColors.Window
        Me.txtDias.BorderColor = System.Drawing.Color.Maroon
        Me.txtDias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDias.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDias.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDias.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDias.Location = New System.Drawing.Point(863, 6)
        Me.txtDias.MaxLength = 888888
        Me.txtDias.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueada
        Me.txtDias.MEUDecimais = 2
        Me.txtDias.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDias.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDias.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Obrigatório
        Me.txtDias.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDias.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDias.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoMaiusculo
        Me.txtDias.Name = "txtDias"
        Me.txtDias.PassaFoco = Nothing
        Me.txtDias.Size = New System.Drawing.Size(78, 25)
        Me.txtDias.SizeHeight = 25
        Me.txtDias.TabIndex = 78165
        Me.txtDias.Text = "0"
        Me.txtDias.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDias, "Dias para protesto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Informar aqui os dias para protesto LEVA o título a prote" &
        "sto passado a QUANTIDADE de dias que foi estipulada neste campo")
        Me.txtDias.UF = Nothing
        Me.txtDias.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDias.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.txtDias.WaterMarkText = "Dias"
        '
        'txtCClifor
        '
        Me.txtCClifor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.txtCClifor.BackColor = System.Drawing.SystemColors.Window
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCClifor.Location = New System.Drawing.Point(324, 255)
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueada
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Obrigatório
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.BuscaPadrao
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(422, 27)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 78160
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Você pode escolher uma pessoa específica para seu filtro")
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.txtCClifor.WaterMarkText = "Você pode escolher uma pessoa específica para seu filtro"
        '
        'SolarTextBox1
        '
        Me.SolarTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarTextBox1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox1.ArrowPersonalized = False
        Me.SolarTextBox1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.SolarTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.SolarTextBox1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.SolarTextBox1.Location = New System.Drawing.Point(752, 255)
        Me.SolarTextBox1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueada
        Me.SolarTextBox1.MEUDecimais = 2
        Me.SolarTextBox1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Obrigatório
        Me.SolarTextBox1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.SolarTextBox1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.SolarTextBox1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.BuscaPadrao
        Me.SolarTextBox1.Name = "SolarTextBox1"
        Me.SolarTextBox1.PassaFoco = Nothing
        Me.SolarTextBox1.Size = New System.Drawing.Size(191, 27)
        Me.SolarTextBox1.SizeHeight = 25
        Me.SolarTextBox1.TabIndex = 78159
        Me.ToolTip1.SetToolTip(Me.SolarTextBox1, "O Sistema Trará TODOS os documentos de acordo com os outros Filtros Selecionados." &
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clique sobre a coluna desejada para que o filtro seja cr" &
        "iado a partir dela." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.SolarTextBox1.UF = Nothing
        Me.SolarTextBox1.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarTextBox1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.SolarTextBox1.WaterMarkText = "Buscar no Resultado"
        '
        'SolarTextBox3
        '
        Me.SolarTextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarTextBox3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox3.ArrowPersonalized = False
        Me.SolarTextBox3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.SolarTextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.SolarTextBox3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.SolarTextBox3.Location = New System.Drawing.Point(746, 66)
        Me.SolarTextBox3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueada
        Me.SolarTextBox3.MEUDecimais = 2
        Me.SolarTextBox3.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox3.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Obrigatório
        Me.SolarTextBox3.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.SolarTextBox3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.SolarTextBox3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.BuscaPadrao
        Me.SolarTextBox3.Name = "SolarTextBox3"
        Me.SolarTextBox3.PassaFoco = Nothing
        Me.SolarTextBox3.Size = New System.Drawing.Size(191, 27)
        Me.SolarTextBox3.SizeHeight = 25
        Me.SolarTextBox3.TabIndex = 78172
        Me.ToolTip1.SetToolTip(Me.SolarTextBox3, "O sistema deixará na tela apenas os motivos selecionados" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Você poderá optar em digitar o Número " &
        "do motivo ou parte de sua descrição" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.SolarTextBox3.UF = Nothing
        Me.SolarTextBox3.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarTextBox3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.SolarTextBox3.WaterMarkText = "Buscar no Resultado"
        '
        'SolarTextBox2
        '
        Me.SolarTextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarTextBox2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox2.ArrowPersonalized = False
        Me.SolarTextBox2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.SolarTextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.SolarTextBox2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.SolarTextBox2.Location = New System.Drawing.Point(518, 111)
        Me.SolarTextBox2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueada
        Me.SolarTextBox2.MEUDecimais = 2
        Me.SolarTextBox2.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox2.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Obrigatório
        Me.SolarTextBox2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.SolarTextBox2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.SolarTextBox2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.BuscaPadrao
        Me.SolarTextBox2.Name = "SolarTextBox2"
        Me.SolarTextBox2.PassaFoco = Nothing
        Me.SolarTextBox2.Size = New System.Drawing.Size(155, 27)
        Me.SolarTextBox2.SizeHeight = 25
        Me.SolarTextBox2.TabIndex = 78160
        Me.ToolTip1.SetToolTip(Me.SolarTextBox2, "Se Deixar em Branco " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O Sistema Trará TODOS os documentos de acordo com os outros Filtro" &
        "s Selecionados." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Só funciona para o campo Documento.")
        Me.SolarTextBox2.UF = Nothing
        Me.SolarTextBox2.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarTextBox2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.SolarTextBox2.WaterMarkText = "Buscar no Resultado"
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Image = My.Resources.Resources.refresh32branco
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.Location = New System.Drawing.Point(765, 3)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(115, 42)
        Me.Button8.TabIndex = 78297
        Me.Button8.Text = "Filtrar " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Liquidados"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button8, "Manter apenas na Relação Títulos na Posição de LIQUIDADO")
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Image = My.Resources.Resources.atualizarverde32
        Me.Button5.Location = New System.Drawing.Point(479, 7)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(42, 38)
        Me.Button5.TabIndex = 78210
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button5, "Atualizar")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'txtAgrup
        '
        Me.txtAgrup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAgrup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAgrup.ArrowPersonalized = False
        Me.txtAgrup.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.txtAgrup.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtAgrup.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtAgrup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgrup.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgrup.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtAgrup.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAgrup.Location = New System.Drawing.Point(233, 9)
        Me.txtAgrup.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueada
        Me.txtAgrup.MEUDecimais = 2
        Me.txtAgrup.MEUFocusColor = System.Drawing.Color.MediumSeaGreen
        Me.txtAgrup.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAgrup.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtAgrup.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAgrup.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAgrup.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.BuscaPadrao
        Me.txtAgrup.Name = "txtAgrup"
        Me.txtAgrup.PassaFoco = Nothing
        Me.txtAgrup.Size = New System.Drawing.Size(240, 34)
        Me.txtAgrup.SizeHeight = 25
        Me.txtAgrup.TabIndex = 78209
        Me.txtAgrup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAgrup, resources.GetString("txtAgrup.ToolTip"))
        Me.txtAgrup.UF = Nothing
        Me.txtAgrup.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtAgrup.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.txtAgrup.WaterMarkText = "CóDIGO Agrupador."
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
        Me.NsControlButton1.Image = CType(resources.GetObject("NsControlButton1.Image"), System.Drawing.Image)
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78132
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'tabmanutencao
        '
        Me.tabmanutencao.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.tabmanutencao.Controls.Add(Me.tabRemessa)
        Me.tabmanutencao.Controls.Add(Me.tabRetorno)
        Me.tabmanutencao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tabmanutencao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabmanutencao.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.tabmanutencao.HotTrack = True
        Me.tabmanutencao.ImageList = Me.ImageList1
        Me.tabmanutencao.ItemSize = New System.Drawing.Size(180, 50)
        Me.tabmanutencao.Location = New System.Drawing.Point(0, 42)
        Me.tabmanutencao.Multiline = True
        Me.tabmanutencao.Name = "tabmanutencao"
        Me.tabmanutencao.SelectedIndex = 0
        Me.tabmanutencao.ShowToolTips = True
        Me.tabmanutencao.Size = New System.Drawing.Size(1007, 659)
        Me.tabmanutencao.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabmanutencao.TabIndex = 77954
        '
        'tabRemessa
        '
        Me.tabRemessa.BackColor = System.Drawing.Color.White
        Me.tabRemessa.Controls.Add(Me.CheckBox1)
        Me.tabRemessa.Controls.Add(Me.chkCobranca)
        Me.tabRemessa.Controls.Add(Me.lblResult)
        Me.tabRemessa.Controls.Add(Me.NsGroupBox2)
        Me.tabRemessa.Controls.Add(Me.dtFim)
        Me.tabRemessa.Controls.Add(Me.dtInicio)
        Me.tabRemessa.Controls.Add(Me.PictureBox2)
        Me.tabRemessa.Controls.Add(Me.lblMensagem)
        Me.tabRemessa.Controls.Add(Me.lblMensagem1)
        Me.tabRemessa.Controls.Add(Me.Label7)
        Me.tabRemessa.Controls.Add(Me.txtUltimaRemessa)
        Me.tabRemessa.Controls.Add(Me.Label20)
        Me.tabRemessa.Controls.Add(Me.txtMora)
        Me.tabRemessa.Controls.Add(Me.Label3)
        Me.tabRemessa.Controls.Add(Me.txtDias)
        Me.tabRemessa.Controls.Add(Me.Label22)
        Me.tabRemessa.Controls.Add(Me.txtJuros)
        Me.tabRemessa.Controls.Add(Me.Button1)
        Me.tabRemessa.Controls.Add(Me.chkSemRemessa)
        Me.tabRemessa.Controls.Add(Me.txtCClifor)
        Me.tabRemessa.Controls.Add(Me.SolarTextBox1)
        Me.tabRemessa.Controls.Add(Me.Label2)
        Me.tabRemessa.Controls.Add(Me.dgbancos)
        Me.tabRemessa.Controls.Add(Me.KachClazz1)
        Me.tabRemessa.Controls.Add(Me.btnGravar)
        Me.tabRemessa.Controls.Add(Me.Label6)
        Me.tabRemessa.Controls.Add(Me.txtVC)
        Me.tabRemessa.Controls.Add(Me.Label5)
        Me.tabRemessa.Controls.Add(Me.txtTotal)
        Me.tabRemessa.Controls.Add(Me.txtSelecionado)
        Me.tabRemessa.Controls.Add(Me.Label12)
        Me.tabRemessa.Controls.Add(Me.dvDocumentos)
        Me.tabRemessa.Controls.Add(Me.ShapeContainer1)
        Me.tabRemessa.ImageIndex = 0
        Me.tabRemessa.Location = New System.Drawing.Point(54, 4)
        Me.tabRemessa.Name = "tabRemessa"
        Me.tabRemessa.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRemessa.Size = New System.Drawing.Size(949, 651)
        Me.tabRemessa.TabIndex = 0
        Me.tabRemessa.Text = "Remessa"
        '
        'lblResult
        '
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblResult.Location = New System.Drawing.Point(320, 293)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(273, 23)
        Me.lblResult.TabIndex = 78176
        Me.lblResult.Text = "Registros Encontrados.."
        Me.lblResult.Visible = False
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Controls.Add(Me.optEmis)
        Me.NsGroupBox2.Controls.Add(Me.Label1)
        Me.NsGroupBox2.Controls.Add(Me.Label4)
        Me.NsGroupBox2.Controls.Add(Me.Label13)
        Me.NsGroupBox2.Controls.Add(Me.optMov)
        Me.NsGroupBox2.Controls.Add(Me.optVenc)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(3, 206)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(315, 80)
        Me.NsGroupBox2.TabIndex = 78174
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Filtrar por"
        '
        'optEmis
        '
        Me.optEmis.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optEmis.Location = New System.Drawing.Point(223, 23)
        Me.optEmis.Name = "optEmis"
        Me.optEmis.Size = New System.Drawing.Size(86, 21)
        Me.optEmis.TabIndex = 77978
        Me.optEmis.Text = "Emissão"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(199, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 78134
        Me.Label1.Text = "e Esta."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(76, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 16)
        Me.Label4.TabIndex = 78133
        Me.Label4.Text = "Esta data"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(59, 41)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(145, 20)
        Me.Label13.TabIndex = 78128
        Me.Label13.Text = "Que estejam entre.."
        '
        'optMov
        '
        Me.optMov.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optMov.Location = New System.Drawing.Point(103, 22)
        Me.optMov.Name = "optMov"
        Me.optMov.Size = New System.Drawing.Size(114, 21)
        Me.optMov.TabIndex = 77979
        Me.optMov.Text = "Movimento"
        '
        'optVenc
        '
        Me.optVenc.Checked = True
        Me.optVenc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVenc.Location = New System.Drawing.Point(5, 23)
        Me.optVenc.Name = "optVenc"
        Me.optVenc.Size = New System.Drawing.Size(92, 21)
        Me.optVenc.TabIndex = 77977
        Me.optVenc.TabStop = True
        Me.optVenc.Text = "Vencimento"
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Nothing
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Tiny
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(200, 287)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(118, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 78173
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Nothing
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Tiny
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(82, 287)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(111, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 78172
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.filtro128preto
        Me.PictureBox2.Location = New System.Drawing.Point(914, 258)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(27, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 78171
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'lblMensagem
        '
        Me.lblMensagem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem.BackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderSize = 0
        Me.lblMensagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem.Image = CType(resources.GetObject("lblMensagem.Image"), System.Drawing.Image)
        Me.lblMensagem.Location = New System.Drawing.Point(31, 74)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(883, 113)
        Me.lblMensagem.TabIndex = 78151
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'lblMensagem1
        '
        Me.lblMensagem1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem1.BackColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatAppearance.BorderSize = 0
        Me.lblMensagem1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem1.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem1.Image = CType(resources.GetObject("lblMensagem1.Image"), System.Drawing.Image)
        Me.lblMensagem1.Location = New System.Drawing.Point(31, 385)
        Me.lblMensagem1.Name = "lblMensagem1"
        Me.lblMensagem1.Size = New System.Drawing.Size(883, 182)
        Me.lblMensagem1.TabIndex = 78125
        Me.lblMensagem1.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem1.UseVisualStyleBackColor = False
        Me.lblMensagem1.Visible = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(233, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 17)
        Me.Label7.TabIndex = 78170
        Me.Label7.Text = "Remessa"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(398, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 19)
        Me.Label20.TabIndex = 78168
        Me.Label20.Text = "Multa %"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(725, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 19)
        Me.Label3.TabIndex = 78166
        Me.Label3.Text = "Dias para Protestar"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(562, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(61, 19)
        Me.Label22.TabIndex = 78164
        Me.Label22.Text = "Juros R$"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.sair32branco
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(407, 596)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(186, 52)
        Me.Button1.TabIndex = 78162
        Me.Button1.Text = "Quero Desistir."
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(321, 234)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(186, 16)
        Me.Label2.TabIndex = 78158
        Me.Label2.Text = "Ou apenas desta pessoa."
        '
        'dgbancos
        '
        Me.dgbancos.AllowUserToAddRows = False
        Me.dgbancos.AllowUserToDeleteRows = False
        Me.dgbancos.AllowUserToResizeRows = False
        Me.dgbancos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgbancos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgbancos.BackgroundColor = System.Drawing.Color.White
        Me.dgbancos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgbancos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgbancos.ColumnHeadersHeight = 31
        Me.dgbancos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CBco, Me.NBco, Me.Agencia, Me.digAg, Me.Cid, Me.UF, Me.CCor, Me.digCC, Me.Correntista, Me.Printer, Me.CCorrentista, Me.Carteira, Me.seqBanco, Me.PostoCop, Me.seqLocal, Me.TipoCobranca, Me.TipoCarteira, Me.Filler1, Me.Filler2, Me.DataGridViewTextBoxColumn20, Me.EscolhaBco})
        Me.dgbancos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgbancos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgbancos.EnableHeadersVisualStyles = False
        Me.dgbancos.GridColor = System.Drawing.Color.White
        Me.dgbancos.Location = New System.Drawing.Point(3, 35)
        Me.dgbancos.MultiSelect = False
        Me.dgbancos.Name = "dgbancos"
        Me.dgbancos.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgbancos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgbancos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgbancos.Size = New System.Drawing.Size(943, 165)
        Me.dgbancos.TabIndex = 78150
        '
        'CBco
        '
        Me.CBco.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CBco.DataPropertyName = "CBco"
        Me.CBco.HeaderText = "Código"
        Me.CBco.Name = "CBco"
        Me.CBco.ReadOnly = True
        Me.CBco.Width = 70
        '
        'NBco
        '
        Me.NBco.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NBco.DataPropertyName = "NBco"
        Me.NBco.HeaderText = "Descrição"
        Me.NBco.Name = "NBco"
        Me.NBco.ReadOnly = True
        '
        'Agencia
        '
        Me.Agencia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Agencia.DataPropertyName = "Agencia"
        Me.Agencia.HeaderText = "Agencia"
        Me.Agencia.Name = "Agencia"
        Me.Agencia.ReadOnly = True
        Me.Agencia.Width = 80
        '
        'digAg
        '
        Me.digAg.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.digAg.DataPropertyName = "digAg"
        Me.digAg.HeaderText = "Dígito"
        Me.digAg.Name = "digAg"
        Me.digAg.ReadOnly = True
        Me.digAg.Width = 70
        '
        'Cid
        '
        Me.Cid.DataPropertyName = "Cid"
        Me.Cid.HeaderText = "Cid"
        Me.Cid.Name = "Cid"
        Me.Cid.ReadOnly = True
        Me.Cid.Visible = False
        Me.Cid.Width = 56
        '
        'UF
        '
        Me.UF.DataPropertyName = "UF"
        Me.UF.HeaderText = "UF"
        Me.UF.Name = "UF"
        Me.UF.ReadOnly = True
        Me.UF.Visible = False
        Me.UF.Width = 51
        '
        'CCor
        '
        Me.CCor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CCor.DataPropertyName = "CCor"
        Me.CCor.HeaderText = "Conta"
        Me.CCor.Name = "CCor"
        Me.CCor.ReadOnly = True
        Me.CCor.Width = 70
        '
        'digCC
        '
        Me.digCC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.digCC.DataPropertyName = "digCC"
        Me.digCC.HeaderText = "Dígito"
        Me.digCC.Name = "digCC"
        Me.digCC.ReadOnly = True
        Me.digCC.Width = 70
        '
        'Correntista
        '
        Me.Correntista.DataPropertyName = "Correntista"
        Me.Correntista.HeaderText = "Correntista"
        Me.Correntista.Name = "Correntista"
        Me.Correntista.ReadOnly = True
        Me.Correntista.Visible = False
        Me.Correntista.Width = 106
        '
        'Printer
        '
        Me.Printer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Printer.DataPropertyName = "Printer"
        Me.Printer.HeaderText = "Convênio"
        Me.Printer.Name = "Printer"
        Me.Printer.ReadOnly = True
        Me.Printer.Width = 80
        '
        'CCorrentista
        '
        Me.CCorrentista.DataPropertyName = "CCorrentista"
        Me.CCorrentista.HeaderText = "CCorrentista"
        Me.CCorrentista.Name = "CCorrentista"
        Me.CCorrentista.ReadOnly = True
        Me.CCorrentista.Visible = False
        Me.CCorrentista.Width = 115
        '
        'Carteira
        '
        Me.Carteira.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Carteira.DataPropertyName = "Carteira"
        Me.Carteira.HeaderText = "Carteira"
        Me.Carteira.Name = "Carteira"
        Me.Carteira.ReadOnly = True
        Me.Carteira.Width = 80
        '
        'seqBanco
        '
        Me.seqBanco.DataPropertyName = "seqBanco"
        Me.seqBanco.HeaderText = "seqBanco"
        Me.seqBanco.Name = "seqBanco"
        Me.seqBanco.ReadOnly = True
        Me.seqBanco.Visible = False
        Me.seqBanco.Width = 98
        '
        'PostoCop
        '
        Me.PostoCop.DataPropertyName = "PostoCop"
        Me.PostoCop.HeaderText = "PostoCop"
        Me.PostoCop.Name = "PostoCop"
        Me.PostoCop.ReadOnly = True
        Me.PostoCop.Visible = False
        Me.PostoCop.Width = 97
        '
        'seqLocal
        '
        Me.seqLocal.DataPropertyName = "seqLocal"
        Me.seqLocal.HeaderText = "seqLocal"
        Me.seqLocal.Name = "seqLocal"
        Me.seqLocal.ReadOnly = True
        Me.seqLocal.Visible = False
        Me.seqLocal.Width = 92
        '
        'TipoCobranca
        '
        Me.TipoCobranca.DataPropertyName = "TipoCobranca"
        Me.TipoCobranca.HeaderText = "TipoCobranca"
        Me.TipoCobranca.Name = "TipoCobranca"
        Me.TipoCobranca.ReadOnly = True
        Me.TipoCobranca.Visible = False
        Me.TipoCobranca.Width = 127
        '
        'TipoCarteira
        '
        Me.TipoCarteira.DataPropertyName = "TipoCarteira"
        Me.TipoCarteira.HeaderText = "TipoCarteira"
        Me.TipoCarteira.Name = "TipoCarteira"
        Me.TipoCarteira.ReadOnly = True
        Me.TipoCarteira.Visible = False
        Me.TipoCarteira.Width = 116
        '
        'Filler1
        '
        Me.Filler1.DataPropertyName = "Filler1"
        Me.Filler1.HeaderText = "Filler1"
        Me.Filler1.Name = "Filler1"
        Me.Filler1.ReadOnly = True
        Me.Filler1.Visible = False
        Me.Filler1.Width = 74
        '
        'Filler2
        '
        Me.Filler2.DataPropertyName = "Filler2"
        Me.Filler2.HeaderText = "Filler2"
        Me.Filler2.Name = "Filler2"
        Me.Filler2.ReadOnly = True
        Me.Filler2.Visible = False
        Me.Filler2.Width = 74
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "IdBco"
        Me.DataGridViewTextBoxColumn20.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Visible = False
        Me.DataGridViewTextBoxColumn20.Width = 47
        '
        'EscolhaBco
        '
        Me.EscolhaBco.DataPropertyName = "Escolha"
        Me.EscolhaBco.HeaderText = "Escolha"
        Me.EscolhaBco.Name = "EscolhaBco"
        Me.EscolhaBco.ReadOnly = True
        Me.EscolhaBco.Width = 64
        '
        'KachClazz1
        '
        Me.KachClazz1.Font = New System.Drawing.Font("Segoe UI", 13.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz1.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz1.Location = New System.Drawing.Point(3, 6)
        Me.KachClazz1.Name = "KachClazz1"
        Me.KachClazz1.Size = New System.Drawing.Size(190, 23)
        Me.KachClazz1.TabIndex = 78149
        Me.KachClazz1.Text = "Bancos Homologados"
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.Red
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold)
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = My.Resources.Resources.processar32Branco
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(594, 596)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(352, 52)
        Me.btnGravar.TabIndex = 78147
        Me.btnGravar.Text = "Clique aqui para iniciar o Processo."
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(272, 601)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 16)
        Me.Label6.TabIndex = 78146
        Me.Label6.Text = "Vencido"
        '
        'txtVC
        '
        Me.txtVC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtVC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVC.ArrowPersonalized = False
        Me.txtVC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.txtVC.BackColor = System.Drawing.Color.Snow
        Me.txtVC.BorderColor = System.Drawing.Color.Red
        Me.txtVC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVC.Location = New System.Drawing.Point(275, 620)
        Me.txtVC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueada
        Me.txtVC.MEUDecimais = 2
        Me.txtVC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtVC.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtVC.Name = "txtVC"
        Me.txtVC.PassaFoco = Nothing
        Me.txtVC.Size = New System.Drawing.Size(126, 25)
        Me.txtVC.SizeHeight = 25
        Me.txtVC.TabIndex = 78145
        Me.txtVC.Text = "0,00"
        Me.txtVC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVC.UF = Nothing
        Me.txtVC.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtVC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.txtVC.WaterMarkText = "Obrigatório"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(140, 601)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 16)
        Me.Label5.TabIndex = 78144
        Me.Label5.Text = "Total Geral"
        '
        'txtTotal
        '
        Me.txtTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotal.ArrowPersonalized = False
        Me.txtTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.txtTotal.BackColor = System.Drawing.Color.Snow
        Me.txtTotal.BorderColor = System.Drawing.Color.Olive
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtTotal.Location = New System.Drawing.Point(143, 620)
        Me.txtTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueada
        Me.txtTotal.MEUDecimais = 2
        Me.txtTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtTotal.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.PassaFoco = Nothing
        Me.txtTotal.Size = New System.Drawing.Size(126, 25)
        Me.txtTotal.SizeHeight = 25
        Me.txtTotal.TabIndex = 78143
        Me.txtTotal.Text = "0,00"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTotal.UF = Nothing
        Me.txtTotal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.txtTotal.WaterMarkText = "Obrigatório"
        '
        'txtSelecionado
        '
        Me.txtSelecionado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSelecionado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSelecionado.ArrowPersonalized = False
        Me.txtSelecionado.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.txtSelecionado.BackColor = System.Drawing.Color.Snow
        Me.txtSelecionado.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSelecionado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSelecionado.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSelecionado.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtSelecionado.Location = New System.Drawing.Point(6, 620)
        Me.txtSelecionado.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueada
        Me.txtSelecionado.MEUDecimais = 2
        Me.txtSelecionado.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSelecionado.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSelecionado.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtSelecionado.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSelecionado.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSelecionado.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtSelecionado.Name = "txtSelecionado"
        Me.txtSelecionado.PassaFoco = Nothing
        Me.txtSelecionado.Size = New System.Drawing.Size(131, 25)
        Me.txtSelecionado.SizeHeight = 25
        Me.txtSelecionado.TabIndex = 78142
        Me.txtSelecionado.Text = "0,00"
        Me.txtSelecionado.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSelecionado.UF = Nothing
        Me.txtSelecionado.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSelecionado.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.txtSelecionado.WaterMarkText = "Obrigatório"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(3, 601)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 16)
        Me.Label12.TabIndex = 78141
        Me.Label12.Text = "Selecionados"
        '
        'dvDocumentos
        '
        Me.dvDocumentos.AllowUserToAddRows = False
        Me.dvDocumentos.AllowUserToDeleteRows = False
        Me.dvDocumentos.AllowUserToResizeRows = False
        Me.dvDocumentos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dvDocumentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dvDocumentos.BackgroundColor = System.Drawing.Color.White
        Me.dvDocumentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dvDocumentos.ColumnHeadersHeight = 50
        Me.dvDocumentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Origem1, Me.Origem2, Me.Documento, Me.DEmis, Me.DVenc, Me.Saldo, Me.CClifor, Me.NClifor, Me.Fant, Me.Bco, Me.Escolha, Me.CF, Me.COutro, Me.temnoarquivo, Me.DMov})
        Me.dvDocumentos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvDocumentos.DefaultCellStyle = DataGridViewCellStyle5
        Me.dvDocumentos.EnableHeadersVisualStyles = False
        Me.dvDocumentos.GridColor = System.Drawing.Color.White
        Me.dvDocumentos.Location = New System.Drawing.Point(3, 327)
        Me.dvDocumentos.Name = "dvDocumentos"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dvDocumentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dvDocumentos.Size = New System.Drawing.Size(943, 264)
        Me.dvDocumentos.TabIndex = 78123
        '
        'ID
        '
        Me.ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 70
        '
        'Origem1
        '
        Me.Origem1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Origem1.DataPropertyName = "Origem1"
        Me.Origem1.HeaderText = "Origem"
        Me.Origem1.Name = "Origem1"
        Me.Origem1.ReadOnly = True
        Me.Origem1.Width = 150
        '
        'Origem2
        '
        Me.Origem2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Origem2.DataPropertyName = "Origem2"
        Me.Origem2.HeaderText = "N.Número"
        Me.Origem2.Name = "Origem2"
        Me.Origem2.ReadOnly = True
        Me.Origem2.ToolTipText = "Nosso Número"
        Me.Origem2.Width = 150
        '
        'Documento
        '
        Me.Documento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Documento.DataPropertyName = "Doc"
        Me.Documento.HeaderText = "Documento"
        Me.Documento.Name = "Documento"
        Me.Documento.ReadOnly = True
        Me.Documento.Width = 120
        '
        'DEmis
        '
        Me.DEmis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmis.DataPropertyName = "DEmis"
        DataGridViewCellStyle7.Format = "d"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DEmis.DefaultCellStyle = DataGridViewCellStyle7
        Me.DEmis.HeaderText = "Emissão"
        Me.DEmis.Name = "DEmis"
        Me.DEmis.ReadOnly = True
        '
        'DVenc
        '
        Me.DVenc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DVenc.DataPropertyName = "DVenc"
        DataGridViewCellStyle9.Format = "d"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DVenc.DefaultCellStyle = DataGridViewCellStyle9
        Me.DVenc.HeaderText = "Vencimento"
        Me.DVenc.Name = "DVenc"
        Me.DVenc.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DVenc.ToolTipText = resources.GetString("DVenc.ToolTipText")
        '
        'Saldo
        '
        Me.Saldo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle8
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        '
        'CClifor
        '
        Me.CClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CClifor.DataPropertyName = "CClifor"
        Me.CClifor.HeaderText = "Código"
        Me.CClifor.Name = "CClifor"
        Me.CClifor.ReadOnly = True
        Me.CClifor.Visible = False
        Me.CClifor.Width = 70
        '
        'NClifor
        '
        Me.NClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NClifor.DataPropertyName = "NClifor"
        Me.NClifor.HeaderText = "Nome da Pessoa"
        Me.NClifor.Name = "NClifor"
        Me.NClifor.ReadOnly = True
        '
        'Fant
        '
        Me.Fant.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Fant.DataPropertyName = "Fant"
        Me.Fant.HeaderText = "Apelido"
        Me.Fant.Name = "Fant"
        Me.Fant.ReadOnly = True
        Me.Fant.Visible = False
        '
        'Bco
        '
        Me.Bco.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Bco.DataPropertyName = "Bco"
        Me.Bco.HeaderText = "Seq."
        Me.Bco.Name = "Bco"
        Me.Bco.ReadOnly = True
        Me.Bco.ToolTipText = "Sequência do Nosso Número"
        Me.Bco.Width = 60
        '
        'Escolha
        '
        Me.Escolha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Escolha.DataPropertyName = "Escolha"
        Me.Escolha.HeaderText = "Remessa"
        Me.Escolha.Name = "Escolha"
        Me.Escolha.ReadOnly = True
        Me.Escolha.ToolTipText = "Marque os Ttítulos que deseja que a remessa seja gerada."
        Me.Escolha.Width = 90
        '
        'CF
        '
        Me.CF.DataPropertyName = "CF"
        Me.CF.HeaderText = "CF"
        Me.CF.Name = "CF"
        Me.CF.ReadOnly = True
        Me.CF.Visible = False
        Me.CF.Width = 50
        '
        'COutro
        '
        Me.COutro.DataPropertyName = "COutro"
        Me.COutro.HeaderText = "COutro"
        Me.COutro.Name = "COutro"
        Me.COutro.ReadOnly = True
        Me.COutro.Visible = False
        Me.COutro.Width = 81
        '
        'temnoarquivo
        '
        Me.temnoarquivo.DataPropertyName = "temnoarquivo"
        Me.temnoarquivo.HeaderText = "temnoarquivo"
        Me.temnoarquivo.Name = "temnoarquivo"
        Me.temnoarquivo.ReadOnly = True
        Me.temnoarquivo.Visible = False
        Me.temnoarquivo.Width = 127
        '
        'DMov
        '
        Me.DMov.DataPropertyName = "DMov"
        Me.DMov.HeaderText = "DMov"
        Me.DMov.Name = "DMov"
        Me.DMov.Visible = False
        Me.DMov.Width = 74
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(943, 645)
        Me.ShapeContainer1.TabIndex = 78179
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = -34
        Me.LineShape3.X2 = 976
        Me.LineShape3.Y1 = 594
        Me.LineShape3.Y2 = 594
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -34
        Me.LineShape2.X2 = 976
        Me.LineShape2.Y1 = 202
        Me.LineShape2.Y2 = 202
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -12
        Me.LineShape1.X2 = 998
        Me.LineShape1.Y1 = 314
        Me.LineShape1.Y2 = 314
        '
        'tabRetorno
        '
        Me.tabRetorno.BackColor = System.Drawing.Color.White
        Me.tabRetorno.Controls.Add(Me.picFluxo)
        Me.tabRetorno.Controls.Add(Me.lblMensagem2)
        Me.tabRetorno.Controls.Add(Me.NsGroupBox1)
        Me.tabRetorno.Controls.Add(Me.dvRetorno)
        Me.tabRetorno.Controls.Add(Me.SolarPanel3)
        Me.tabRetorno.ImageIndex = 1
        Me.tabRetorno.Location = New System.Drawing.Point(54, 4)
        Me.tabRetorno.Name = "tabRetorno"
        Me.tabRetorno.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRetorno.Size = New System.Drawing.Size(949, 651)
        Me.tabRetorno.TabIndex = 1
        Me.tabRetorno.Text = "Retorno"
        '
        'lblMensagem2
        '
        Me.lblMensagem2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem2.BackColor = System.Drawing.Color.White
        Me.lblMensagem2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem2.FlatAppearance.BorderSize = 0
        Me.lblMensagem2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem2.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem2.Image = CType(resources.GetObject("lblMensagem2.Image"), System.Drawing.Image)
        Me.lblMensagem2.Location = New System.Drawing.Point(33, 103)
        Me.lblMensagem2.Name = "lblMensagem2"
        Me.lblMensagem2.Size = New System.Drawing.Size(883, 324)
        Me.lblMensagem2.TabIndex = 78153
        Me.lblMensagem2.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem2.UseVisualStyleBackColor = False
        Me.lblMensagem2.Visible = False
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox1.Controls.Add(Me.Panel3)
        Me.NsGroupBox1.Controls.Add(Me.Panel1)
        Me.NsGroupBox1.Controls.Add(Me.PictureBox3)
        Me.NsGroupBox1.Controls.Add(Me.SolarTextBox3)
        Me.NsGroupBox1.Controls.Add(Me.chkCaixa)
        Me.NsGroupBox1.Controls.Add(Me.txtBaixaLiquido)
        Me.NsGroupBox1.Controls.Add(Me.lblbaixaLiquido)
        Me.NsGroupBox1.Controls.Add(Me.txtBaixaSelecionado)
        Me.NsGroupBox1.Controls.Add(Me.lblBaixaSelecionado)
        Me.NsGroupBox1.Controls.Add(Me.chkValorLiquido)
        Me.NsGroupBox1.Controls.Add(Me.btnLiquidar)
        Me.NsGroupBox1.Controls.Add(Me.chkApenas28)
        Me.NsGroupBox1.Controls.Add(Me.Label10)
        Me.NsGroupBox1.Controls.Add(Me.SolarTextBox2)
        Me.NsGroupBox1.Controls.Add(Me.chkLimpar)
        Me.NsGroupBox1.Controls.Add(Me.Label8)
        Me.NsGroupBox1.Controls.Add(Me.txtTaxas)
        Me.NsGroupBox1.Controls.Add(Me.Label9)
        Me.NsGroupBox1.Controls.Add(Me.txtRecebido)
        Me.NsGroupBox1.Controls.Add(Me.Button2)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(0, 508)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(946, 143)
        Me.NsGroupBox1.TabIndex = 78152
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Gerenciar Retorno (Por aqui você tem acesso ao conteúdo dos arquivos de retorno do" &
    "s Bancos.)"
        '
        'txtBaixaLiquido
        '
        Me.txtBaixaLiquido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtBaixaLiquido.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBaixaLiquido.ArrowPersonalized = False
        Me.txtBaixaLiquido.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.txtBaixaLiquido.BackColor = System.Drawing.Color.Snow
        Me.txtBaixaLiquido.BorderColor = System.Drawing.Color.Olive
        Me.txtBaixaLiquido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBaixaLiquido.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBaixaLiquido.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtBaixaLiquido.Location = New System.Drawing.Point(518, 68)
        Me.txtBaixaLiquido.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueada
        Me.txtBaixaLiquido.MEUDecimais = 2
        Me.txtBaixaLiquido.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBaixaLiquido.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBaixaLiquido.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtBaixaLiquido.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBaixaLiquido.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBaixaLiquido.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtBaixaLiquido.Name = "txtBaixaLiquido"
        Me.txtBaixaLiquido.PassaFoco = Nothing
        Me.txtBaixaLiquido.Size = New System.Drawing.Size(101, 25)
        Me.txtBaixaLiquido.SizeHeight = 25
        Me.txtBaixaLiquido.TabIndex = 78169
        Me.txtBaixaLiquido.Text = "0,00"
        Me.txtBaixaLiquido.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBaixaLiquido.UF = Nothing
        Me.txtBaixaLiquido.Visible = False
        Me.txtBaixaLiquido.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBaixaLiquido.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.txtBaixaLiquido.WaterMarkText = "Obrigatório"
        '
        'lblbaixaLiquido
        '
        Me.lblbaixaLiquido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblbaixaLiquido.AutoSize = True
        Me.lblbaixaLiquido.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbaixaLiquido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblbaixaLiquido.Location = New System.Drawing.Point(515, 49)
        Me.lblbaixaLiquido.Name = "lblbaixaLiquido"
        Me.lblbaixaLiquido.Size = New System.Drawing.Size(87, 16)
        Me.lblbaixaLiquido.TabIndex = 78168
        Me.lblbaixaLiquido.Text = "Baixa Total"
        Me.lblbaixaLiquido.Visible = False
        '
        'txtBaixaSelecionado
        '
        Me.txtBaixaSelecionado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBaixaSelecionado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBaixaSelecionado.ArrowPersonalized = False
        Me.txtBaixaSelecionado.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.txtBaixaSelecionado.BackColor = System.Drawing.Color.Snow
        Me.txtBaixaSelecionado.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtBaixaSelecionado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBaixaSelecionado.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtBaixaSelecionado.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtBaixaSelecionado.Location = New System.Drawing.Point(639, 66)
        Me.txtBaixaSelecionado.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueada
        Me.txtBaixaSelecionado.MEUDecimais = 2
        Me.txtBaixaSelecionado.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBaixaSelecionado.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBaixaSelecionado.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtBaixaSelecionado.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBaixaSelecionado.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBaixaSelecionado.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtBaixaSelecionado.Name = "txtBaixaSelecionado"
        Me.txtBaixaSelecionado.PassaFoco = Nothing
        Me.txtBaixaSelecionado.Size = New System.Drawing.Size(101, 27)
        Me.txtBaixaSelecionado.SizeHeight = 25
        Me.txtBaixaSelecionado.TabIndex = 78167
        Me.txtBaixaSelecionado.Text = "0,00"
        Me.txtBaixaSelecionado.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBaixaSelecionado.UF = Nothing
        Me.txtBaixaSelecionado.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBaixaSelecionado.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.txtBaixaSelecionado.WaterMarkText = "Obrigatório"
        '
        'lblBaixaSelecionado
        '
        Me.lblBaixaSelecionado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBaixaSelecionado.AutoSize = True
        Me.lblBaixaSelecionado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaixaSelecionado.ForeColor = System.Drawing.Color.Red
        Me.lblBaixaSelecionado.Location = New System.Drawing.Point(636, 49)
        Me.lblBaixaSelecionado.Name = "lblBaixaSelecionado"
        Me.lblBaixaSelecionado.Size = New System.Drawing.Size(104, 16)
        Me.lblBaixaSelecionado.TabIndex = 78166
        Me.lblBaixaSelecionado.Text = "Selecionados"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(515, 92)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 16)
        Me.Label10.TabIndex = 78161
        Me.Label10.Text = "Filtrar por.."
        '
        'chkLimpar
        '
        Me.chkLimpar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkLimpar.Checked = True
        Me.chkLimpar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLimpar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkLimpar.Location = New System.Drawing.Point(807, 26)
        Me.chkLimpar.Name = "chkLimpar"
        Me.chkLimpar.Size = New System.Drawing.Size(130, 17)
        Me.chkLimpar.TabIndex = 78153
        Me.chkLimpar.Text = "Limpar da Memória"
        Me.chkLimpar.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(804, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 16)
        Me.Label8.TabIndex = 78152
        Me.Label8.Text = "Tarifas"
        '
        'txtTaxas
        '
        Me.txtTaxas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTaxas.ArrowPersonalized = False
        Me.txtTaxas.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.txtTaxas.BackColor = System.Drawing.Color.Snow
        Me.txtTaxas.BorderColor = System.Drawing.Color.Red
        Me.txtTaxas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxas.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTaxas.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtTaxas.Location = New System.Drawing.Point(811, 113)
        Me.txtTaxas.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueada
        Me.txtTaxas.MEUDecimais = 2
        Me.txtTaxas.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTaxas.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTaxas.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtTaxas.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTaxas.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTaxas.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtTaxas.Name = "txtTaxas"
        Me.txtTaxas.PassaFoco = Nothing
        Me.txtTaxas.Size = New System.Drawing.Size(126, 25)
        Me.txtTaxas.SizeHeight = 25
        Me.txtTaxas.TabIndex = 78151
        Me.txtTaxas.Text = "0,00"
        Me.txtTaxas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTaxas.UF = Nothing
        Me.txtTaxas.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTaxas.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.txtTaxas.WaterMarkText = "Obrigatório"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(676, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 16)
        Me.Label9.TabIndex = 78150
        Me.Label9.Text = "Total Geral"
        '
        'txtRecebido
        '
        Me.txtRecebido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRecebido.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRecebido.ArrowPersonalized = False
        Me.txtRecebido.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Nothing
        Me.txtRecebido.BackColor = System.Drawing.Color.Snow
        Me.txtRecebido.BorderColor = System.Drawing.Color.Olive
        Me.txtRecebido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecebido.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRecebido.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRecebido.Location = New System.Drawing.Point(679, 113)
        Me.txtRecebido.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueada
        Me.txtRecebido.MEUDecimais = 2
        Me.txtRecebido.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRecebido.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRecebido.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Opcional
        Me.txtRecebido.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRecebido.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRecebido.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtRecebido.Name = "txtRecebido"
        Me.txtRecebido.PassaFoco = Nothing
        Me.txtRecebido.Size = New System.Drawing.Size(126, 25)
        Me.txtRecebido.SizeHeight = 25
        Me.txtRecebido.TabIndex = 78149
        Me.txtRecebido.Text = "0,00"
        Me.txtRecebido.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRecebido.UF = Nothing
        Me.txtRecebido.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtRecebido.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Digitar
        Me.txtRecebido.WaterMarkText = "Obrigatório"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.LerRetornoBranco32
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(6, 87)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(506, 56)
        Me.Button2.TabIndex = 78148
        Me.Button2.Text = "Clique neste Botão para Informar o Local do Arquivo de Retorno" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para que seja iniciado a leit" &
    "ura de seu conteúdo."
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'dvRetorno
        '
        Me.dvRetorno.AllowUserToAddRows = False
        Me.dvRetorno.AllowUserToDeleteRows = False
        Me.dvRetorno.AllowUserToResizeRows = False
        Me.dvRetorno.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dvRetorno.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dvRetorno.BackgroundColor = System.Drawing.Color.White
        Me.dvRetorno.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvRetorno.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dvRetorno.ColumnHeadersHeight = 31
        Me.dvRetorno.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Liquidar, Me.NossoNumero, Me.SeuNumero, Me.Pessoa, Me.Vencimento, Me.Valor, Me.Tarifa, Me.Credito, Me.Motivo, Me.Descricao, Me.pc, Me.Baixar, Me.Banco, Me.TemAR, Me.CPFCNPJPagador, Me.IDAR, Me.idCClifor, Me.CConta, Me.Doc, Me.NNUMERO, Me.DVencAR, Me.Forma, Me.CCusto, Me.tem})
        Me.dvRetorno.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvRetorno.DefaultCellStyle = DataGridViewCellStyle11
        Me.dvRetorno.EnableHeadersVisualStyles = False
        Me.dvRetorno.GridColor = System.Drawing.Color.White
        Me.dvRetorno.Location = New System.Drawing.Point(3, 2)
        Me.dvRetorno.Name = "dvRetorno"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvRetorno.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dvRetorno.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dvRetorno.Size = New System.Drawing.Size(943, 454)
        Me.dvRetorno.TabIndex = 78151
        '
        'Liquidar
        '
        Me.Liquidar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Liquidar.DataPropertyName = "Liquidar"
        Me.Liquidar.HeaderText = "#"
        Me.Liquidar.Image = My.Resources.Resources.joiaamarelo16
        Me.Liquidar.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.Liquidar.Name = "Liquidar"
        Me.Liquidar.Visible = False
        Me.Liquidar.Width = 30
        '
        'NossoNumero
        '
        Me.NossoNumero.DataPropertyName = "nossonumero"
        Me.NossoNumero.HeaderText = "Nosso Número"
        Me.NossoNumero.Name = "NossoNumero"
        Me.NossoNumero.ReadOnly = True
        Me.NossoNumero.Width = 132
        '
        'SeuNumero
        '
        Me.SeuNumero.DataPropertyName = "SeuNumero"
        Me.SeuNumero.HeaderText = "Seu Número"
        Me.SeuNumero.Name = "SeuNumero"
        Me.SeuNumero.ReadOnly = True
        Me.SeuNumero.Width = 115
        '
        'Pessoa
        '
        Me.Pessoa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Pessoa.DataPropertyName = "Pessoa"
        Me.Pessoa.HeaderText = "Pagador"
        Me.Pessoa.Name = "Pessoa"
        Me.Pessoa.ReadOnly = True
        '
        'Vencimento
        '
        Me.Vencimento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Vencimento.DataPropertyName = "Vencimento"
        Me.Vencimento.HeaderText = "Vencimento"
        Me.Vencimento.Name = "Vencimento"
        Me.Vencimento.ReadOnly = True
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 67
        '
        'Tarifa
        '
        Me.Tarifa.DataPropertyName = "Tarifa"
        Me.Tarifa.HeaderText = "Tarifa"
        Me.Tarifa.Name = "Tarifa"
        Me.Tarifa.ReadOnly = True
        Me.Tarifa.Width = 69
        '
        'Credito
        '
        Me.Credito.DataPropertyName = "Credito"
        DataGridViewCellStyle13.Format = "d"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.Credito.DefaultCellStyle = DataGridViewCellStyle13
        Me.Credito.HeaderText = "Compensar"
        Me.Credito.Name = "Credito"
        Me.Credito.ToolTipText = "Você poderá adicionar a data de Compensação Bancária em seu movimento bancário mu" &
    "dando o valor deste campo para data prevista do crédito"
        Me.Credito.Width = 108
        '
        'Motivo
        '
        Me.Motivo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Motivo.DataPropertyName = "Motivo"
        Me.Motivo.HeaderText = "Motivo"
        Me.Motivo.Name = "Motivo"
        Me.Motivo.ReadOnly = True
        Me.Motivo.Width = 70
        '
        'Descricao
        '
        Me.Descricao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Descricao.DataPropertyName = "Descricao"
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.Name = "Descricao"
        Me.Descricao.ReadOnly = True
        '
        'pc
        '
        Me.pc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.pc.DataPropertyName = "pc"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.pc.DefaultCellStyle = DataGridViewCellStyle15
        Me.pc.HeaderText = "A.R"
        Me.pc.Name = "pc"
        Me.pc.ReadOnly = True
        Me.pc.ToolTipText = "Número de Registros em Contas a receber para o Cliente."
        Me.pc.Width = 60
        '
        'Baixar
        '
        Me.Baixar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Baixar.DataPropertyName = "Baixar"
        Me.Baixar.HeaderText = "Baixar"
        Me.Baixar.Name = "Baixar"
        Me.Baixar.Width = 70
        '
        'Banco
        '
        Me.Banco.DataPropertyName = "Banco"
        Me.Banco.HeaderText = "Banco"
        Me.Banco.Name = "Banco"
        Me.Banco.ReadOnly = True
        Me.Banco.Visible = False
        Me.Banco.Width = 75
        '
        'TemAR
        '
        Me.TemAR.DataPropertyName = "TemAR"
        Me.TemAR.HeaderText = "TemAR"
        Me.TemAR.Name = "TemAR"
        Me.TemAR.ReadOnly = True
        Me.TemAR.Visible = False
        Me.TemAR.Width = 81
        '
        'CPFCNPJPagador
        '
        Me.CPFCNPJPagador.DataPropertyName = "CPFCNPJPagador"
        Me.CPFCNPJPagador.HeaderText = "CPFCNPJPagador"
        Me.CPFCNPJPagador.Name = "CPFCNPJPagador"
        Me.CPFCNPJPagador.ReadOnly = True
        Me.CPFCNPJPagador.Visible = False
        Me.CPFCNPJPagador.Width = 145
        '
        'IDAR
        '
        Me.IDAR.DataPropertyName = "IDAR"
        Me.IDAR.HeaderText = "IDAR"
        Me.IDAR.Name = "IDAR"
        Me.IDAR.ReadOnly = True
        Me.IDAR.Visible = False
        Me.IDAR.Width = 68
        '
        'idCClifor
        '
        Me.idCClifor.DataPropertyName = "CCLifor"
        Me.idCClifor.HeaderText = "idCClifor"
        Me.idCClifor.Name = "idCClifor"
        Me.idCClifor.ReadOnly = True
        Me.idCClifor.Visible = False
        Me.idCClifor.Width = 92
        '
        'CConta
        '
        Me.CConta.DataPropertyName = "CConta"
        Me.CConta.HeaderText = "CConta"
        Me.CConta.Name = "CConta"
        Me.CConta.ReadOnly = True
        Me.CConta.Visible = False
        Me.CConta.Width = 82
        '
        'Doc
        '
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Doc"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        Me.Doc.Visible = False
        Me.Doc.Width = 61
        '
        'NNUMERO
        '
        Me.NNUMERO.DataPropertyName = "Origem2"
        Me.NNUMERO.HeaderText = "NNUMERO"
        Me.NNUMERO.Name = "NNUMERO"
        Me.NNUMERO.ReadOnly = True
        Me.NNUMERO.Visible = False
        Me.NNUMERO.Width = 107
        '
        'DVencAR
        '
        Me.DVencAR.DataPropertyName = "DVenc"
        Me.DVencAR.HeaderText = "DVencAR"
        Me.DVencAR.Name = "DVencAR"
        Me.DVencAR.ReadOnly = True
        Me.DVencAR.Visible = False
        Me.DVencAR.Width = 95
        '
        'Forma
        '
        Me.Forma.DataPropertyName = "Forma"
        Me.Forma.HeaderText = "Forma"
        Me.Forma.Name = "Forma"
        Me.Forma.ReadOnly = True
        Me.Forma.Visible = False
        Me.Forma.Width = 76
        '
        'CCusto
        '
        Me.CCusto.DataPropertyName = "CCusto"
        Me.CCusto.HeaderText = "CCusto"
        Me.CCusto.Name = "CCusto"
        Me.CCusto.ReadOnly = True
        Me.CCusto.Visible = False
        Me.CCusto.Width = 80
        '
        'tem
        '
        Me.tem.DataPropertyName = "tem"
        Me.tem.HeaderText = "tem"
        Me.tem.Name = "tem"
        Me.tem.ReadOnly = True
        Me.tem.Visible = False
        Me.tem.Width = 60
        '
        'SolarPanel3
        '
        Me.SolarPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel3.Controls.Add(Me.Label14)
        Me.SolarPanel3.Controls.Add(Me.Pb)
        Me.SolarPanel3.Controls.Add(Me.Button8)
        Me.SolarPanel3.Controls.Add(Me.Label11)
        Me.SolarPanel3.Controls.Add(Me.Button5)
        Me.SolarPanel3.Controls.Add(Me.txtAgrup)
        Me.SolarPanel3.Location = New System.Drawing.Point(3, 458)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(886, 49)
        Me.SolarPanel3.TabIndex = 78156
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(3, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 17)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Selecionados : 0"
        '
        'Pb
        '
        Me.Pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pb.Location = New System.Drawing.Point(527, 3)
        Me.Pb.Name = "Pb"
        Me.Pb.OverlayTextColor = System.Drawing.Color.Black
        Me.Pb.Percentage = 0R
        Me.Pb.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pb.Size = New System.Drawing.Size(232, 42)
        Me.Pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pb.TabIndex = 78212
        Me.Pb.TextColor = System.Drawing.Color.DimGray
        Me.Pb.Visible = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 18.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(0, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(224, 32)
        Me.Label11.TabIndex = 78211
        Me.Label11.Text = "Código Agrupador :"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "enviar32Azul.png")
        Me.ImageList1.Images.SetKeyName(1, "receber32Azul.png")
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 659)
        Me.lblLeft.TabIndex = 78178
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1003, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 659)
        Me.lblRight.TabIndex = 78179
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.DataPropertyName = "Liquidar"
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.joiaamarelo16
        Me.DataGridViewImageColumn1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Visible = False
        Me.DataGridViewImageColumn1.Width = 30
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 701)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1007, 28)
        Me.SolarPanel1.TabIndex = 77952
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(656, 7)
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
        Me.SolarBarraMenu.Controls.Add(Me.lblRotulo)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1007, 42)
        Me.SolarBarraMenu.TabIndex = 77951
        '
        'lblRotulo
        '
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Location = New System.Drawing.Point(47, 4)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(872, 38)
        Me.lblRotulo.TabIndex = 18
        Me.lblRotulo.Text = "Manutenção de Arquivos de Remessa e Retorno  (Boletos)"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(950, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.remsssaBoletobranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'picFluxo
        '
        Me.picFluxo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFluxo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFluxo.Image = CType(resources.GetObject("picFluxo.Image"), System.Drawing.Image)
        Me.picFluxo.Location = New System.Drawing.Point(894, 461)
        Me.picFluxo.Name = "picFluxo"
        Me.picFluxo.Size = New System.Drawing.Size(49, 41)
        Me.picFluxo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFluxo.TabIndex = 78312
        Me.picFluxo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picFluxo, "Fluo Financeiro")
        '
        'frmRemessaBoleto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1007, 729)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.tabmanutencao)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRemessaBoleto"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manutenção de Remessa Bancária"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabmanutencao.ResumeLayout(False)
        Me.tabRemessa.ResumeLayout(False)
        Me.tabRemessa.PerformLayout()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgbancos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRetorno.ResumeLayout(False)
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        CType(Me.dvRetorno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel3.ResumeLayout(False)
        Me.SolarPanel3.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFluxo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
