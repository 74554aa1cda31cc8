Partial Class frmChamaBoleto
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChamaBoleto))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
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
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Escolha = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboCCusto = New Solar.Core.SolarComboBox_()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCConta = New Solar.Core.SolarTextBox_()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtVencimento = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAvulso = New Solar.Core.SolarTextBox_()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.chkCobranca = New System.Windows.Forms.CheckBox()
        Me.optCarne = New System.Windows.Forms.RadioButton()
        Me.txtDias = New Solar.Core.SolarTextBox_()
        Me.txtJuros = New Solar.Core.SolarTextBox_()
        Me.txtMora = New Solar.Core.SolarTextBox_()
        Me.txtReferente = New Solar.Core.SolarTextBox_()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.optNormal = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.btnDoContasAreceber = New System.Windows.Forms.Button()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optEntrega = New System.Windows.Forms.RadioButton()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.dgbancos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox2.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        CType(Me.SolarPanel1, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.SolarBarraMenu, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.SolarPanel2, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgbancos
        '
        Me.dgbancos.AllowUserToAddRows = False
        Me.dgbancos.AllowUserToDeleteRows = False
        Me.dgbancos.AllowUserToResizeRows = False
        Me.dgbancos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgbancos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgbancos.BackgroundColor = System.Drawing.Color.White
        Me.dgbancos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgbancos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgbancos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgbancos.ColumnHeadersHeight = 31
        Me.dgbancos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CBco, Me.NBco, Me.Agencia, Me.digAg, Me.Cid, Me.UF, Me.CCor, Me.digCC, Me.Correntista, Me.Printer, Me.CCorrentista, Me.Carteira, Me.seqBanco, Me.PostoCop, Me.seqLocal, Me.TipoCobranca, Me.TipoCarteira, Me.Filler1, Me.Filler2, Me.Id, Me.Escolha})
        Me.dgbancos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgbancos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgbancos.EnableHeadersVisualStyles = False
        Me.dgbancos.GridColor = System.Drawing.Color.White
        Me.dgbancos.Location = New System.Drawing.Point(7, 43)
        Me.dgbancos.MultiSelect = False
        Me.dgbancos.Name = "dgbancos"
        Me.dgbancos.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgbancos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgbancos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgbancos.Size = New System.Drawing.Size(864, 219)
        Me.dgbancos.TabIndex = 78122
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
        Me.Cid.Width = 58
        '
        'UF
        '
        Me.UF.DataPropertyName = "UF"
        Me.UF.HeaderText = "UF"
        Me.UF.Name = "UF"
        Me.UF.ReadOnly = True
        Me.UF.Visible = False
        Me.UF.Width = 54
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
        Me.Correntista.Width = 110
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
        Me.CCorrentista.Width = 122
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
        Me.seqBanco.Width = 104
        '
        'PostoCop
        '
        Me.PostoCop.DataPropertyName = "PostoCop"
        Me.PostoCop.HeaderText = "PostoCop"
        Me.PostoCop.Name = "PostoCop"
        Me.PostoCop.ReadOnly = True
        Me.PostoCop.Visible = False
        Me.PostoCop.Width = 104
        '
        'seqLocal
        '
        Me.seqLocal.DataPropertyName = "seqLocal"
        Me.seqLocal.HeaderText = "seqLocal"
        Me.seqLocal.Name = "seqLocal"
        Me.seqLocal.ReadOnly = True
        Me.seqLocal.Visible = False
        Me.seqLocal.Width = 97
        '
        'TipoCobranca
        '
        Me.TipoCobranca.DataPropertyName = "TipoCobranca"
        Me.TipoCobranca.HeaderText = "TipoCobranca"
        Me.TipoCobranca.Name = "TipoCobranca"
        Me.TipoCobranca.ReadOnly = True
        Me.TipoCobranca.Visible = False
        Me.TipoCobranca.Width = 132
        '
        'TipoCarteira
        '
        Me.TipoCarteira.DataPropertyName = "TipoCarteira"
        Me.TipoCarteira.HeaderText = "TipoCarteira"
        Me.TipoCarteira.Name = "TipoCarteira"
        Me.TipoCarteira.ReadOnly = True
        Me.TipoCarteira.Visible = False
        Me.TipoCarteira.Width = 120
        '
        'Filler1
        '
        Me.Filler1.DataPropertyName = "Filler1"
        Me.Filler1.HeaderText = "Filler1"
        Me.Filler1.Name = "Filler1"
        Me.Filler1.ReadOnly = True
        Me.Filler1.Visible = False
        Me.Filler1.Width = 76
        '
        'Filler2
        '
        Me.Filler2.DataPropertyName = "Filler2"
        Me.Filler2.HeaderText = "Filler2"
        Me.Filler2.Name = "Filler2"
        Me.Filler2.ReadOnly = True
        Me.Filler2.Visible = False
        Me.Filler2.Width = 76
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Visible = False
        Me.Id.Width = 45
        '
        'Escolha
        '
        Me.Escolha.DataPropertyName = "Escolha"
        Me.Escolha.HeaderText = "Escolha"
        Me.Escolha.Name = "Escolha"
        Me.Escolha.ReadOnly = True
        Me.Escolha.Width = 69
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(5, 422)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(292, 13)
        Me.Label3.TabIndex = 78127
        Me.Label3.Text = "Digite aqui algo que queira que saia impresso em seu boleto."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(693, 354)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 19)
        Me.Label22.TabIndex = 78132
        Me.Label22.Text = "Juros R$ "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(614, 354)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 19)
        Me.Label20.TabIndex = 78131
        Me.Label20.Text = "Multa %"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(777, 354)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 19)
        Me.Label1.TabIndex = 78134
        Me.Label1.Text = "Dias Protesto"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Controls.Add(Me.txtCClifor)
        Me.NsGroupBox2.Controls.Add(Me.Label6)
        Me.NsGroupBox2.Controls.Add(Me.cboCCusto)
        Me.NsGroupBox2.Controls.Add(Me.Label5)
        Me.NsGroupBox2.Controls.Add(Me.txtCConta)
        Me.NsGroupBox2.Controls.Add(Me.Label4)
        Me.NsGroupBox2.Controls.Add(Me.dtVencimento)
        Me.NsGroupBox2.Controls.Add(Me.Label2)
        Me.NsGroupBox2.Controls.Add(Me.txtAvulso)
        Me.NsGroupBox2.Controls.Add(Me.Label7)
        Me.NsGroupBox2.Controls.Add(Me.ShapeContainer2)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(7, 271)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(605, 130)
        Me.NsGroupBox2.TabIndex = 78136
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Gerar Boleto Avulso"
        Me.ToolTip1.SetToolTip(Me.NsGroupBox2, "Este recurso só é liberado em caso de NÃO EXISTIR previamente uma contas à Receber" & _
        " Cadastrada.")
        '
        'txtCClifor
        '
        Me.txtCClifor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtCClifor.BackColor = System.Drawing.Color.Snow
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCClifor.Location = New System.Drawing.Point(118, 98)
        Me.txtCClifor.MaxLength = 888888
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUALFANUMERICO
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(465, 25)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 503
        Me.txtCClifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Você precisa definir uma PESSOA para Gerar um Boleto Avulso")
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtCClifor.WaterMarkText = "Pessoa para Gerar o Boleto (OBRIGATÓRIO)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(17, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 16)
        Me.Label6.TabIndex = 78136
        Me.Label6.Text = "Para QUEM ? :"
        '
        'cboCCusto
        '
        Me.cboCCusto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCCusto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCCusto.ArrowPersonalized = False
        Me.cboCCusto.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.NoArrow
        Me.cboCCusto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCCusto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCCusto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCCusto.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboCCusto.FormattingEnabled = True
        Me.cboCCusto.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCCusto.ItemHeight = 17
        Me.cboCCusto.Location = New System.Drawing.Point(374, 32)
        Me.cboCCusto.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SIM
        Me.cboCCusto.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCCusto.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCCusto.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboCCusto.MEUWatermark = "Opcional"
        Me.cboCCusto.Name = "cboCCusto"
        Me.cboCCusto.PassaFoco = Nothing
        Me.cboCCusto.Size = New System.Drawing.Size(209, 25)
        Me.cboCCusto.SizeHeight = 25
        Me.cboCCusto.TabIndex = 78135
        Me.ToolTip1.SetToolTip(Me.cboCCusto, "Centro de Custos")
        Me.cboCCusto.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCCusto.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Padrão
        Me.cboCCusto.WaterMarkText = "Opcional"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(260, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 78134
        Me.Label5.Text = "Conta Gerencial"
        '
        'txtCConta
        '
        Me.txtCConta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCConta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCConta.ArrowPersonalized = False
        Me.txtCConta.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtCConta.BackColor = System.Drawing.Color.Snow
        Me.txtCConta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCConta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCConta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCConta.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCConta.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCConta.Location = New System.Drawing.Point(263, 60)
        Me.txtCConta.MaxLength = 888888
        Me.txtCConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCConta.MEUDecimais = 2
        Me.txtCConta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCConta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCConta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCConta.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCConta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCConta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUALFANUMERICO
        Me.txtCConta.Name = "txtCConta"
        Me.txtCConta.PassaFoco = Me.txtCClifor
        Me.txtCConta.Size = New System.Drawing.Size(320, 25)
        Me.txtCConta.SizeHeight = 25
        Me.txtCConta.TabIndex = 502
        Me.txtCConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCConta, "Você precisa definir uma conta Gerencial para Gerar um Boleto Avulso")
        Me.txtCConta.UF = Nothing
        Me.txtCConta.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCConta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtCConta.WaterMarkText = "Conta Gerencial (Obrigatório)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(149, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 16)
        Me.Label4.TabIndex = 78132
        Me.Label4.Text = "Vencimento"
        '
        'dtVencimento
        '
        Me.dtVencimento.CalendarTrailingForeColor = System.Drawing.Color.Gold
        Me.dtVencimento.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtVencimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVencimento.Location = New System.Drawing.Point(152, 60)
        Me.dtVencimento.Name = "dtVencimento"
        Me.dtVencimento.Size = New System.Drawing.Size(105, 25)
        Me.dtVencimento.TabIndex = 501
        Me.dtVencimento.Value = New Date(2017, 7, 13, 9, 19, 4, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(17, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 16)
        Me.Label2.TabIndex = 78130
        Me.Label2.Text = "Valor do Boleto"
        '
        'txtAvulso
        '
        Me.txtAvulso.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAvulso.ArrowPersonalized = False
        Me.txtAvulso.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtAvulso.BackColor = System.Drawing.Color.Snow
        Me.txtAvulso.BorderColor = System.Drawing.Color.Red
        Me.txtAvulso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAvulso.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAvulso.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAvulso.Location = New System.Drawing.Point(20, 60)
        Me.txtAvulso.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtAvulso.MEUDecimais = 2
        Me.txtAvulso.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAvulso.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAvulso.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAvulso.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAvulso.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtAvulso.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUVALOR
        Me.txtAvulso.Name = "txtAvulso"
        Me.txtAvulso.PassaFoco = Me.dtVencimento
        Me.txtAvulso.Size = New System.Drawing.Size(126, 25)
        Me.txtAvulso.SizeHeight = 25
        Me.txtAvulso.TabIndex = 500
        Me.txtAvulso.Text = "0,00"
        Me.txtAvulso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAvulso, resources.GetString("txtAvulso.ToolTip"))
        Me.txtAvulso.UF = Nothing
        Me.txtAvulso.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtAvulso.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtAvulso.WaterMarkText = "Obrigatório"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(371, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(185, 16)
        Me.Label7.TabIndex = 78138
        Me.Label7.Text = "Selecione o Centro de Custos"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 27)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(599, 100)
        Me.ShapeContainer2.TabIndex = 78139
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -141
        Me.LineShape2.X2 = 732
        Me.LineShape2.Y1 = 65
        Me.LineShape2.Y2 = 65
        '
        'chkCobranca
        '
        Me.chkCobranca.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCobranca.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkCobranca.Location = New System.Drawing.Point(7, 435)
        Me.chkCobranca.Name = "chkCobranca"
        Me.chkCobranca.Size = New System.Drawing.Size(160, 17)
        Me.chkCobranca.TabIndex = 78138
        Me.chkCobranca.Text = "Endereço de Cobrança"
        Me.ToolTip1.SetToolTip(Me.chkCobranca, "Se marcada esta opção o sistema irá utilizar o Endereço de Correspondência da pess" &
        "oa para emissão deste boleto." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Caso não tenha endereço de cobrança" &
        " o sistema utilizará o endereço normal do cadastro.")
        '
        'optCarne
        '
        Me.optCarne.Font = New System.Drawing.Font("Segoe UI Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCarne.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCarne.Location = New System.Drawing.Point(223, 37)
        Me.optCarne.Name = "optCarne"
        Me.optCarne.Size = New System.Drawing.Size(145, 22)
        Me.optCarne.TabIndex = 78121
        Me.optCarne.Text = "Carne"
        Me.ToolTip1.SetToolTip(Me.optCarne, "Não disponível no momento para o Banco Sicoobi/Bradesco/Brasil")
        '
        'txtDias
        '
        Me.txtDias.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDias.ArrowPersonalized = False
        Me.txtDias.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtDias.BackColor = System.Drawing.SystemColors.Window
        Me.txtDias.BorderColor = System.Drawing.Color.Maroon
        Me.txtDias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDias.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDias.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDias.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDias.Location = New System.Drawing.Point(781, 376)
        Me.txtDias.MaxLength = 888888
        Me.txtDias.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtDias.MEUDecimais = 2
        Me.txtDias.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDias.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDias.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDias.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDias.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtDias.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUALFANUMERICO
        Me.txtDias.Name = "txtDias"
        Me.txtDias.PassaFoco = Nothing
        Me.txtDias.Size = New System.Drawing.Size(78, 25)
        Me.txtDias.SizeHeight = 25
        Me.txtDias.TabIndex = 78133
        Me.txtDias.Text = "5"
        Me.txtDias.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDias, "Dias para protesto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Informar aqui os dias para protesto não leva o títul" &
        "o a protesto a menos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "que seja gerado o arquivo de remessa co" &
        "m a mesma instrução.")
        Me.txtDias.UF = Nothing
        Me.txtDias.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDias.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtDias.WaterMarkText = "5"
        '
        'txtJuros
        '
        Me.txtJuros.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtJuros.ArrowPersonalized = False
        Me.txtJuros.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtJuros.BackColor = System.Drawing.SystemColors.Window
        Me.txtJuros.BorderColor = System.Drawing.Color.Maroon
        Me.txtJuros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJuros.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtJuros.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtJuros.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtJuros.Location = New System.Drawing.Point(697, 376)
        Me.txtJuros.MaxLength = 888888
        Me.txtJuros.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtJuros.MEUDecimais = 2
        Me.txtJuros.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtJuros.MEULostFocusColor = System.Drawing.Color.White
        Me.txtJuros.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtJuros.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtJuros.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtJuros.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUVALOR
        Me.txtJuros.Name = "txtJuros"
        Me.txtJuros.PassaFoco = Nothing
        Me.txtJuros.Size = New System.Drawing.Size(78, 25)
        Me.txtJuros.SizeHeight = 25
        Me.txtJuros.TabIndex = 78130
        Me.txtJuros.Text = "0,00"
        Me.txtJuros.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtJuros, "Valor do Juros que deverá ser cobrado por dia após o vencimento." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chave de Configuraç" &
        "ão 334" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.txtJuros.UF = Nothing
        Me.txtJuros.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtJuros.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtJuros.WaterMarkText = "0,00"
        '
        'txtMora
        '
        Me.txtMora.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMora.ArrowPersonalized = False
        Me.txtMora.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtMora.BackColor = System.Drawing.SystemColors.Window
        Me.txtMora.BorderColor = System.Drawing.Color.Teal
        Me.txtMora.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMora.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMora.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMora.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtMora.Location = New System.Drawing.Point(618, 376)
        Me.txtMora.MaxLength = 888888
        Me.txtMora.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtMora.MEUDecimais = 2
        Me.txtMora.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMora.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMora.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtMora.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtMora.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtMora.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUVALOR
        Me.txtMora.Name = "txtMora"
        Me.txtMora.PassaFoco = Me.txtJuros
        Me.txtMora.Size = New System.Drawing.Size(73, 25)
        Me.txtMora.SizeHeight = 25
        Me.txtMora.TabIndex = 78129
        Me.txtMora.Text = "0,00"
        Me.txtMora.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMora, "Coloque a Taxa de Multa em % (percentual ) que deverá ser cobrada se o título for" &
        " pago com depois do vencimento." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chave de Configuração 302" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.txtMora.UF = Nothing
        Me.txtMora.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtMora.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtMora.WaterMarkText = "0,00"
        '
        'txtReferente
        '
        Me.txtReferente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReferente.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtReferente.ArrowPersonalized = False
        Me.txtReferente.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtReferente.BackColor = System.Drawing.SystemColors.Window
        Me.txtReferente.BorderColor = System.Drawing.Color.Red
        Me.txtReferente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtReferente.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtReferente.Location = New System.Drawing.Point(300, 410)
        Me.txtReferente.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtReferente.MEUDecimais = 2
        Me.txtReferente.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtReferente.MEULostFocusColor = System.Drawing.Color.White
        Me.txtReferente.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtReferente.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtReferente.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtReferente.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUATRaSIM
        Me.txtReferente.Multiline = True
        Me.txtReferente.Name = "txtReferente"
        Me.txtReferente.PassaFoco = Nothing
        Me.txtReferente.Size = New System.Drawing.Size(570, 41)
        Me.txtReferente.SizeHeight = 25
        Me.txtReferente.TabIndex = 78126
        Me.txtReferente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtReferente, "Algumas informações são provenientes das chaves de configuração." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "373,374,375 e 376" &
        ", podendo as mesmas ser alteradas de acordo com suas necessidades.")
        Me.txtReferente.UF = Nothing
        Me.txtReferente.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtReferente.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtReferente.WaterMarkText = "Digite aqui algo que queira que saia impresso em seu boleto."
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
        Me.NsControlButton1.TabIndex = 78130
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'optNormal
        '
        Me.optNormal.Font = New System.Drawing.Font("Segoe UI Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNormal.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNormal.Location = New System.Drawing.Point(323, 37)
        Me.optNormal.Name = "optNormal"
        Me.optNormal.Size = New System.Drawing.Size(145, 22)
        Me.optNormal.TabIndex = 78122
        Me.optNormal.Text = "Normal"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.sair32branco
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(255, 457)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 66)
        Me.Button1.TabIndex = 78128
        Me.Button1.Text = "Quero Desistir."
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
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
        Me.lblMensagem.Location = New System.Drawing.Point(32, 96)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(805, 151)
        Me.lblMensagem.TabIndex = 78124
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.Red
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold)
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = My.Resources.Resources.processar32Branco
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(4, 457)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(251, 66)
        Me.btnGravar.TabIndex = 78123
        Me.btnGravar.Text = "Clique aqui para iniciar o Processo."
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'btnDoContasAreceber
        '
        Me.btnDoContasAreceber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDoContasAreceber.BackColor = System.Drawing.Color.DarkGreen
        Me.btnDoContasAreceber.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDoContasAreceber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDoContasAreceber.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnDoContasAreceber.ForeColor = System.Drawing.Color.White
        Me.btnDoContasAreceber.Image = My.Resources.Resources.buscaFinanceiroBranco32
        Me.btnDoContasAreceber.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDoContasAreceber.Location = New System.Drawing.Point(617, 271)
        Me.btnDoContasAreceber.Name = "btnDoContasAreceber"
        Me.btnDoContasAreceber.Size = New System.Drawing.Size(253, 80)
        Me.btnDoContasAreceber.TabIndex = 78137
        Me.btnDoContasAreceber.Text = "Selecionar Documentos do" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Contas à Receber para Converter."
        Me.btnDoContasAreceber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDoContasAreceber.UseVisualStyleBackColor = False
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox1.Controls.Add(Me.optNormal)
        Me.NsGroupBox1.Controls.Add(Me.optCarne)
        Me.NsGroupBox1.Controls.Add(Me.optEntrega)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(397, 457)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(472, 64)
        Me.NsGroupBox1.TabIndex = 78121
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Opções - Escolha como quer que seu Boleto seja Impresso"
        '
        'optEntrega
        '
        Me.optEntrega.Checked = True
        Me.optEntrega.Font = New System.Drawing.Font("Segoe UI Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEntrega.ForeColor = System.Drawing.Color.SteelBlue
        Me.optEntrega.Location = New System.Drawing.Point(113, 37)
        Me.optEntrega.Name = "optEntrega"
        Me.optEntrega.Size = New System.Drawing.Size(145, 22)
        Me.optEntrega.TabIndex = 78120
        Me.optEntrega.TabStop = True
        Me.optEntrega.Text = "Entrega"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(878, 559)
        Me.ShapeContainer1.TabIndex = 78139
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 0
        Me.LineShape3.X2 = 876
        Me.LineShape3.Y1 = 268
        Me.LineShape3.Y2 = 268
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 0
        Me.LineShape1.X2 = 881
        Me.LineShape1.Y1 = 406
        Me.LineShape1.Y2 = 406
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 489)
        Me.lblLeft.TabIndex = 78178
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label8.Location = New System.Drawing.Point(874, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(4, 489)
        Me.Label8.TabIndex = 78179
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblRight)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 531)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(878, 28)
        Me.SolarPanel1.TabIndex = 77951
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(874, 0)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 28)
        Me.lblRight.TabIndex = 78177
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(527, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(878, 42)
        Me.SolarBarraMenu.TabIndex = 77950
        '
        'lblRotulo
        '
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Location = New System.Drawing.Point(47, 4)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(370, 30)
        Me.lblRotulo.TabIndex = 18
        Me.lblRotulo.Text = "Escolha um Banco"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(821, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.boleto_bancario
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmChamaBoleto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(878, 559)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.chkCobranca)
        Me.Controls.Add(Me.btnDoContasAreceber)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDias)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtJuros)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtMora)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtReferente)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.dgbancos)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmChamaBoleto"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Emissão de Boletos"
        CType(Me.dgbancos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox2.PerformLayout()
        Me.NsGroupBox1.ResumeLayout(False)
        CType(Me.SolarPanel1, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.SolarPanel1, System.Windows.Forms.Control).PerformLayout()
        CType(Me.SolarBarraMenu, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.SolarPanel2, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
