Partial Class meupinto
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(meupinto))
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
        Me.pbG = New Solar.Core.ProgressbarWithPercentage()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.SolarPanel1 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.txtBaixar = New Solar.Core.SolarTextBox_()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSaldo = New Solar.Core.SolarTextBox_()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTotal = New Solar.Core.SolarTextBox_()
        Me.txtTotalRecebido = New Solar.Core.SolarTextBox_()
        Me.txtClienteDesde = New Solar.Core.SolarTextBox_()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Label2222 = New System.Windows.Forms.Label()
        Me.txtVA = New Solar.Core.SolarTextBox_()
        Me.txtVH = New Solar.Core.SolarTextBox_()
        Me.txtVC = New Solar.Core.SolarTextBox_()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SolarBarraMenu = New System.Windows.Forms.Panel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New System.Windows.Forms.Panel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.SolarTextBox1 = New Solar.Core.SolarTextBox_()
        Me.txtExceto = New Solar.Core.SolarTextBox_()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.txtCConta = New Solar.Core.SolarTextBox_()
        Me.txtDocumento = New Solar.Core.SolarTextBox2()
        Me.dtVenc = New System.Windows.Forms.DateTimePicker()
        Me.txtValor = New Solar.Core.SolarTextBox2()
        Me.txtObs = New Solar.Core.SolarTextBox_()
        Me.SolarComboBox_1 = New Solar.Core.SolarComboBox_()
        Me.txtJuros = New Solar.Core.SolarTextBox_()
        Me.btnCadastroRapido = New Solar.Core.SolarUIButtonRodape()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.btnDatas = New Solar.Core.SolarUIButton()
        Me.picCalc1 = New System.Windows.Forms.PictureBox()
        Me.picFluxo = New System.Windows.Forms.PictureBox()
        Me.picHP = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.lblQuantasCOntas = New System.Windows.Forms.Label()
        Me.headerCheckBox = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.SolarPanel3 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.picInfoCoi = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.cboFiltrar = New Solar.Core.SolarComboBox_()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.cboFiltrarTipo = New Solar.Core.SolarComboBox_()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboTipo = New Solar.Core.SolarComboBox_()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cboSutuacao = New Solar.Core.SolarComboBox_()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CHKTORNARPADRAO = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.dtBase = New Solar.Core.SolarDataPicker_()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.dvDocumentos = New System.Windows.Forms.DataGridView()
        Me.Situacao = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVenc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.previsao = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Apelido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CPFCNPJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Juro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Corrigido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Selecionar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.sinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obs1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COutro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.atraso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AIGPM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IGPM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCOnta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CVend = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NVend = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.SolarPanel4 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.dtMov = New System.Windows.Forms.DateTimePicker()
        Me.cboTipo2 = New Solar.Core.SolarComboBox_()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.cboCCusto = New Solar.Core.SolarComboBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.btnLiparBase = New Solar.Core.SolarUIButtonRodape()
        Me.lblMa = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.SolarPanel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCalc1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFluxo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SolarPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbG
        '
        Me.pbG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbG.Location = New System.Drawing.Point(297, 3)
        Me.pbG.Name = "pbG"
        Me.pbG.OverlayTextColor = System.Drawing.Color.Black
        Me.pbG.Percentage = 0R
        Me.pbG.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pbG.Size = New System.Drawing.Size(664, 37)
        Me.pbG.Step = 1
        Me.pbG.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbG.TabIndex = 78303
        Me.pbG.TextColor = System.Drawing.Color.DimGray
        Me.pbG.Visible = False
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 654)
        Me.lblLeft.TabIndex = 78236
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label22.Location = New System.Drawing.Point(1020, 42)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(4, 654)
        Me.Label22.TabIndex = 78235
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.Button2)
        Me.SolarPanel1.Controls.Add(Me.Label8)
        Me.SolarPanel1.Controls.Add(Me.lblResult)
        Me.SolarPanel1.Controls.Add(Me.txtBaixar)
        Me.SolarPanel1.Controls.Add(Me.Label6)
        Me.SolarPanel1.Controls.Add(Me.txtSaldo)
        Me.SolarPanel1.Controls.Add(Me.Label5)
        Me.SolarPanel1.Controls.Add(Me.txtTotal)
        Me.SolarPanel1.Controls.Add(Me.txtTotalRecebido)
        Me.SolarPanel1.Controls.Add(Me.txtClienteDesde)
        Me.SolarPanel1.Controls.Add(Me.Label2)
        Me.SolarPanel1.Controls.Add(Me.Label222)
        Me.SolarPanel1.Controls.Add(Me.Label2222)
        Me.SolarPanel1.Controls.Add(Me.txtVA)
        Me.SolarPanel1.Controls.Add(Me.txtVH)
        Me.SolarPanel1.Controls.Add(Me.txtVC)
        Me.SolarPanel1.Controls.Add(Me.Label11)
        Me.SolarPanel1.Controls.Add(Me.PictureBox4)
        Me.SolarPanel1.Controls.Add(Me.PictureBox5)
        Me.SolarPanel1.Controls.Add(Me.PictureBox3)
        Me.SolarPanel1.Controls.Add(Me.Label10)
        Me.SolarPanel1.Controls.Add(Me.Label9)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 696)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1024, 72)
        Me.SolarPanel1.TabIndex = 78234
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.OliveDrab
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(344, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(200, 27)
        Me.Button2.TabIndex = 78234
        Me.Button2.Text = "Renegociar Selecionados"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "Selecione as contas do Cliente que deseja Renegociar e clique neste botão para pr" & _
                "osseguir com a renegiciação.")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(550, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 16)
        Me.Label8.TabIndex = 78160
        Me.Label8.Text = "Legenda : "
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.White
        Me.lblResult.Location = New System.Drawing.Point(4, 4)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(273, 23)
        Me.lblResult.TabIndex = 78147
        Me.lblResult.Text = "Registros Encontrados.."
        Me.lblResult.Visible = False
        '
        'txtBaixar
        '
        Me.txtBaixar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtBaixar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBaixar.ArrowPersonalized = False
        Me.txtBaixar.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtBaixar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBaixar.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtBaixar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBaixar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBaixar.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtBaixar.Location = New System.Drawing.Point(505, 42)
        Me.txtBaixar.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtBaixar.MEUDecimais = 2
        Me.txtBaixar.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBaixar.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBaixar.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtBaixar.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBaixar.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBaixar.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Dinheiro
        Me.txtBaixar.Name = "txtBaixar"
        Me.txtBaixar.PassaFoco = Nothing
        Me.txtBaixar.Size = New System.Drawing.Size(126, 25)
        Me.txtBaixar.SizeHeight = 25
        Me.txtBaixar.TabIndex = 78158
        Me.txtBaixar.Text = "0,00"
        Me.txtBaixar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtBaixar, "  ")
        Me.txtBaixar.UF = Nothing
        Me.txtBaixar.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBaixar.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtBaixar.WaterMarkText = "Obrigatório"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(502, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 16)
        Me.Label6.TabIndex = 78159
        Me.Label6.Text = "Baixar"
        '
        'txtSaldo
        '
        Me.txtSaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSaldo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSaldo.ArrowPersonalized = False
        Me.txtSaldo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtSaldo.BackColor = System.Drawing.Color.Snow
        Me.txtSaldo.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSaldo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSaldo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSaldo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtSaldo.Location = New System.Drawing.Point(371, 42)
        Me.txtSaldo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtSaldo.MEUDecimais = 2
        Me.txtSaldo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSaldo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSaldo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSaldo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSaldo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSaldo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Dinheiro
        Me.txtSaldo.Name = "txtSaldo"
        Me.txtSaldo.PassaFoco = Nothing
        Me.txtSaldo.Size = New System.Drawing.Size(126, 25)
        Me.txtSaldo.SizeHeight = 25
        Me.txtSaldo.TabIndex = 78131
        Me.txtSaldo.Text = "0,00"
        Me.txtSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSaldo, "  ")
        Me.txtSaldo.UF = Nothing
        Me.txtSaldo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSaldo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtSaldo.WaterMarkText = "Obrigatório"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(368, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 16)
        Me.Label5.TabIndex = 78157
        Me.Label5.Text = "Saldo"
        '
        'txtTotal
        '
        Me.txtTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotal.ArrowPersonalized = False
        Me.txtTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtTotal.BackColor = System.Drawing.Color.Snow
        Me.txtTotal.BorderColor = System.Drawing.Color.Olive
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtTotal.Location = New System.Drawing.Point(236, 42)
        Me.txtTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtTotal.MEUDecimais = 2
        Me.txtTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTotal.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Dinheiro
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.PassaFoco = Nothing
        Me.txtTotal.Size = New System.Drawing.Size(126, 25)
        Me.txtTotal.SizeHeight = 25
        Me.txtTotal.TabIndex = 78133
        Me.txtTotal.Text = "0,00"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotal, "  ")
        Me.txtTotal.UF = Nothing
        Me.txtTotal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtTotal.WaterMarkText = "Obrigatório"
        '
        'txtTotalRecebido
        '
        Me.txtTotalRecebido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotalRecebido.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotalRecebido.ArrowPersonalized = False
        Me.txtTotalRecebido.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtTotalRecebido.BackColor = System.Drawing.Color.YellowGreen
        Me.txtTotalRecebido.BorderColor = System.Drawing.Color.Olive
        Me.txtTotalRecebido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalRecebido.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTotalRecebido.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtTotalRecebido.Location = New System.Drawing.Point(103, 42)
        Me.txtTotalRecebido.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtTotalRecebido.MEUDecimais = 2
        Me.txtTotalRecebido.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotalRecebido.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotalRecebido.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTotalRecebido.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTotalRecebido.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTotalRecebido.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Dinheiro
        Me.txtTotalRecebido.Name = "txtTotalRecebido"
        Me.txtTotalRecebido.PassaFoco = Nothing
        Me.txtTotalRecebido.Size = New System.Drawing.Size(126, 25)
        Me.txtTotalRecebido.SizeHeight = 25
        Me.txtTotalRecebido.TabIndex = 78133
        Me.txtTotalRecebido.Text = "0,00"
        Me.txtTotalRecebido.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalRecebido, "Total Recebido deste Cliente." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Para ter a visão do resultado é necessário q" & _
                "ue tenha pesquisado apenas UM CLIENTE no critério da busca.")
        Me.txtTotalRecebido.UF = Nothing
        Me.txtTotalRecebido.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTotalRecebido.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtTotalRecebido.WaterMarkText = "Obrigatório"
        '
        'txtClienteDesde
        '
        Me.txtClienteDesde.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtClienteDesde.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtClienteDesde.ArrowPersonalized = False
        Me.txtClienteDesde.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtClienteDesde.BackColor = System.Drawing.Color.PaleVioletRed
        Me.txtClienteDesde.BorderColor = System.Drawing.Color.Olive
        Me.txtClienteDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClienteDesde.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtClienteDesde.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtClienteDesde.Location = New System.Drawing.Point(4, 42)
        Me.txtClienteDesde.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtClienteDesde.MEUDecimais = 2
        Me.txtClienteDesde.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtClienteDesde.MEULostFocusColor = System.Drawing.Color.White
        Me.txtClienteDesde.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtClienteDesde.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtClienteDesde.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtClienteDesde.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data2
        Me.txtClienteDesde.Name = "txtClienteDesde"
        Me.txtClienteDesde.PassaFoco = Nothing
        Me.txtClienteDesde.Size = New System.Drawing.Size(95, 25)
        Me.txtClienteDesde.SizeHeight = 25
        Me.txtClienteDesde.TabIndex = 78133
        Me.txtClienteDesde.Text = "__/__/____"
        Me.txtClienteDesde.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtClienteDesde, "Cliente desde..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Para ter a visão do resultado é necessário que tenha pesqui" & _
                "sado apenas UM CLIENTE no critério da busca.")
        Me.txtClienteDesde.UF = Nothing
        Me.txtClienteDesde.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtClienteDesde.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtClienteDesde.WaterMarkText = "__/__/____"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(233, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 16)
        Me.Label2.TabIndex = 78156
        Me.Label2.Text = "Total"
        '
        'Label222
        '
        Me.Label222.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label222.AutoSize = True
        Me.Label222.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label222.ForeColor = System.Drawing.Color.White
        Me.Label222.Location = New System.Drawing.Point(101, 26)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(116, 16)
        Me.Label222.TabIndex = 78156
        Me.Label222.Text = "Total Recebido"
        '
        'Label2222
        '
        Me.Label2222.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2222.AutoSize = True
        Me.Label2222.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2222.ForeColor = System.Drawing.Color.White
        Me.Label2222.Location = New System.Drawing.Point(3, 26)
        Me.Label2222.Name = "Label2222"
        Me.Label2222.Size = New System.Drawing.Size(62, 16)
        Me.Label2222.TabIndex = 78156
        Me.Label2222.Text = "Desde.."
        '
        'txtVA
        '
        Me.txtVA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVA.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVA.ArrowPersonalized = False
        Me.txtVA.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtVA.BackColor = System.Drawing.Color.LightGreen
        Me.txtVA.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtVA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVA.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtVA.Location = New System.Drawing.Point(758, 42)
        Me.txtVA.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtVA.MEUDecimais = 2
        Me.txtVA.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVA.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVA.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVA.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVA.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVA.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Dinheiro
        Me.txtVA.Name = "txtVA"
        Me.txtVA.PassaFoco = Nothing
        Me.txtVA.Size = New System.Drawing.Size(126, 25)
        Me.txtVA.SizeHeight = 25
        Me.txtVA.TabIndex = 78155
        Me.txtVA.Text = "0,00"
        Me.txtVA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVA, "Contas que Vencem Amanha")
        Me.txtVA.UF = Nothing
        Me.txtVA.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtVA.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtVA.WaterMarkText = "Obrigatório"
        '
        'txtVH
        '
        Me.txtVH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVH.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVH.ArrowPersonalized = False
        Me.txtVH.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtVH.BackColor = System.Drawing.Color.Gold
        Me.txtVH.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtVH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVH.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVH.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtVH.Location = New System.Drawing.Point(890, 42)
        Me.txtVH.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtVH.MEUDecimais = 2
        Me.txtVH.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVH.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVH.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVH.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVH.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVH.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Dinheiro
        Me.txtVH.Name = "txtVH"
        Me.txtVH.PassaFoco = Nothing
        Me.txtVH.Size = New System.Drawing.Size(126, 25)
        Me.txtVH.SizeHeight = 25
        Me.txtVH.TabIndex = 78135
        Me.txtVH.Text = "0,00"
        Me.txtVH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVH, "Contas que Vencem HOJE")
        Me.txtVH.UF = Nothing
        Me.txtVH.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtVH.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtVH.WaterMarkText = "Obrigatório"
        '
        'txtVC
        '
        Me.txtVC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVC.ArrowPersonalized = False
        Me.txtVC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtVC.BackColor = System.Drawing.Color.Red
        Me.txtVC.BorderColor = System.Drawing.Color.Red
        Me.txtVC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtVC.ForeColor = System.Drawing.Color.White
        Me.txtVC.Location = New System.Drawing.Point(637, 42)
        Me.txtVC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtVC.MEUDecimais = 2
        Me.txtVC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVC.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Dinheiro
        Me.txtVC.Name = "txtVC"
        Me.txtVC.PassaFoco = Nothing
        Me.txtVC.Size = New System.Drawing.Size(115, 25)
        Me.txtVC.SizeHeight = 25
        Me.txtVC.TabIndex = 78137
        Me.txtVC.Text = "0,00"
        Me.txtVC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVC, "Contas Vencidas")
        Me.txtVC.UF = Nothing
        Me.txtVC.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtVC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtVC.WaterMarkText = "Obrigatório"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(918, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 78154
        Me.Label11.Text = "Hoje"
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(757, 21)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(22, 18)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 78151
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(890, 21)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(22, 18)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 78153
        Me.PictureBox5.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(637, 23)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(22, 18)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 78149
        Me.PictureBox3.TabStop = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(785, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 78152
        Me.Label10.Text = "Amanha"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(665, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 78150
        Me.Label9.Text = "Vencidas"
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(550, 3)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
        '
        'lblVersao
        '
        Me.lblVersao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersao.AutoSize = True
        Me.lblVersao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVersao.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.lblVersao.ForeColor = System.Drawing.Color.White
        Me.lblVersao.Location = New System.Drawing.Point(785, 4)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(0, 20)
        Me.lblVersao.TabIndex = 28
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.pbG)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1024, 42)
        Me.SolarBarraMenu.TabIndex = 78233
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(50, 1)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(458, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Manutenção Contas a Receber"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(967, 9)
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
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtParametro.BackColor = System.Drawing.Color.White
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtParametro.Location = New System.Drawing.Point(3, 23)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim_Bloqueia
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data2
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(188, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtParametro, "Se estiver fazendo a busca por VALOR ou por SALDO digite o valor e pressione ENTE" & _
                "R ao final")
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'SolarTextBox1
        '
        Me.SolarTextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarTextBox1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox1.ArrowPersonalized = False
        Me.SolarTextBox1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.SolarTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.SolarTextBox1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.SolarTextBox1.Location = New System.Drawing.Point(392, 23)
        Me.SolarTextBox1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.SolarTextBox1.MEUDecimais = 2
        Me.SolarTextBox1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim_Bloqueia
        Me.SolarTextBox1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.SolarTextBox1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.SolarTextBox1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data2
        Me.SolarTextBox1.Name = "SolarTextBox1"
        Me.SolarTextBox1.PassaFoco = Nothing
        Me.SolarTextBox1.Size = New System.Drawing.Size(190, 27)
        Me.SolarTextBox1.SizeHeight = 25
        Me.SolarTextBox1.TabIndex = 78148
        Me.ToolTip1.SetToolTip(Me.SolarTextBox1, "Se Deixar em Branco " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O Sistema Trará TODOS os documentos de acordo com os out" & _
                "ros Filtros Selecionados." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Só funciona para o campo Documento.")
        Me.SolarTextBox1.UF = Nothing
        Me.SolarTextBox1.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarTextBox1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.SolarTextBox1.WaterMarkText = "Buscar no Resultado"
        '
        'txtExceto
        '
        Me.txtExceto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExceto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtExceto.ArrowPersonalized = False
        Me.txtExceto.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtExceto.BackColor = System.Drawing.SystemColors.Window
        Me.txtExceto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtExceto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExceto.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtExceto.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtExceto.Location = New System.Drawing.Point(197, 23)
        Me.txtExceto.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.txtExceto.MEUDecimais = 2
        Me.txtExceto.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtExceto.MEULostFocusColor = System.Drawing.Color.White
        Me.txtExceto.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim_Bloqueia
        Me.txtExceto.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtExceto.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtExceto.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data2
        Me.txtExceto.Name = "txtExceto"
        Me.txtExceto.PassaFoco = Nothing
        Me.txtExceto.Size = New System.Drawing.Size(189, 27)
        Me.txtExceto.SizeHeight = 25
        Me.txtExceto.TabIndex = 78152
        Me.ToolTip1.SetToolTip(Me.txtExceto, "Quer temover alguma coisa da Busca..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Então Digite PARTE DO NOME da pessoa que deseja remove" & _
                "r desta pesquisa.")
        Me.txtExceto.UF = Nothing
        Me.txtExceto.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtExceto.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtExceto.WaterMarkText = "Remover nomes que contenham"
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.CheckBox1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox1.Location = New System.Drawing.Point(321, 4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(19, 28)
        Me.CheckBox1.TabIndex = 78154
        Me.CheckBox1.Text = "CheckBox1"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "Clique para selecionar TODOS")
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'txtCClifor
        '
        Me.txtCClifor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtCClifor.BackColor = System.Drawing.Color.Snow
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtCClifor.Location = New System.Drawing.Point(36, 24)
        Me.txtCClifor.MaxLength = 888888
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeros_somente
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Me.txtCConta
        Me.txtCClifor.Size = New System.Drawing.Size(373, 25)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 58147
        Me.txtCClifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Coloque o código do Cliente e pressione ENTER.")
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtCClifor.WaterMarkText = "Obrigatório (Escolha um Cliente) - PRESSIONE ENTER NESTE CAMPO PARA BUSCAR."
        '
        'txtCConta
        '
        Me.txtCConta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCConta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCConta.ArrowPersonalized = False
        Me.txtCConta.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtCConta.BackColor = System.Drawing.Color.Snow
        Me.txtCConta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCConta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCConta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCConta.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCConta.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtCConta.Location = New System.Drawing.Point(534, 24)
        Me.txtCConta.MaxLength = 888888
        Me.txtCConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.txtCConta.MEUDecimais = 2
        Me.txtCConta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCConta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCConta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCConta.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCConta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCConta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeros_somente
        Me.txtCConta.Name = "txtCConta"
        Me.txtCConta.PassaFoco = Nothing
        Me.txtCConta.Size = New System.Drawing.Size(432, 25)
        Me.txtCConta.SizeHeight = 25
        Me.txtCConta.TabIndex = 58148
        Me.txtCConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCConta, resources.GetString("txtCConta.ToolTip"))
        Me.txtCConta.UF = Nothing
        Me.txtCConta.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCConta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtCConta.WaterMarkText = "Obrigatório - PRESSIONE ENTER NESTE CAMPO PARA BUSCAR."
        '
        'txtDocumento
        '
        Me.txtDocumento.ArrowColor = System.Drawing.Color.Empty
        Me.txtDocumento.ArrowPersonalized = False
        Me.txtDocumento.ArrowStyle = Solar.Core.SolarTextBox2.enumArrowStyle.MetroMode
        Me.txtDocumento.BackColor = System.Drawing.Color.White
        Me.txtDocumento.BorderColor = System.Drawing.Color.Empty
        Me.txtDocumento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDocumento.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtDocumento.FontSize = Solar.Core.MetroTextBoxSize.Big
        Me.txtDocumento.ForeColor = System.Drawing.Color.Black
        Me.txtDocumento.Location = New System.Drawing.Point(252, 79)
        Me.txtDocumento.MaxLength = 12
        Me.txtDocumento.MEUBloqueiaDigitacao = Solar.Core.BloqueiaDigitacao.Bloqueia_Sim
        Me.txtDocumento.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDocumento.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDocumento.MEUObrigatorio = Solar.Core.Obrigatorio.Sim_Bloqueia
        Me.txtDocumento.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDocumento.MEUTipodeCampo = Solar.Core.TipoCampo.Alfanumerico_com_Ponto_Alem_Acento
        Me.txtDocumento.Name = "txtDocumento"
        Me.txtDocumento.PassaFoco = Me.dtVenc
        Me.txtDocumento.Size = New System.Drawing.Size(168, 34)
        Me.txtDocumento.SizeHeight = Nothing
        Me.txtDocumento.TabIndex = 58150
        Me.txtDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDocumento, resources.GetString("txtDocumento.ToolTip"))
        Me.txtDocumento.UF = Nothing
        Me.txtDocumento.WaterMarkOption = Solar.Core.Enumerations.WaterMarkOP.on
        Me.txtDocumento.WaterMarkText = "Documento"
        '
        'dtVenc
        '
        Me.dtVenc.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.dtVenc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVenc.Location = New System.Drawing.Point(468, 79)
        Me.dtVenc.Name = "dtVenc"
        Me.dtVenc.Size = New System.Drawing.Size(147, 34)
        Me.dtVenc.TabIndex = 58151
        '
        'txtValor
        '
        Me.txtValor.ArrowColor = System.Drawing.Color.Empty
        Me.txtValor.ArrowPersonalized = False
        Me.txtValor.ArrowStyle = Solar.Core.SolarTextBox2.enumArrowStyle.MetroMode
        Me.txtValor.BackColor = System.Drawing.Color.White
        Me.txtValor.BorderColor = System.Drawing.Color.Empty
        Me.txtValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtValor.FontSize = Solar.Core.MetroTextBoxSize.Big
        Me.txtValor.ForeColor = System.Drawing.Color.Black
        Me.txtValor.Location = New System.Drawing.Point(36, 79)
        Me.txtValor.MEUBloqueiaDigitacao = Solar.Core.BloqueiaDigitacao.Bloqueia_Sim
        Me.txtValor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValor.MEUObrigatorio = Solar.Core.Obrigatorio.Sim_Bloqueia
        Me.txtValor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtValor.MEUTipodeCampo = Solar.Core.TipoCampo.Dinheiro
        Me.txtValor.Name = "txtValor"
        Me.txtValor.PassaFoco = Me.txtDocumento
        Me.txtValor.Size = New System.Drawing.Size(210, 34)
        Me.txtValor.SizeHeight = Nothing
        Me.txtValor.TabIndex = 58149
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtValor, "Aqui você lança o Valor Total da Conta." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Caso for parcelar em mais de uma vez, neste campo " & _
                "coloque o valor da SOMA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "das PARCELAS para então proceder com o parcelamento.")
        Me.txtValor.UF = Nothing
        Me.txtValor.WaterMarkOption = Solar.Core.Enumerations.WaterMarkOP.on
        Me.txtValor.WaterMarkText = "0,00"
        '
        'txtObs
        '
        Me.txtObs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs.ArrowPersonalized = False
        Me.txtObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtObs.BackColor = System.Drawing.Color.Snow
        Me.txtObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtObs.Location = New System.Drawing.Point(621, 78)
        Me.txtObs.MaxLength = 888888
        Me.txtObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.txtObs.MEUDecimais = 2
        Me.txtObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObs.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfanumerico_com_Ponto_Alem_Acento
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.PassaFoco = Nothing
        Me.txtObs.Size = New System.Drawing.Size(375, 98)
        Me.txtObs.SizeHeight = 25
        Me.txtObs.TabIndex = 58152
        Me.ToolTip1.SetToolTip(Me.txtObs, "Se tem alguma Observação para incluir neste lançamento este é o local correto para" & _
                " Incluir ela." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.txtObs.UF = Nothing
        Me.txtObs.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtObs.WaterMarkText = "Este campo é Opcional"
        '
        'SolarComboBox_1
        '
        Me.SolarComboBox_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarComboBox_1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarComboBox_1.ArrowPersonalized = False
        Me.SolarComboBox_1.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.MetroMode
        Me.SolarComboBox_1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.SolarComboBox_1.BackColor = System.Drawing.Color.White
        Me.SolarComboBox_1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarComboBox_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarComboBox_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SolarComboBox_1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarComboBox_1.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.SolarComboBox_1.FormattingEnabled = True
        Me.SolarComboBox_1.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.SolarComboBox_1.ItemHeight = 17
        Me.SolarComboBox_1.Items.AddRange(New Object() {"S", "C"})
        Me.SolarComboBox_1.Location = New System.Drawing.Point(913, 3)
        Me.SolarComboBox_1.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.SolarComboBox_1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarComboBox_1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarComboBox_1.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.SolarComboBox_1.MEUWatermark = "Opcional"
        Me.SolarComboBox_1.Name = "SolarComboBox_1"
        Me.SolarComboBox_1.PassaFoco = Nothing
        Me.SolarComboBox_1.Size = New System.Drawing.Size(47, 25)
        Me.SolarComboBox_1.SizeHeight = 25
        Me.SolarComboBox_1.TabIndex = 78233
        Me.ToolTip1.SetToolTip(Me.SolarComboBox_1, "Somente é utilizado este valor neste módulo para complementar o relatório.")
        Me.SolarComboBox_1.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarComboBox_1.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.off
        Me.SolarComboBox_1.WaterMarkText = "Opcional"
        '
        'txtJuros
        '
        Me.txtJuros.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJuros.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtJuros.ArrowPersonalized = False
        Me.txtJuros.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroMode
        Me.txtJuros.BackColor = System.Drawing.Color.White
        Me.txtJuros.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtJuros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJuros.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtJuros.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtJuros.Location = New System.Drawing.Point(966, 3)
        Me.txtJuros.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.txtJuros.MEUDecimais = 2
        Me.txtJuros.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtJuros.MEULostFocusColor = System.Drawing.Color.White
        Me.txtJuros.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim_Bloqueia
        Me.txtJuros.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtJuros.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtJuros.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Dinheiro
        Me.txtJuros.Name = "txtJuros"
        Me.txtJuros.PassaFoco = Nothing
        Me.txtJuros.Size = New System.Drawing.Size(47, 25)
        Me.txtJuros.SizeHeight = 25
        Me.txtJuros.TabIndex = 78232
        Me.txtJuros.Text = "0,00"
        Me.txtJuros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtJuros, "Usar este percentual para juro ao DIA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Somente é utilizado este valor neste módulo para c" & _
                "omplementar o relatório.")
        Me.txtJuros.UF = Nothing
        Me.txtJuros.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtJuros.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.on
        Me.txtJuros.WaterMarkText = "0,00"
        '
        'btnCadastroRapido
        '
        Me.btnCadastroRapido.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCadastroRapido.AutoSize = True
        Me.btnCadastroRapido.BackColor = System.Drawing.Color.White
        Me.btnCadastroRapido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCadastroRapido.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCadastroRapido.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnCadastroRapido.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnCadastroRapido.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCadastroRapido.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCadastroRapido.ForeColor = System.Drawing.Color.Black
        Me.btnCadastroRapido.ImageIndex = 0
        Me.btnCadastroRapido.ImageList = Me.ImageList1
        Me.btnCadastroRapido.Location = New System.Drawing.Point(415, 24)
        Me.btnCadastroRapido.Name = "btnCadastroRapido"
        Me.btnCadastroRapido.Size = New System.Drawing.Size(82, 25)
        Me.btnCadastroRapido.TabIndex = 78224
        Me.ToolTip1.SetToolTip(Me.btnCadastroRapido, "Clique aqui para cadastrar de FORMA (Bastante Abreviada um Cliente ou Fornecedor)" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Não se esqueça, este cadastro só s" & _
                "ervirá para uso em módulos que não atendem a parte FISCAL.")
        Me.btnCadastroRapido.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "cadastrorapido.png")
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(426, 79)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(38, 34)
        Me.Button5.TabIndex = 78217
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button5, "Atualizar")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'btnDatas
        '
        Me.btnDatas.BackColor = System.Drawing.Color.SteelBlue
        Me.btnDatas.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDatas.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDatas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDatas.FlatAppearance.BorderSize = 0
        Me.btnDatas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDatas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDatas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDatas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDatas.ForeColor = System.Drawing.Color.White
        Me.btnDatas.Image = CType(resources.GetObject("btnDatas.Image"), System.Drawing.Image)
        Me.btnDatas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDatas.Location = New System.Drawing.Point(469, 119)
        Me.btnDatas.Name = "btnDatas"
        Me.btnDatas.Size = New System.Drawing.Size(147, 57)
        Me.btnDatas.TabIndex = 58155
        Me.btnDatas.Text = "Parcelamento"
        Me.btnDatas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDatas, "Clique aqui para Lançar o Valor do campo Valor total de forma Parcelada.")
        Me.btnDatas.UseVisualStyleBackColor = False
        '
        'picCalc1
        '
        Me.picCalc1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picCalc1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCalc1.Image = CType(resources.GetObject("picCalc1.Image"), System.Drawing.Image)
        Me.picCalc1.Location = New System.Drawing.Point(633, 228)
        Me.picCalc1.Name = "picCalc1"
        Me.picCalc1.Size = New System.Drawing.Size(32, 30)
        Me.picCalc1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCalc1.TabIndex = 78311
        Me.picCalc1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCalc1, "Calculadora")
        '
        'picFluxo
        '
        Me.picFluxo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picFluxo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFluxo.Image = CType(resources.GetObject("picFluxo.Image"), System.Drawing.Image)
        Me.picFluxo.Location = New System.Drawing.Point(673, 228)
        Me.picFluxo.Name = "picFluxo"
        Me.picFluxo.Size = New System.Drawing.Size(32, 30)
        Me.picFluxo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFluxo.TabIndex = 78311
        Me.picFluxo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picFluxo, "Fluo Financeiro")
        '
        'picHP
        '
        Me.picHP.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.picHP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHP.Image = Global.View.Financeiro.My.Resources.Resources.historico
        Me.picHP.Location = New System.Drawing.Point(852, 228)
        Me.picHP.Name = "picHP"
        Me.picHP.Size = New System.Drawing.Size(32, 30)
        Me.picHP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHP.TabIndex = 78311
        Me.picHP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picHP, "Veja o que já Recebeu desde Cliente")
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.BackColor = System.Drawing.Color.LightGray
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.Button3.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(507, 228)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 30)
        Me.Button3.TabIndex = 78239
        Me.Button3.Text = "&Imprimir"
        Me.ToolTip1.SetToolTip(Me.Button3, "Imprimir Canês ou Duplicadas de Contas Selecionadas.")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'lblQuantasCOntas
        '
        Me.lblQuantasCOntas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQuantasCOntas.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuantasCOntas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblQuantasCOntas.Location = New System.Drawing.Point(711, 228)
        Me.lblQuantasCOntas.Name = "lblQuantasCOntas"
        Me.lblQuantasCOntas.Size = New System.Drawing.Size(135, 29)
        Me.lblQuantasCOntas.TabIndex = 78312
        Me.lblQuantasCOntas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'headerCheckBox
        '
        Me.headerCheckBox.Location = New System.Drawing.Point(0, 0)
        Me.headerCheckBox.Name = "headerCheckBox"
        Me.headerCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.headerCheckBox.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'SolarPanel3
        '
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.Controls.Add(Me.TableLayoutPanel1)
        Me.SolarPanel3.Controls.Add(Me.TableLayoutPanel2)
        Me.SolarPanel3.Controls.Add(Me.PictureBox7)
        Me.SolarPanel3.Controls.Add(Me.CheckBox1)
        Me.SolarPanel3.Controls.Add(Me.cboFiltrarTipo)
        Me.SolarPanel3.Controls.Add(Me.Label1)
        Me.SolarPanel3.Controls.Add(Me.cboTipo)
        Me.SolarPanel3.Controls.Add(Me.Label15)
        Me.SolarPanel3.Controls.Add(Me.cboSutuacao)
        Me.SolarPanel3.Controls.Add(Me.Label16)
        Me.SolarPanel3.Controls.Add(Me.PictureBox2)
        Me.SolarPanel3.Controls.Add(Me.dtFim)
        Me.SolarPanel3.Controls.Add(Me.Label4)
        Me.SolarPanel3.Controls.Add(Me.CHKTORNARPADRAO)
        Me.SolarPanel3.Controls.Add(Me.Label3)
        Me.SolarPanel3.Controls.Add(Me.dtInicio)
        Me.SolarPanel3.Controls.Add(Me.ShapeContainer2)
        Me.SolarPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarPanel3.Location = New System.Drawing.Point(4, 42)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(1016, 127)
        Me.SolarPanel3.TabIndex = 78237
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtParametro, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SolarTextBox1, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.picInfoCoi, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox6, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtExceto, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(428, 74)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(585, 53)
        Me.TableLayoutPanel1.TabIndex = 78154
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label17.Location = New System.Drawing.Point(3, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(141, 16)
        Me.Label17.TabIndex = 78142
        Me.Label17.Text = "Critério para Busca"
        '
        'picInfoCoi
        '
        Me.picInfoCoi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfoCoi.Image = CType(resources.GetObject("picInfoCoi.Image"), System.Drawing.Image)
        Me.picInfoCoi.Location = New System.Drawing.Point(197, 3)
        Me.picInfoCoi.Name = "picInfoCoi"
        Me.picInfoCoi.Size = New System.Drawing.Size(22, 14)
        Me.picInfoCoi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInfoCoi.TabIndex = 78150
        Me.picInfoCoi.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(392, 3)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(24, 14)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 78153
        Me.PictureBox6.TabStop = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Button1, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.btnGravar, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cboFiltrar, 0, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(428, 2)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(586, 70)
        Me.TableLayoutPanel2.TabIndex = 78160
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label7.Location = New System.Drawing.Point(3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 16)
        Me.Label7.TabIndex = 78143
        Me.Label7.Text = "Filtrar por"
        '
        'Button1
        '
        Me.Button1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.SystemColors.Highlight
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button1.Location = New System.Drawing.Point(198, 23)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(189, 44)
        Me.Button1.TabIndex = 78157
        Me.Button1.Text = "Clique aqui para Imprimir a relação ABAIXO."
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.Red
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = CType(resources.GetObject("btnGravar.Image"), System.Drawing.Image)
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnGravar.Location = New System.Drawing.Point(393, 23)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(190, 44)
        Me.btnGravar.TabIndex = 78158
        Me.btnGravar.Text = "Clique aqui para RECEBER a(s) Conta(s) Selecionada(s)."
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'cboFiltrar
        '
        Me.cboFiltrar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFiltrar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltrar.ArrowPersonalized = False
        Me.cboFiltrar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.MetroMode
        Me.cboFiltrar.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboFiltrar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboFiltrar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltrar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Big
        Me.cboFiltrar.FormattingEnabled = True
        Me.cboFiltrar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltrar.ItemHeight = 17
        Me.cboFiltrar.Items.AddRange(New Object() {"Nome do Cliente", "Código do Cliente", "CPF/CNPJ do Cliente", "I.E do Cliente", "Conta Gerencial", "Nosso Número (Boleto)", "Documento Interno", "Saldo", "Valor", "Número Seq. Boleto"})
        Me.cboFiltrar.Location = New System.Drawing.Point(3, 23)
        Me.cboFiltrar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.cboFiltrar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboFiltrar.MEUWatermark = "Opcional"
        Me.cboFiltrar.Name = "cboFiltrar"
        Me.cboFiltrar.PassaFoco = Nothing
        Me.cboFiltrar.Size = New System.Drawing.Size(189, 25)
        Me.cboFiltrar.SizeHeight = 25
        Me.cboFiltrar.TabIndex = 78142
        Me.cboFiltrar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.off
        Me.cboFiltrar.WaterMarkText = "Opcional"
        '
        'PictureBox7
        '
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(381, 71)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(29, 22)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 78159
        Me.PictureBox7.TabStop = False
        '
        'cboFiltrarTipo
        '
        Me.cboFiltrarTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltrarTipo.ArrowPersonalized = False
        Me.cboFiltrarTipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.MetroMode
        Me.cboFiltrarTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboFiltrarTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltrarTipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboFiltrarTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrarTipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltrarTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Big
        Me.cboFiltrarTipo.FormattingEnabled = True
        Me.cboFiltrarTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltrarTipo.ItemHeight = 17
        Me.cboFiltrarTipo.Items.AddRange(New Object() {"Vencimento", "Movimento", "Emissão"})
        Me.cboFiltrarTipo.Location = New System.Drawing.Point(219, 40)
        Me.cboFiltrarTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.cboFiltrarTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrarTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrarTipo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboFiltrarTipo.MEUWatermark = "Opcional"
        Me.cboFiltrarTipo.Name = "cboFiltrarTipo"
        Me.cboFiltrarTipo.PassaFoco = Nothing
        Me.cboFiltrarTipo.Size = New System.Drawing.Size(191, 25)
        Me.cboFiltrarTipo.SizeHeight = 25
        Me.cboFiltrarTipo.TabIndex = 78140
        Me.cboFiltrarTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrarTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.off
        Me.cboFiltrarTipo.WaterMarkText = "Opcional"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(216, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 16)
        Me.Label1.TabIndex = 78141
        Me.Label1.Text = "Trazer por .."
        '
        'cboTipo
        '
        Me.cboTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipo.ArrowPersonalized = False
        Me.cboTipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.MetroMode
        Me.cboTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Big
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo.ItemHeight = 17
        Me.cboTipo.Items.AddRange(New Object() {"", "DIN", "BCO", "CHQ", "CCD", "BOL", "CAR", "DUP", "OUT"})
        Me.cboTipo.Location = New System.Drawing.Point(219, 99)
        Me.cboTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.cboTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboTipo.MEUWatermark = "Opcional"
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.PassaFoco = Nothing
        Me.cboTipo.Size = New System.Drawing.Size(47, 25)
        Me.cboTipo.SizeHeight = 25
        Me.cboTipo.TabIndex = 78068
        Me.cboTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.off
        Me.cboTipo.WaterMarkText = "Opcional"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label15.Location = New System.Drawing.Point(216, 79)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 16)
        Me.Label15.TabIndex = 78134
        Me.Label15.Text = "Tipo"
        '
        'cboSutuacao
        '
        Me.cboSutuacao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboSutuacao.ArrowPersonalized = False
        Me.cboSutuacao.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.MetroMode
        Me.cboSutuacao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboSutuacao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboSutuacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSutuacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSutuacao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboSutuacao.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Big
        Me.cboSutuacao.FormattingEnabled = True
        Me.cboSutuacao.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboSutuacao.ItemHeight = 17
        Me.cboSutuacao.Items.AddRange(New Object() {"Todas", "Vencidas", "Vencendo Amanha", "Vencendo Hoje"})
        Me.cboSutuacao.Location = New System.Drawing.Point(272, 99)
        Me.cboSutuacao.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.cboSutuacao.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboSutuacao.MEULostFocusColor = System.Drawing.Color.White
        Me.cboSutuacao.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboSutuacao.MEUWatermark = "Opcional"
        Me.cboSutuacao.Name = "cboSutuacao"
        Me.cboSutuacao.PassaFoco = Nothing
        Me.cboSutuacao.Size = New System.Drawing.Size(138, 25)
        Me.cboSutuacao.SizeHeight = 25
        Me.cboSutuacao.TabIndex = 78135
        Me.cboSutuacao.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboSutuacao.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.off
        Me.cboSutuacao.WaterMarkText = "Opcional"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label16.Location = New System.Drawing.Point(269, 79)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 16)
        Me.Label16.TabIndex = 78136
        Me.Label16.Text = "Situação"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(80, 125)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.MetroMode
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Big
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(87, 99)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 77976
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(86, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 16)
        Me.Label4.TabIndex = 78133
        Me.Label4.Text = "O Período ..."
        '
        'CHKTORNARPADRAO
        '
        Me.CHKTORNARPADRAO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CHKTORNARPADRAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHKTORNARPADRAO.ForeColor = System.Drawing.Color.SteelBlue
        Me.CHKTORNARPADRAO.Location = New System.Drawing.Point(86, 23)
        Me.CHKTORNARPADRAO.Name = "CHKTORNARPADRAO"
        Me.CHKTORNARPADRAO.Size = New System.Drawing.Size(94, 26)
        Me.CHKTORNARPADRAO.TabIndex = 78133
        Me.CHKTORNARPADRAO.Text = "Padrão ?"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(84, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 16)
        Me.Label3.TabIndex = 78128
        Me.Label3.Text = "Que estejam entre.."
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.MetroMode
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Big
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(87, 65)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 77975
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3, Me.LineShape5})
        Me.ShapeContainer2.Size = New System.Drawing.Size(1016, 127)
        Me.ShapeContainer2.TabIndex = 78139
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 423
        Me.LineShape4.X2 = 425
        Me.LineShape4.Y1 = -6
        Me.LineShape4.Y2 = 164
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 82
        Me.LineShape3.X2 = 82
        Me.LineShape3.Y1 = 1
        Me.LineShape3.Y2 = 132
        '
        'LineShape5
        '
        Me.LineShape5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape5.Name = "LineShape2"
        Me.LineShape5.X1 = 207
        Me.LineShape5.X2 = 209
        Me.LineShape5.Y1 = 0
        Me.LineShape5.Y2 = 125
        '
        'dtBase
        '
        Me.dtBase.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.dtBase.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtBase.ArrowPersonalized = False
        Me.dtBase.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.MetroMode
        Me.dtBase.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtBase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtBase.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtBase.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Big
        Me.dtBase.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtBase.Location = New System.Drawing.Point(790, 3)
        Me.dtBase.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtBase.MEULostFocusColor = System.Drawing.Color.White
        Me.dtBase.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtBase.Name = "dtBase"
        Me.dtBase.Size = New System.Drawing.Size(117, 25)
        Me.dtBase.SizeHeight = 25
        Me.dtBase.TabIndex = 77975
        Me.dtBase.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtBase.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtBase.WaterMarkText = "Opcional"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(4, 169)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblMensagem)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dvDocumentos)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1016, 527)
        Me.SplitContainer1.SplitterDistance = 262
        Me.SplitContainer1.TabIndex = 78238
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
        Me.lblMensagem.Location = New System.Drawing.Point(221, 44)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(580, 206)
        Me.lblMensagem.TabIndex = 78014
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'dvDocumentos
        '
        Me.dvDocumentos.AllowUserToAddRows = False
        Me.dvDocumentos.AllowUserToDeleteRows = False
        Me.dvDocumentos.AllowUserToResizeRows = False
        Me.dvDocumentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dvDocumentos.BackgroundColor = System.Drawing.Color.White
        Me.dvDocumentos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dvDocumentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dvDocumentos.ColumnHeadersHeight = 40
        Me.dvDocumentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Situacao, Me.TDoc, Me.Doc, Me.Origem2, Me.DEmis, Me.DMov, Me.DVenc, Me.previsao, Me.DDesc, Me.CClifor, Me.NClifor, Me.Apelido, Me.CPFCNPJ, Me.Valor, Me.Saldo, Me.Juro, Me.Corrigido, Me.Selecionar, Me.sinal, Me.Obs1, Me.COutro, Me.ID, Me.CConta, Me.CCusto, Me.atraso, Me.CF, Me.AIGPM, Me.IGPM, Me.Origem1, Me.NCOnta, Me.CVend, Me.NVend})
        Me.dvDocumentos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dvDocumentos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dvDocumentos.EnableHeadersVisualStyles = False
        Me.dvDocumentos.GridColor = System.Drawing.Color.White
        Me.dvDocumentos.Location = New System.Drawing.Point(0, 0)
        Me.dvDocumentos.Name = "dvDocumentos"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dvDocumentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dvDocumentos.Size = New System.Drawing.Size(1016, 262)
        Me.dvDocumentos.TabIndex = 78013
        '
        'Situacao
        '
        Me.Situacao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Situacao.DataPropertyName = "Situacao"
        Me.Situacao.HeaderText = "#"
        Me.Situacao.Image = CType(resources.GetObject("Situacao.Image"), System.Drawing.Image)
        Me.Situacao.Name = "Situacao"
        Me.Situacao.ReadOnly = True
        Me.Situacao.Width = 40
        '
        'TDoc
        '
        Me.TDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TDoc.DataPropertyName = "TDoc"
        Me.TDoc.HeaderText = "Tipo"
        Me.TDoc.Name = "TDoc"
        Me.TDoc.ReadOnly = True
        Me.TDoc.Width = 50
        '
        'Doc
        '
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Documento"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        Me.Doc.Width = 125
        '
        'Origem2
        '
        Me.Origem2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Origem2.DataPropertyName = "Origem2"
        Me.Origem2.HeaderText = "Nosso Número"
        Me.Origem2.Name = "Origem2"
        Me.Origem2.ReadOnly = True
        Me.Origem2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Origem2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DEmis
        '
        Me.DEmis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmis.DataPropertyName = "DEmis"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DEmis.DefaultCellStyle = DataGridViewCellStyle3
        Me.DEmis.HeaderText = "Emissão"
        Me.DEmis.Name = "DEmis"
        Me.DEmis.ReadOnly = True
        Me.DEmis.Width = 90
        '
        'DMov
        '
        Me.DMov.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DMov.DataPropertyName = "DMov"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "d"
        Me.DMov.DefaultCellStyle = DataGridViewCellStyle4
        Me.DMov.HeaderText = "Movimento"
        Me.DMov.Name = "DMov"
        Me.DMov.ReadOnly = True
        Me.DMov.Width = 90
        '
        'DVenc
        '
        Me.DVenc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DVenc.DataPropertyName = "DVenc"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "d"
        Me.DVenc.DefaultCellStyle = DataGridViewCellStyle5
        Me.DVenc.HeaderText = "Vencimento"
        Me.DVenc.Name = "DVenc"
        Me.DVenc.ReadOnly = True
        Me.DVenc.Width = 90
        '
        'previsao
        '
        Me.previsao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.previsao.DataPropertyName = "previsao"
        Me.previsao.FillWeight = 40.0!
        Me.previsao.HeaderText = "#"
        Me.previsao.Image = CType(resources.GetObject("previsao.Image"), System.Drawing.Image)
        Me.previsao.Name = "previsao"
        Me.previsao.ReadOnly = True
        Me.previsao.ToolTipText = "Previsão de Recebimento"
        Me.previsao.Width = 40
        '
        'DDesc
        '
        Me.DDesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DDesc.DataPropertyName = "DDesc"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DDesc.DefaultCellStyle = DataGridViewCellStyle6
        Me.DDesc.HeaderText = "Adiado"
        Me.DDesc.Name = "DDesc"
        Me.DDesc.ReadOnly = True
        Me.DDesc.Width = 90
        '
        'CClifor
        '
        Me.CClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CClifor.DataPropertyName = "CClifor"
        Me.CClifor.HeaderText = "Código"
        Me.CClifor.Name = "CClifor"
        Me.CClifor.ReadOnly = True
        Me.CClifor.Width = 60
        '
        'NClifor
        '
        Me.NClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NClifor.DataPropertyName = "NClifor"
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI Semibold", 11.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.NClifor.DefaultCellStyle = DataGridViewCellStyle7
        Me.NClifor.HeaderText = "Nome"
        Me.NClifor.Name = "NClifor"
        Me.NClifor.ReadOnly = True
        '
        'Apelido
        '
        Me.Apelido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Apelido.DataPropertyName = "Fant"
        Me.Apelido.HeaderText = "Apelido"
        Me.Apelido.Name = "Apelido"
        Me.Apelido.ReadOnly = True
        '
        'CPFCNPJ
        '
        Me.CPFCNPJ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CPFCNPJ.DataPropertyName = "CPFCNPJ"
        Me.CPFCNPJ.HeaderText = "Cpf/Cnpj"
        Me.CPFCNPJ.Name = "CPFCNPJ"
        Me.CPFCNPJ.ReadOnly = True
        '
        'Valor
        '
        Me.Valor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle8
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        '
        'Saldo
        '
        Me.Saldo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle9
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        '
        'Juro
        '
        Me.Juro.DataPropertyName = "Juro"
        Me.Juro.HeaderText = "Juro"
        Me.Juro.Name = "Juro"
        Me.Juro.ReadOnly = True
        Me.Juro.Visible = False
        Me.Juro.Width = 52
        '
        'Corrigido
        '
        Me.Corrigido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Corrigido.DataPropertyName = "Corrigido"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = "0,00"
        Me.Corrigido.DefaultCellStyle = DataGridViewCellStyle10
        Me.Corrigido.HeaderText = "Corrigido"
        Me.Corrigido.Name = "Corrigido"
        Me.Corrigido.ReadOnly = True
        '
        'Selecionar
        '
        Me.Selecionar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Selecionar.DataPropertyName = "Desab"
        Me.Selecionar.HeaderText = "Marcar"
        Me.Selecionar.Name = "Selecionar"
        Me.Selecionar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Selecionar.ToolTipText = "Clique para selecionar TODOS"
        Me.Selecionar.Width = 80
        '
        'sinal
        '
        Me.sinal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.sinal.DataPropertyName = "sinal"
        Me.sinal.HeaderText = ""
        Me.sinal.Name = "sinal"
        Me.sinal.ReadOnly = True
        Me.sinal.Width = 10
        '
        'Obs1
        '
        Me.Obs1.DataPropertyName = "Obs1"
        Me.Obs1.HeaderText = "Obs1"
        Me.Obs1.Name = "Obs1"
        Me.Obs1.ReadOnly = True
        Me.Obs1.Visible = False
        Me.Obs1.Width = 57
        '
        'COutro
        '
        Me.COutro.DataPropertyName = "COutro"
        Me.COutro.HeaderText = "COutro"
        Me.COutro.Name = "COutro"
        Me.COutro.Visible = False
        Me.COutro.Width = 65
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Visible = False
        Me.ID.Width = 43
        '
        'CConta
        '
        Me.CConta.DataPropertyName = "CConta"
        Me.CConta.HeaderText = "CConta"
        Me.CConta.Name = "CConta"
        Me.CConta.Visible = False
        Me.CConta.Width = 67
        '
        'CCusto
        '
        Me.CCusto.DataPropertyName = "CCusto"
        Me.CCusto.HeaderText = "CCusto"
        Me.CCusto.Name = "CCusto"
        Me.CCusto.Visible = False
        Me.CCusto.Width = 66
        '
        'atraso
        '
        Me.atraso.DataPropertyName = "atraso"
        Me.atraso.HeaderText = "atraso"
        Me.atraso.Name = "atraso"
        Me.atraso.Visible = False
        Me.atraso.Width = 61
        '
        'CF
        '
        Me.CF.DataPropertyName = "CF"
        Me.CF.HeaderText = "CF"
        Me.CF.Name = "CF"
        Me.CF.Visible = False
        Me.CF.Width = 45
        '
        'AIGPM
        '
        Me.AIGPM.DataPropertyName = "AIGPM"
        Me.AIGPM.HeaderText = "AIGPM"
        Me.AIGPM.Name = "AIGPM"
        Me.AIGPM.Visible = False
        Me.AIGPM.Width = 66
        '
        'IGPM
        '
        Me.IGPM.DataPropertyName = "IGPM"
        Me.IGPM.HeaderText = "IGPM"
        Me.IGPM.Name = "IGPM"
        Me.IGPM.Visible = False
        Me.IGPM.Width = 59
        '
        'Origem1
        '
        Me.Origem1.DataPropertyName = "Origem1"
        Me.Origem1.HeaderText = "Origem1"
        Me.Origem1.Name = "Origem1"
        Me.Origem1.Visible = False
        Me.Origem1.Width = 71
        '
        'NCOnta
        '
        Me.NCOnta.DataPropertyName = "NConta"
        Me.NCOnta.HeaderText = "NConta"
        Me.NCOnta.Name = "NCOnta"
        Me.NCOnta.Visible = False
        Me.NCOnta.Width = 68
        '
        'CVend
        '
        Me.CVend.DataPropertyName = "CVend"
        Me.CVend.HeaderText = "CVend"
        Me.CVend.Name = "CVend"
        Me.CVend.Visible = False
        Me.CVend.Width = 64
        '
        'NVend
        '
        Me.NVend.DataPropertyName = "NVend"
        Me.NVend.HeaderText = "NVend"
        Me.NVend.Name = "NVend"
        Me.NVend.Visible = False
        Me.NVend.Width = 65
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblQuantasCOntas)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.picCalc1)
        Me.Panel1.Controls.Add(Me.picFluxo)
        Me.Panel1.Controls.Add(Me.picHP)
        Me.Panel1.Controls.Add(Me.btnLimpar)
        Me.Panel1.Controls.Add(Me.btnEditar)
        Me.Panel1.Controls.Add(Me.btnNovo)
        Me.Panel1.Controls.Add(Me.btnPesquisar)
        Me.Panel1.Controls.Add(Me.btnExcluir)
        Me.Panel1.Controls.Add(Me.SolarPanel4)
        Me.Panel1.Controls.Add(Me.SolarComboBox_1)
        Me.Panel1.Controls.Add(Me.btnLiparBase)
        Me.Panel1.Controls.Add(Me.txtJuros)
        Me.Panel1.Controls.Add(Me.lblMa)
        Me.Panel1.Controls.Add(Me.dtBase)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.lblID)
        Me.Panel1.Controls.Add(Me.ShapeContainer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 261)
        Me.Panel1.TabIndex = 1
        '
        'btnLimpar
        '
        Me.btnLimpar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnLimpar.Location = New System.Drawing.Point(893, 228)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 78240
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'btnEditar
        '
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
        Me.btnEditar.Location = New System.Drawing.Point(129, 228)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 78236
        Me.btnEditar.Tag = "nao"
        Me.btnEditar.Text = "&Editar"
        Me.btnEditar.UseVisualStyleBackColor = False
        '
        'btnNovo
        '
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
        Me.btnNovo.Location = New System.Drawing.Point(3, 228)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 78235
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'btnPesquisar
        '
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
        Me.btnPesquisar.Location = New System.Drawing.Point(381, 228)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 78238
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'btnExcluir
        '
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
        Me.btnExcluir.Location = New System.Drawing.Point(255, 228)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 78237
        Me.btnExcluir.Tag = "nao"
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'SolarPanel4
        '
        Me.SolarPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel4.BackColor = System.Drawing.Color.White
        Me.SolarPanel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarPanel4.Controls.Add(Me.Label23)
        Me.SolarPanel4.Controls.Add(Me.dtMov)
        Me.SolarPanel4.Controls.Add(Me.btnCadastroRapido)
        Me.SolarPanel4.Controls.Add(Me.cboTipo2)
        Me.SolarPanel4.Controls.Add(Me.SolarUIButtonRodape2)
        Me.SolarPanel4.Controls.Add(Me.SolarLabel1)
        Me.SolarPanel4.Controls.Add(Me.txtCClifor)
        Me.SolarPanel4.Controls.Add(Me.cboCCusto)
        Me.SolarPanel4.Controls.Add(Me.txtCConta)
        Me.SolarPanel4.Controls.Add(Me.SolarLabel3)
        Me.SolarPanel4.Controls.Add(Me.Label13)
        Me.SolarPanel4.Controls.Add(Me.Button5)
        Me.SolarPanel4.Controls.Add(Me.Label18)
        Me.SolarPanel4.Controls.Add(Me.Label21)
        Me.SolarPanel4.Controls.Add(Me.SolarUIButtonRodape1)
        Me.SolarPanel4.Controls.Add(Me.txtDocumento)
        Me.SolarPanel4.Controls.Add(Me.txtValor)
        Me.SolarPanel4.Controls.Add(Me.txtObs)
        Me.SolarPanel4.Controls.Add(Me.Label14)
        Me.SolarPanel4.Controls.Add(Me.Label20)
        Me.SolarPanel4.Controls.Add(Me.dtVenc)
        Me.SolarPanel4.Controls.Add(Me.btnDatas)
        Me.SolarPanel4.Controls.Add(Me.Label19)
        Me.SolarPanel4.Controls.Add(Me.ShapeContainer4)
        Me.SolarPanel4.Enabled = False
        Me.SolarPanel4.Location = New System.Drawing.Point(3, 38)
        Me.SolarPanel4.Name = "SolarPanel4"
        Me.SolarPanel4.Size = New System.Drawing.Size(1010, 184)
        Me.SolarPanel4.TabIndex = 78234
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(321, 122)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(74, 16)
        Me.Label23.TabIndex = 78226
        Me.Label23.Text = "Movimento"
        '
        'dtMov
        '
        Me.dtMov.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtMov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMov.Location = New System.Drawing.Point(324, 141)
        Me.dtMov.Name = "dtMov"
        Me.dtMov.Size = New System.Drawing.Size(110, 25)
        Me.dtMov.TabIndex = 78225
        '
        'cboTipo2
        '
        Me.cboTipo2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipo2.ArrowPersonalized = False
        Me.cboTipo2.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.MetroMode
        Me.cboTipo2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo2.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Big
        Me.cboTipo2.FormattingEnabled = True
        Me.cboTipo2.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo2.ItemHeight = 17
        Me.cboTipo2.Items.AddRange(New Object() {"DIN", "BCO", "CHQ", "CCD", "BOL", "CAR", "DUP", "OUT"})
        Me.cboTipo2.Location = New System.Drawing.Point(249, 141)
        Me.cboTipo2.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.cboTipo2.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo2.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo2.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboTipo2.MEUWatermark = "Opcional"
        Me.cboTipo2.Name = "cboTipo2"
        Me.cboTipo2.PassaFoco = Nothing
        Me.cboTipo2.Size = New System.Drawing.Size(69, 25)
        Me.cboTipo2.SizeHeight = 25
        Me.cboTipo2.TabIndex = 58154
        Me.cboTipo2.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo2.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.off
        Me.cboTipo2.WaterMarkText = "Opcional"
        '
        'SolarUIButtonRodape2
        '
        Me.SolarUIButtonRodape2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(503, 24)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 78148
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Big
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(245, 119)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(35, 19)
        Me.SolarLabel1.TabIndex = 78221
        Me.SolarLabel1.Text = "Tipo"
        '
        'cboCCusto
        '
        Me.cboCCusto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCCusto.ArrowPersonalized = False
        Me.cboCCusto.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.MetroMode
        Me.cboCCusto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCCusto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCCusto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCCusto.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Big
        Me.cboCCusto.FormattingEnabled = True
        Me.cboCCusto.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCCusto.ItemHeight = 17
        Me.cboCCusto.Location = New System.Drawing.Point(36, 141)
        Me.cboCCusto.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueia_Sim
        Me.cboCCusto.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCCusto.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCCusto.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboCCusto.MEUWatermark = "Opcional"
        Me.cboCCusto.Name = "cboCCusto"
        Me.cboCCusto.PassaFoco = Nothing
        Me.cboCCusto.Size = New System.Drawing.Size(207, 25)
        Me.cboCCusto.SizeHeight = 25
        Me.cboCCusto.TabIndex = 58153
        Me.cboCCusto.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCCusto.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.off
        Me.cboCCusto.WaterMarkText = "Opcional"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Big
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(32, 119)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(120, 19)
        Me.SolarLabel3.TabIndex = 78219
        Me.SolarLabel3.Text = "Centro de Custos "
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(534, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 16)
        Me.Label13.TabIndex = 78200
        Me.Label13.Text = "Conta Gerencial"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(33, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(162, 16)
        Me.Label18.TabIndex = 78201
        Me.Label18.Text = "Código / Nome do Cliente"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(249, 60)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 16)
        Me.Label21.TabIndex = 78216
        Me.Label21.Text = "Documento"
        '
        'SolarUIButtonRodape1
        '
        Me.SolarUIButtonRodape1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(972, 24)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 78202
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(33, 60)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(74, 16)
        Me.Label14.TabIndex = 78209
        Me.Label14.Text = "Valor Total"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(618, 60)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(90, 16)
        Me.Label20.TabIndex = 78213
        Me.Label20.Text = "Observações"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(465, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(79, 16)
        Me.Label19.TabIndex = 78211
        Me.Label19.Text = "Vencimento"
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape7})
        Me.ShapeContainer4.Size = New System.Drawing.Size(1008, 182)
        Me.ShapeContainer4.TabIndex = 78222
        Me.ShapeContainer4.TabStop = False
        '
        'LineShape7
        '
        Me.LineShape7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LineShape7.BorderWidth = 6
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 13
        Me.LineShape7.X2 = 13
        Me.LineShape7.Y1 = 4
        Me.LineShape7.Y2 = 175
        '
        'btnLiparBase
        '
        Me.btnLiparBase.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnLiparBase.AutoSize = True
        Me.btnLiparBase.BackColor = System.Drawing.Color.LightGray
        Me.btnLiparBase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLiparBase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLiparBase.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnLiparBase.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnLiparBase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLiparBase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLiparBase.ForeColor = System.Drawing.Color.Black
        Me.btnLiparBase.Image = Global.View.Financeiro.My.Resources.Resources.vassouraPreta16
        Me.btnLiparBase.Location = New System.Drawing.Point(758, 3)
        Me.btnLiparBase.Name = "btnLiparBase"
        Me.btnLiparBase.Size = New System.Drawing.Size(25, 25)
        Me.btnLiparBase.TabIndex = 78202
        Me.btnLiparBase.UseVisualStyleBackColor = False
        '
        'lblMa
        '
        Me.lblMa.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMa.ForeColor = System.Drawing.Color.White
        Me.lblMa.Location = New System.Drawing.Point(519, 3)
        Me.lblMa.Name = "lblMa"
        Me.lblMa.Size = New System.Drawing.Size(250, 29)
        Me.lblMa.TabIndex = 78231
        Me.lblMa.Text = "Média de Atraso >>>. 0 Dias"
        Me.lblMa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMa.Visible = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 14.75!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(0, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(304, 29)
        Me.Label12.TabIndex = 78229
        Me.Label12.Text = "Lançamento de Conta AVULSA."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblID.Location = New System.Drawing.Point(310, 3)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(185, 29)
        Me.lblID.TabIndex = 78230
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1016, 261)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -102
        Me.LineShape2.X2 = 1123
        Me.LineShape2.Y1 = 35
        Me.LineShape2.Y2 = 35
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -104
        Me.LineShape1.X2 = 1121
        Me.LineShape1.Y1 = 0
        Me.LineShape1.Y2 = 0
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.DataPropertyName = "Situacao"
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 40
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn2.DataPropertyName = "previsao"
        Me.DataGridViewImageColumn2.FillWeight = 40.0!
        Me.DataGridViewImageColumn2.HeaderText = "#"
        Me.DataGridViewImageColumn2.Image = CType(resources.GetObject("DataGridViewImageColumn2.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.ToolTipText = "Previsão de Recebimento"
        Me.DataGridViewImageColumn2.Width = 40
        '
        'meupinto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.SolarPanel3)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1024, 718)
        Me.Name = "meupinto"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestão de Contas a Receber"
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCalc1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFluxo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel3.ResumeLayout(False)
        Me.SolarPanel3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SolarPanel4.ResumeLayout(False)
        Me.SolarPanel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
