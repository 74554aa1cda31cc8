Partial Class frmChequesdeTerceiros
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChequesdeTerceiros))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.TabCheques = New System.Windows.Forms.TabControl()
        Me.TabRelacao = New System.Windows.Forms.TabPage()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.dgvFolhas = New System.Windows.Forms.DataGridView()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Agencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Banco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVenc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NPort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.desab = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FOTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabDados = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New System.Windows.Forms.Panel()
        Me.picImagem = New System.Windows.Forms.PictureBox()
        Me.picImagemX = New System.Windows.Forms.PictureBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lstDocs = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.tm1 = New System.Windows.Forms.Timer()
        Me.tm2 = New System.Windows.Forms.Timer()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.txtTotal = New Solar.Core.SolarTextBox_()
        Me.txtPerdidos = New Solar.Core.SolarTextBox_()
        Me.txtAVencer = New Solar.Core.SolarTextBox_()
        Me.txtPraHoje = New Solar.Core.SolarTextBox_()
        Me.txtAVista = New Solar.Core.SolarTextBox_()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optApenasNaoEnviados = New System.Windows.Forms.RadioButton()
        Me.optTodosCarteira = New System.Windows.Forms.RadioButton()
        Me.optAgencia = New System.Windows.Forms.RadioButton()
        Me.optEmitente = New System.Windows.Forms.RadioButton()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.cboFiltro = New Solar.Core.SolarComboBox_()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optBloqu = New System.Windows.Forms.RadioButton()
        Me.optTodos = New System.Windows.Forms.RadioButton()
        Me.optObs = New System.Windows.Forms.RadioButton()
        Me.optValor = New System.Windows.Forms.RadioButton()
        Me.optDest = New System.Windows.Forms.RadioButton()
        Me.optPortador = New System.Windows.Forms.RadioButton()
        Me.optConta = New System.Windows.Forms.RadioButton()
        Me.optDoc = New System.Windows.Forms.RadioButton()
        Me.optNBanco = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.SolarLabel16 = New Solar.Core.SolarLabel()
        Me.txtCConta = New Solar.Core.SolarTextBox_()
        Me.txtObsBanco = New Solar.Core.SolarTextBox_()
        Me.SolarUIButtonRodape9 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarLabel21 = New Solar.Core.SolarLabel()
        Me.cboDesab = New Solar.Core.SolarComboBox_()
        Me.SolarLabel11 = New Solar.Core.SolarLabel()
        Me.SolarLabel17 = New Solar.Core.SolarLabel()
        Me.SolarLabel15 = New Solar.Core.SolarLabel()
        Me.txtDocBanco = New Solar.Core.SolarTextBox_()
        Me.SolarLabel14 = New Solar.Core.SolarLabel()
        Me.mskdEnvj = New Solar.Core.SolarLabel()
        Me.mskDEnv = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel13 = New Solar.Core.SolarLabel()
        Me.txtCDest = New Solar.Core.SolarTextBox_()
        Me.cboBanco = New Solar.Core.SolarComboBox_()
        Me.SolarLabel12 = New Solar.Core.SolarLabel()
        Me.txtObs = New Solar.Core.SolarTextBox_()
        Me.txtValor = New Solar.Core.SolarTextBox_()
        Me.txtAgencia = New Solar.Core.SolarTextBox_()
        Me.txtCCor = New Solar.Core.SolarTextBox_()
        Me.txtCPort = New Solar.Core.SolarTextBox_()
        Me.txtCEmit = New Solar.Core.SolarTextBox_()
        Me.SolarLabel9 = New Solar.Core.SolarLabel()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.SolarLabel10 = New Solar.Core.SolarLabel()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.txtBanco = New Solar.Core.SolarTextBox_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.mskDVenc = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.mskDEmis = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.mskDMov = New Solar.Core.SolarDataPicker_()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.lblID = New Solar.Core.SolarLabel()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblRegistros = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.TabCheques.SuspendLayout()
        Me.TabRelacao.SuspendLayout()
        CType(Me.dgvFolhas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDados.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        CType(Me.picImagem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImagemX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 0)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 709)
        Me.lblLeft.TabIndex = 78196
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1017, 0)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 709)
        Me.lblRight.TabIndex = 78197
        '
        'TabCheques
        '
        Me.TabCheques.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabCheques.Controls.Add(Me.TabRelacao)
        Me.TabCheques.Controls.Add(Me.TabDados)
        Me.TabCheques.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.TabCheques.ItemSize = New System.Drawing.Size(94, 38)
        Me.TabCheques.Location = New System.Drawing.Point(4, 42)
        Me.TabCheques.Name = "TabCheques"
        Me.TabCheques.SelectedIndex = 0
        Me.TabCheques.Size = New System.Drawing.Size(1013, 597)
        Me.TabCheques.TabIndex = 78198
        '
        'TabRelacao
        '
        Me.TabRelacao.Controls.Add(Me.Button12)
        Me.TabRelacao.Controls.Add(Me.Label5)
        Me.TabRelacao.Controls.Add(Me.txtTotal)
        Me.TabRelacao.Controls.Add(Me.Label4)
        Me.TabRelacao.Controls.Add(Me.txtPerdidos)
        Me.TabRelacao.Controls.Add(Me.Label2)
        Me.TabRelacao.Controls.Add(Me.txtAVencer)
        Me.TabRelacao.Controls.Add(Me.Label1)
        Me.TabRelacao.Controls.Add(Me.txtPraHoje)
        Me.TabRelacao.Controls.Add(Me.txtAVista)
        Me.TabRelacao.Controls.Add(Me.Label3)
        Me.TabRelacao.Controls.Add(Me.pnBusca)
        Me.TabRelacao.Controls.Add(Me.lblMensagem)
        Me.TabRelacao.Controls.Add(Me.dgvFolhas)
        Me.TabRelacao.Controls.Add(Me.ShapeContainer2)
        Me.TabRelacao.Location = New System.Drawing.Point(4, 42)
        Me.TabRelacao.Name = "TabRelacao"
        Me.TabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRelacao.Size = New System.Drawing.Size(1005, 551)
        Me.TabRelacao.TabIndex = 0
        Me.TabRelacao.Text = "Relação de Cheques"
        Me.TabRelacao.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button12.BackColor = System.Drawing.Color.Green
        Me.Button12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.White
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button12.Location = New System.Drawing.Point(839, 489)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(160, 56)
        Me.Button12.TabIndex = 78296
        Me.Button12.Text = "Exportar para Excel"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button12, "Exportar Relação acima para Excel")
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(587, 490)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 18)
        Me.Label5.TabIndex = 78322
        Me.Label5.Text = "Total Geral"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(441, 490)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 18)
        Me.Label4.TabIndex = 78320
        Me.Label4.Text = "Perdidos"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(295, 490)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 18)
        Me.Label2.TabIndex = 78318
        Me.Label2.Text = "A Vencer"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(149, 490)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 18)
        Me.Label1.TabIndex = 78316
        Me.Label1.Text = "Para Hoje"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(6, 490)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 18)
        Me.Label3.TabIndex = 78314
        Me.Label3.Text = "A Vista"
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 523
        Me.LineShape1.X2 = 523
        Me.LineShape1.Y1 = -3
        Me.LineShape1.Y2 = 85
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
        Me.lblMensagem.Location = New System.Drawing.Point(44, 203)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(919, 160)
        Me.lblMensagem.TabIndex = 78310
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'dgvFolhas
        '
        Me.dgvFolhas.AllowDrop = True
        Me.dgvFolhas.AllowUserToAddRows = False
        Me.dgvFolhas.AllowUserToDeleteRows = False
        Me.dgvFolhas.AllowUserToResizeRows = False
        Me.dgvFolhas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvFolhas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvFolhas.BackgroundColor = System.Drawing.Color.White
        Me.dgvFolhas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFolhas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFolhas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFolhas.ColumnHeadersHeight = 31
        Me.dgvFolhas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Doc, Me.Agencia, Me.CCor, Me.Banco, Me.Valor, Me.DVenc, Me.NPort, Me.id, Me.desab, Me.FOTO})
        Me.dgvFolhas.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFolhas.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvFolhas.EnableHeadersVisualStyles = False
        Me.dgvFolhas.GridColor = System.Drawing.Color.White
        Me.dgvFolhas.Location = New System.Drawing.Point(4, 90)
        Me.dgvFolhas.MultiSelect = False
        Me.dgvFolhas.Name = "dgvFolhas"
        Me.dgvFolhas.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFolhas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvFolhas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFolhas.Size = New System.Drawing.Size(996, 386)
        Me.dgvFolhas.TabIndex = 78311
        '
        'Doc
        '
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Cheque"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        '
        'Agencia
        '
        Me.Agencia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Agencia.DataPropertyName = "Agencia"
        Me.Agencia.HeaderText = "Agencia"
        Me.Agencia.Name = "Agencia"
        Me.Agencia.ReadOnly = True
        '
        'CCor
        '
        Me.CCor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CCor.DataPropertyName = "CCor"
        Me.CCor.HeaderText = "Conta"
        Me.CCor.Name = "CCor"
        Me.CCor.ReadOnly = True
        Me.CCor.Width = 80
        '
        'Banco
        '
        Me.Banco.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Banco.DataPropertyName = "Banco"
        Me.Banco.HeaderText = "Banco"
        Me.Banco.Name = "Banco"
        Me.Banco.ReadOnly = True
        '
        'Valor
        '
        Me.Valor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle4.Format = "n2"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle4
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        '
        'DVenc
        '
        Me.DVenc.DataPropertyName = "DVenc"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DVenc.DefaultCellStyle = DataGridViewCellStyle5
        Me.DVenc.HeaderText = "Vencimento"
        Me.DVenc.Name = "DVenc"
        Me.DVenc.ReadOnly = True
        Me.DVenc.Visible = False
        Me.DVenc.Width = 114
        '
        'NPort
        '
        Me.NPort.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NPort.DataPropertyName = "NPort"
        Me.NPort.HeaderText = "Portador"
        Me.NPort.Name = "NPort"
        Me.NPort.ReadOnly = True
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
        'desab
        '
        Me.desab.DataPropertyName = "desab"
        Me.desab.HeaderText = "desab"
        Me.desab.Name = "desab"
        Me.desab.ReadOnly = True
        Me.desab.Visible = False
        Me.desab.Width = 57
        '
        'FOTO
        '
        Me.FOTO.DataPropertyName = "FOTO"
        Me.FOTO.HeaderText = "FOTO"
        Me.FOTO.Name = "FOTO"
        Me.FOTO.ReadOnly = True
        Me.FOTO.Visible = False
        Me.FOTO.Width = 75
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(999, 545)
        Me.ShapeContainer2.TabIndex = 78312
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -68
        Me.LineShape2.X2 = 1067
        Me.LineShape2.Y1 = 479
        Me.LineShape2.Y2 = 479
        '
        'TabDados
        '
        Me.TabDados.Controls.Add(Me.pnCadastros)
        Me.TabDados.Location = New System.Drawing.Point(4, 42)
        Me.TabDados.Name = "TabDados"
        Me.TabDados.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDados.Size = New System.Drawing.Size(1005, 551)
        Me.TabDados.TabIndex = 1
        Me.TabDados.Text = "Dados do Cheque"
        Me.TabDados.UseVisualStyleBackColor = True
        '
        'pnCadastros
        '
        Me.pnCadastros.Controls.Add(Me.picImagem)
        Me.pnCadastros.Controls.Add(Me.picImagemX)
        Me.pnCadastros.Controls.Add(Me.SolarLabel16)
        Me.pnCadastros.Controls.Add(Me.Button4)
        Me.pnCadastros.Controls.Add(Me.txtCConta)
        Me.pnCadastros.Controls.Add(Me.Button3)
        Me.pnCadastros.Controls.Add(Me.Button2)
        Me.pnCadastros.Controls.Add(Me.SolarUIButtonRodape9)
        Me.pnCadastros.Controls.Add(Me.SolarLabel21)
        Me.pnCadastros.Controls.Add(Me.cboDesab)
        Me.pnCadastros.Controls.Add(Me.SolarLabel11)
        Me.pnCadastros.Controls.Add(Me.GroupBox1)
        Me.pnCadastros.Controls.Add(Me.cboBanco)
        Me.pnCadastros.Controls.Add(Me.SolarLabel12)
        Me.pnCadastros.Controls.Add(Me.txtObs)
        Me.pnCadastros.Controls.Add(Me.txtValor)
        Me.pnCadastros.Controls.Add(Me.SolarLabel9)
        Me.pnCadastros.Controls.Add(Me.Label6)
        Me.pnCadastros.Controls.Add(Me.SolarLabel8)
        Me.pnCadastros.Controls.Add(Me.txtCEmit)
        Me.pnCadastros.Controls.Add(Me.SolarLabel10)
        Me.pnCadastros.Controls.Add(Me.txtCPort)
        Me.pnCadastros.Controls.Add(Me.txtCCor)
        Me.pnCadastros.Controls.Add(Me.SolarLabel7)
        Me.pnCadastros.Controls.Add(Me.txtAgencia)
        Me.pnCadastros.Controls.Add(Me.SolarLabel6)
        Me.pnCadastros.Controls.Add(Me.SolarLabel5)
        Me.pnCadastros.Controls.Add(Me.txtBanco)
        Me.pnCadastros.Controls.Add(Me.SolarLabel4)
        Me.pnCadastros.Controls.Add(Me.mskDVenc)
        Me.pnCadastros.Controls.Add(Me.SolarLabel3)
        Me.pnCadastros.Controls.Add(Me.mskDEmis)
        Me.pnCadastros.Controls.Add(Me.SolarLabel2)
        Me.pnCadastros.Controls.Add(Me.mskDMov)
        Me.pnCadastros.Controls.Add(Me.txtDoc)
        Me.pnCadastros.Controls.Add(Me.SolarLabel1)
        Me.pnCadastros.Controls.Add(Me.lblID)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(999, 545)
        Me.pnCadastros.TabIndex = 0
        '
        'picImagem
        '
        Me.picImagem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImagem.Image = My.Resources.Resources.sem
        Me.picImagem.Location = New System.Drawing.Point(174, 226)
        Me.picImagem.Name = "picImagem"
        Me.picImagem.Size = New System.Drawing.Size(800, 156)
        Me.picImagem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImagem.TabIndex = 78321
        Me.picImagem.TabStop = False
        Me.picImagem.Tag = "v"
        '
        'picImagemX
        '
        Me.picImagemX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImagemX.Image = My.Resources.Resources.sem
        Me.picImagemX.Location = New System.Drawing.Point(174, 226)
        Me.picImagemX.Name = "picImagemX"
        Me.picImagemX.Size = New System.Drawing.Size(800, 156)
        Me.picImagemX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImagemX.TabIndex = 78315
        Me.picImagemX.TabStop = False
        Me.picImagemX.Tag = "v"
        Me.picImagemX.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Red
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(26, 305)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(142, 36)
        Me.Button4.TabIndex = 78320
        Me.Button4.Tag = "t"
        Me.Button4.Text = "Deletar"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button4, "Trocar Imagem")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Green
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = My.Resources.Resources.okBranco32
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(26, 226)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(142, 77)
        Me.Button3.TabIndex = 78319
        Me.Button3.Tag = "t"
        Me.Button3.Text = "Confirmar"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button3, "Clique aqui para CONFIRMAR A FOTO.")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(26, 343)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(142, 39)
        Me.Button2.TabIndex = 78318
        Me.Button2.Tag = "t"
        Me.Button2.Text = "Tirar Foto"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "Clique aqui para CAPTURAR UMA FOTO do documento  que  IDENTIFICA o Pagamento ou R" & _
        "ecebimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "É NECESSÁRIO UMA WEBCAM")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SolarLabel17)
        Me.GroupBox1.Controls.Add(Me.lstDocs)
        Me.GroupBox1.Controls.Add(Me.SolarLabel15)
        Me.GroupBox1.Controls.Add(Me.txtDocBanco)
        Me.GroupBox1.Controls.Add(Me.SolarLabel14)
        Me.GroupBox1.Controls.Add(Me.txtObsBanco)
        Me.GroupBox1.Controls.Add(Me.mskdEnvj)
        Me.GroupBox1.Controls.Add(Me.mskDEnv)
        Me.GroupBox1.Controls.Add(Me.SolarLabel13)
        Me.GroupBox1.Controls.Add(Me.txtCDest)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox1.Location = New System.Drawing.Point(21, 388)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(953, 153)
        Me.GroupBox1.TabIndex = 78270
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mandar para Conta / Depositar"
        '
        'lstDocs
        '
        Me.lstDocs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstDocs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDocs.FormattingEnabled = True
        Me.lstDocs.ItemHeight = 15
        Me.lstDocs.Location = New System.Drawing.Point(113, 85)
        Me.lstDocs.Name = "lstDocs"
        Me.lstDocs.ScrollAlwaysVisible = True
        Me.lstDocs.Size = New System.Drawing.Size(248, 62)
        Me.lstDocs.TabIndex = 78274
        Me.ToolTip1.SetToolTip(Me.lstDocs, resources.GetString("lstDocs.ToolTip"))
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label6.Location = New System.Drawing.Point(11, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(4, 496)
        Me.Label6.TabIndex = 78264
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
        Me.btnLimpar.Location = New System.Drawing.Point(891, 645)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 78203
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
        Me.btnPesquisar.Location = New System.Drawing.Point(386, 645)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 78202
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'btnExcluir
        '
        Me.btnExcluir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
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
        Me.btnExcluir.Location = New System.Drawing.Point(260, 645)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 78201
        Me.btnExcluir.Tag = "nao"
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'btnEditar
        '
        Me.btnEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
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
        Me.btnEditar.Location = New System.Drawing.Point(134, 645)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 78200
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
        Me.btnNovo.Location = New System.Drawing.Point(8, 645)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 78199
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.AutoSize = True
        Me.btnImprimir.BackColor = System.Drawing.Color.LightGray
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnImprimir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.Black
        Me.btnImprimir.Location = New System.Drawing.Point(512, 645)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(120, 30)
        Me.btnImprimir.TabIndex = 78204
        Me.btnImprimir.Tag = "nao"
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'txtTotal
        '
        Me.txtTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotal.ArrowPersonalized = False
        Me.txtTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtTotal.BackColor = System.Drawing.Color.Silver
        Me.txtTotal.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Larger
        Me.txtTotal.ForeColor = System.Drawing.Color.Black
        Me.txtTotal.Location = New System.Drawing.Point(590, 511)
        Me.txtTotal.MaxLength = 8
        Me.txtTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtTotal.MEUDecimais = 2
        Me.txtTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtTotal.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.IntegerDecimal
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.PassaFoco = Nothing
        Me.txtTotal.Size = New System.Drawing.Size(140, 34)
        Me.txtTotal.SizeHeight = 25
        Me.txtTotal.TabIndex = 78321
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal.UF = Nothing
        Me.txtTotal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtTotal.WaterMarkText = ""
        '
        'txtPerdidos
        '
        Me.txtPerdidos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPerdidos.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPerdidos.ArrowPersonalized = False
        Me.txtPerdidos.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtPerdidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPerdidos.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPerdidos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPerdidos.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPerdidos.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtPerdidos.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Larger
        Me.txtPerdidos.ForeColor = System.Drawing.Color.White
        Me.txtPerdidos.Location = New System.Drawing.Point(444, 511)
        Me.txtPerdidos.MaxLength = 8
        Me.txtPerdidos.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtPerdidos.MEUDecimais = 2
        Me.txtPerdidos.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPerdidos.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPerdidos.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtPerdidos.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtPerdidos.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPerdidos.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.IntegerDecimal
        Me.txtPerdidos.Name = "txtPerdidos"
        Me.txtPerdidos.PassaFoco = Nothing
        Me.txtPerdidos.Size = New System.Drawing.Size(140, 34)
        Me.txtPerdidos.SizeHeight = 25
        Me.txtPerdidos.TabIndex = 78319
        Me.txtPerdidos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPerdidos.UF = Nothing
        Me.txtPerdidos.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtPerdidos.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtPerdidos.WaterMarkText = ""
        '
        'txtAVencer
        '
        Me.txtAVencer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAVencer.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAVencer.ArrowPersonalized = False
        Me.txtAVencer.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtAVencer.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtAVencer.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAVencer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAVencer.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAVencer.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtAVencer.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Larger
        Me.txtAVencer.ForeColor = System.Drawing.Color.White
        Me.txtAVencer.Location = New System.Drawing.Point(298, 511)
        Me.txtAVencer.MaxLength = 8
        Me.txtAVencer.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtAVencer.MEUDecimais = 2
        Me.txtAVencer.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAVencer.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAVencer.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtAVencer.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtAVencer.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAVencer.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.IntegerDecimal
        Me.txtAVencer.Name = "txtAVencer"
        Me.txtAVencer.PassaFoco = Nothing
        Me.txtAVencer.Size = New System.Drawing.Size(140, 34)
        Me.txtAVencer.SizeHeight = 25
        Me.txtAVencer.TabIndex = 78317
        Me.txtAVencer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAVencer.UF = Nothing
        Me.txtAVencer.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAVencer.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtAVencer.WaterMarkText = ""
        '
        'txtPraHoje
        '
        Me.txtPraHoje.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPraHoje.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPraHoje.ArrowPersonalized = False
        Me.txtPraHoje.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtPraHoje.BackColor = System.Drawing.Color.Gold
        Me.txtPraHoje.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPraHoje.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPraHoje.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPraHoje.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtPraHoje.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Larger
        Me.txtPraHoje.ForeColor = System.Drawing.Color.Black
        Me.txtPraHoje.Location = New System.Drawing.Point(152, 511)
        Me.txtPraHoje.MaxLength = 8
        Me.txtPraHoje.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtPraHoje.MEUDecimais = 2
        Me.txtPraHoje.MEUFocusColor = System.Drawing.Color.DarkGoldenrod
        Me.txtPraHoje.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPraHoje.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtPraHoje.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtPraHoje.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPraHoje.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.IntegerDecimal
        Me.txtPraHoje.Name = "txtPraHoje"
        Me.txtPraHoje.PassaFoco = Nothing
        Me.txtPraHoje.Size = New System.Drawing.Size(140, 34)
        Me.txtPraHoje.SizeHeight = 25
        Me.txtPraHoje.TabIndex = 78315
        Me.txtPraHoje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPraHoje.UF = Nothing
        Me.txtPraHoje.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtPraHoje.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtPraHoje.WaterMarkText = ""
        '
        'txtAVista
        '
        Me.txtAVista.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAVista.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAVista.ArrowPersonalized = False
        Me.txtAVista.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtAVista.BackColor = System.Drawing.Color.Green
        Me.txtAVista.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAVista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAVista.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAVista.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtAVista.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Larger
        Me.txtAVista.ForeColor = System.Drawing.Color.White
        Me.txtAVista.Location = New System.Drawing.Point(6, 511)
        Me.txtAVista.MaxLength = 8
        Me.txtAVista.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtAVista.MEUDecimais = 2
        Me.txtAVista.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAVista.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAVista.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtAVista.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtAVista.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAVista.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.IntegerDecimal
        Me.txtAVista.Name = "txtAVista"
        Me.txtAVista.PassaFoco = Nothing
        Me.txtAVista.Size = New System.Drawing.Size(140, 34)
        Me.txtAVista.SizeHeight = 25
        Me.txtAVista.TabIndex = 78313
        Me.txtAVista.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAVista.UF = Nothing
        Me.txtAVista.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAVista.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtAVista.WaterMarkText = ""
        '
        'pnBusca
        '
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.Panel2)
        Me.pnBusca.Controls.Add(Me.optAgencia)
        Me.pnBusca.Controls.Add(Me.optEmitente)
        Me.pnBusca.Controls.Add(Me.dtFim)
        Me.pnBusca.Controls.Add(Me.dtInicio)
        Me.pnBusca.Controls.Add(Me.cboFiltro)
        Me.pnBusca.Controls.Add(Me.Label19)
        Me.pnBusca.Controls.Add(Me.Panel1)
        Me.pnBusca.Controls.Add(Me.optObs)
        Me.pnBusca.Controls.Add(Me.optValor)
        Me.pnBusca.Controls.Add(Me.optDest)
        Me.pnBusca.Controls.Add(Me.optPortador)
        Me.pnBusca.Controls.Add(Me.optConta)
        Me.pnBusca.Controls.Add(Me.optDoc)
        Me.pnBusca.Controls.Add(Me.optNBanco)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Controls.Add(Me.ShapeContainer1)
        Me.pnBusca.Location = New System.Drawing.Point(4, 3)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(996, 85)
        Me.pnBusca.TabIndex = 78204
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optApenasNaoEnviados)
        Me.Panel2.Controls.Add(Me.optTodosCarteira)
        Me.Panel2.Location = New System.Drawing.Point(625, 30)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(111, 50)
        Me.Panel2.TabIndex = 78131
        '
        'optApenasNaoEnviados
        '
        Me.optApenasNaoEnviados.AutoSize = True
        Me.optApenasNaoEnviados.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optApenasNaoEnviados.ForeColor = System.Drawing.Color.SteelBlue
        Me.optApenasNaoEnviados.Location = New System.Drawing.Point(3, 28)
        Me.optApenasNaoEnviados.Name = "optApenasNaoEnviados"
        Me.optApenasNaoEnviados.Size = New System.Drawing.Size(97, 19)
        Me.optApenasNaoEnviados.TabIndex = 77985
        Me.optApenasNaoEnviados.Text = "Não Enviados"
        Me.optApenasNaoEnviados.UseVisualStyleBackColor = True
        '
        'optTodosCarteira
        '
        Me.optTodosCarteira.AutoSize = True
        Me.optTodosCarteira.Checked = True
        Me.optTodosCarteira.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optTodosCarteira.ForeColor = System.Drawing.Color.SteelBlue
        Me.optTodosCarteira.Location = New System.Drawing.Point(3, 8)
        Me.optTodosCarteira.Name = "optTodosCarteira"
        Me.optTodosCarteira.Size = New System.Drawing.Size(56, 19)
        Me.optTodosCarteira.TabIndex = 77984
        Me.optTodosCarteira.TabStop = True
        Me.optTodosCarteira.Text = "Todos"
        Me.optTodosCarteira.UseVisualStyleBackColor = True
        '
        'optAgencia
        '
        Me.optAgencia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optAgencia.ForeColor = System.Drawing.Color.SteelBlue
        Me.optAgencia.Location = New System.Drawing.Point(106, 54)
        Me.optAgencia.Name = "optAgencia"
        Me.optAgencia.Size = New System.Drawing.Size(101, 20)
        Me.optAgencia.TabIndex = 77976
        Me.optAgencia.Text = "Agência"
        '
        'optEmitente
        '
        Me.optEmitente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optEmitente.ForeColor = System.Drawing.Color.SteelBlue
        Me.optEmitente.Location = New System.Drawing.Point(386, 30)
        Me.optEmitente.Name = "optEmitente"
        Me.optEmitente.Size = New System.Drawing.Size(134, 20)
        Me.optEmitente.TabIndex = 77982
        Me.optEmitente.Text = "Emitente do Cheque"
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Color_Invert
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Normal
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(762, 2)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(103, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 77987
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Color_Invert
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Normal
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(651, 2)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(105, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 77986
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'cboFiltro
        '
        Me.cboFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFiltro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltro.ArrowPersonalized = False
        Me.cboFiltro.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Color_Invert
        Me.cboFiltro.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboFiltro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltro.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltro.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Normal
        Me.cboFiltro.FormattingEnabled = True
        Me.cboFiltro.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltro.ItemHeight = 17
        Me.cboFiltro.Items.AddRange(New Object() {"Movimento", "Emissão", "Vencimento", "Envio"})
        Me.cboFiltro.Location = New System.Drawing.Point(870, 2)
        Me.cboFiltro.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SIM
        Me.cboFiltro.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltro.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltro.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboFiltro.MEUWatermark = "Opcional"
        Me.cboFiltro.Name = "cboFiltro"
        Me.cboFiltro.PassaFoco = Nothing
        Me.cboFiltro.Size = New System.Drawing.Size(121, 25)
        Me.cboFiltro.SizeHeight = 25
        Me.cboFiltro.TabIndex = 78130
        Me.cboFiltro.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltro.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Normal
        Me.cboFiltro.WaterMarkText = "Opcional"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.Label19.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label19.Location = New System.Drawing.Point(526, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(123, 16)
        Me.Label19.TabIndex = 78129
        Me.Label19.Text = "Que estejam entre.."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optBloqu)
        Me.Panel1.Controls.Add(Me.optTodos)
        Me.Panel1.Location = New System.Drawing.Point(526, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(93, 50)
        Me.Panel1.TabIndex = 77985
        '
        'optBloqu
        '
        Me.optBloqu.AutoSize = True
        Me.optBloqu.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optBloqu.ForeColor = System.Drawing.Color.SteelBlue
        Me.optBloqu.Location = New System.Drawing.Point(3, 28)
        Me.optBloqu.Name = "optBloqu"
        Me.optBloqu.Size = New System.Drawing.Size(87, 19)
        Me.optBloqu.TabIndex = 77985
        Me.optBloqu.Text = "Bloqueados"
        Me.optBloqu.UseVisualStyleBackColor = True
        '
        'optTodos
        '
        Me.optTodos.AutoSize = True
        Me.optTodos.Checked = True
        Me.optTodos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optTodos.ForeColor = System.Drawing.Color.SteelBlue
        Me.optTodos.Location = New System.Drawing.Point(3, 8)
        Me.optTodos.Name = "optTodos"
        Me.optTodos.Size = New System.Drawing.Size(56, 19)
        Me.optTodos.TabIndex = 77984
        Me.optTodos.TabStop = True
        Me.optTodos.Text = "Todos"
        Me.optTodos.UseVisualStyleBackColor = True
        '
        'optObs
        '
        Me.optObs.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optObs.ForeColor = System.Drawing.Color.SteelBlue
        Me.optObs.Location = New System.Drawing.Point(386, 5)
        Me.optObs.Name = "optObs"
        Me.optObs.Size = New System.Drawing.Size(131, 21)
        Me.optObs.TabIndex = 77983
        Me.optObs.Text = "Observações"
        '
        'optValor
        '
        Me.optValor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optValor.ForeColor = System.Drawing.Color.SteelBlue
        Me.optValor.Location = New System.Drawing.Point(386, 54)
        Me.optValor.Name = "optValor"
        Me.optValor.Size = New System.Drawing.Size(131, 20)
        Me.optValor.TabIndex = 77981
        Me.optValor.Text = "Valor do Cheque"
        '
        'optDest
        '
        Me.optDest.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDest.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDest.Location = New System.Drawing.Point(237, 54)
        Me.optDest.Name = "optDest"
        Me.optDest.Size = New System.Drawing.Size(163, 20)
        Me.optDest.TabIndex = 77980
        Me.optDest.Text = "Destinatário do Cheque"
        '
        'optPortador
        '
        Me.optPortador.Checked = True
        Me.optPortador.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optPortador.ForeColor = System.Drawing.Color.SteelBlue
        Me.optPortador.Location = New System.Drawing.Point(237, 30)
        Me.optPortador.Name = "optPortador"
        Me.optPortador.Size = New System.Drawing.Size(143, 20)
        Me.optPortador.TabIndex = 77978
        Me.optPortador.TabStop = True
        Me.optPortador.Text = "Portador do Cheque"
        '
        'optConta
        '
        Me.optConta.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optConta.ForeColor = System.Drawing.Color.SteelBlue
        Me.optConta.Location = New System.Drawing.Point(237, 5)
        Me.optConta.Name = "optConta"
        Me.optConta.Size = New System.Drawing.Size(94, 20)
        Me.optConta.TabIndex = 77977
        Me.optConta.Text = "Conta"
        '
        'optDoc
        '
        Me.optDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDoc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDoc.Location = New System.Drawing.Point(106, 30)
        Me.optDoc.Name = "optDoc"
        Me.optDoc.Size = New System.Drawing.Size(135, 20)
        Me.optDoc.TabIndex = 77975
        Me.optDoc.Text = "Número do Cheque"
        '
        'optNBanco
        '
        Me.optNBanco.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNBanco.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNBanco.Location = New System.Drawing.Point(106, 5)
        Me.optNBanco.Name = "optNBanco"
        Me.optNBanco.Size = New System.Drawing.Size(135, 20)
        Me.optNBanco.TabIndex = 22
        Me.optNBanco.Text = "Nome do Banco"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(98, 81)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtParametro.Location = New System.Drawing.Point(742, 53)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(249, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(994, 83)
        Me.ShapeContainer1.TabIndex = 77979
        Me.ShapeContainer1.TabStop = False
        '
        'SolarLabel16
        '
        Me.SolarLabel16.AutoSize = True
        Me.SolarLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel16.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel16.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel16.Location = New System.Drawing.Point(962, 537)
        Me.SolarLabel16.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel16.Name = "SolarLabel16"
        Me.SolarLabel16.Size = New System.Drawing.Size(106, 19)
        Me.SolarLabel16.TabIndex = 78273
        Me.SolarLabel16.Text = "Conta Gerencial"
        Me.SolarLabel16.Visible = False
        '
        'txtCConta
        '
        Me.txtCConta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCConta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCConta.ArrowPersonalized = False
        Me.txtCConta.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtCConta.BackColor = System.Drawing.Color.White
        Me.txtCConta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCConta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCConta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCConta.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCConta.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtCConta.Location = New System.Drawing.Point(966, 560)
        Me.txtCConta.MaxLength = 888888
        Me.txtCConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtCConta.MEUDecimais = 2
        Me.txtCConta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCConta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCConta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtCConta.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCConta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCConta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Generico
        Me.txtCConta.Name = "txtCConta"
        Me.txtCConta.PassaFoco = Me.txtObsBanco
        Me.txtCConta.Size = New System.Drawing.Size(332, 25)
        Me.txtCConta.SizeHeight = 25
        Me.txtCConta.TabIndex = 15
        Me.txtCConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCConta, "Conta Gerencial do pagamento ou recebimento." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apague o Conteúdo e pressione ENTER para abrir a caixa de PESQUISA.")
        Me.txtCConta.UF = Nothing
        Me.txtCConta.Visible = False
        Me.txtCConta.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCConta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtCConta.WaterMarkText = "Conta Gerencial"
        '
        'txtObsBanco
        '
        Me.txtObsBanco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObsBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObsBanco.ArrowPersonalized = False
        Me.txtObsBanco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtObsBanco.BackColor = System.Drawing.Color.White
        Me.txtObsBanco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObsBanco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObsBanco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObsBanco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtObsBanco.Location = New System.Drawing.Point(463, 85)
        Me.txtObsBanco.MaxLength = 888888
        Me.txtObsBanco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtObsBanco.MEUDecimais = 2
        Me.txtObsBanco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObsBanco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObsBanco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtObsBanco.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObsBanco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObsBanco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtObsBanco.Multiline = True
        Me.txtObsBanco.Name = "txtObsBanco"
        Me.txtObsBanco.PassaFoco = Nothing
        Me.txtObsBanco.Size = New System.Drawing.Size(476, 62)
        Me.txtObsBanco.SizeHeight = 25
        Me.txtObsBanco.TabIndex = 16
        Me.txtObsBanco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtObsBanco.UF = Nothing
        Me.txtObsBanco.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtObsBanco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtObsBanco.WaterMarkText = "Para QUEM esta folha foi ENVIADA"
        '
        'SolarUIButtonRodape9
        '
        Me.SolarUIButtonRodape9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape9.AutoSize = True
        Me.SolarUIButtonRodape9.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape9.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape9.Image = My.Resources.Resources.vassoura_16
        Me.SolarUIButtonRodape9.Location = New System.Drawing.Point(836, 72)
        Me.SolarUIButtonRodape9.Name = "SolarUIButtonRodape9"
        Me.SolarUIButtonRodape9.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape9.TabIndex = 78276
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape9, "Destravar campo BANCO")
        Me.SolarUIButtonRodape9.UseVisualStyleBackColor = False
        '
        'SolarLabel21
        '
        Me.SolarLabel21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel21.AutoSize = True
        Me.SolarLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel21.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SolarLabel21.Location = New System.Drawing.Point(577, 17)
        Me.SolarLabel21.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel21.Name = "SolarLabel21"
        Me.SolarLabel21.Size = New System.Drawing.Size(135, 19)
        Me.SolarLabel21.TabIndex = 78272
        Me.SolarLabel21.Text = "Considerar Perdido ?"
        Me.SolarLabel21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboDesab
        '
        Me.cboDesab.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDesab.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboDesab.ArrowPersonalized = False
        Me.cboDesab.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Color_Invert
        Me.cboDesab.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboDesab.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboDesab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboDesab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDesab.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboDesab.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Normal
        Me.cboDesab.FormattingEnabled = True
        Me.cboDesab.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboDesab.ItemHeight = 17
        Me.cboDesab.Items.AddRange(New Object() {"SIM", "NÃO"})
        Me.cboDesab.Location = New System.Drawing.Point(729, 17)
        Me.cboDesab.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SIM
        Me.cboDesab.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboDesab.MEULostFocusColor = System.Drawing.Color.White
        Me.cboDesab.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboDesab.MEUWatermark = "Opcional"
        Me.cboDesab.Name = "cboDesab"
        Me.cboDesab.PassaFoco = Nothing
        Me.cboDesab.Size = New System.Drawing.Size(80, 25)
        Me.cboDesab.SizeHeight = 25
        Me.cboDesab.TabIndex = 78271
        Me.ToolTip1.SetToolTip(Me.cboDesab, "Considerar cheque como RUIM." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Perdido quando mesmo estando A VISTA é NÃO RECEBÍVEL.")
        Me.cboDesab.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboDesab.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Normal
        Me.cboDesab.WaterMarkText = "Opcional"
        '
        'SolarLabel11
        '
        Me.SolarLabel11.AutoSize = True
        Me.SolarLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel11.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel11.Location = New System.Drawing.Point(962, 470)
        Me.SolarLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel11.Name = "SolarLabel11"
        Me.SolarLabel11.Size = New System.Drawing.Size(46, 19)
        Me.SolarLabel11.TabIndex = 78251
        Me.SolarLabel11.Text = "Banco"
        Me.SolarLabel11.Visible = False
        '
        'SolarLabel17
        '
        Me.SolarLabel17.BackColor = System.Drawing.Color.Gray
        Me.SolarLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel17.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel17.ForeColor = System.Drawing.Color.White
        Me.SolarLabel17.Location = New System.Drawing.Point(9, 85)
        Me.SolarLabel17.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel17.Name = "SolarLabel17"
        Me.SolarLabel17.Size = New System.Drawing.Size(98, 63)
        Me.SolarLabel17.TabIndex = 78275
        Me.SolarLabel17.Text = "Documentos"
        Me.SolarLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SolarLabel15
        '
        Me.SolarLabel15.AutoSize = True
        Me.SolarLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel15.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel15.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel15.Location = New System.Drawing.Point(820, 26)
        Me.SolarLabel15.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel15.Name = "SolarLabel15"
        Me.SolarLabel15.Size = New System.Drawing.Size(93, 19)
        Me.SolarLabel15.TabIndex = 78272
        Me.SolarLabel15.Text = "Comprovante"
        '
        'txtDocBanco
        '
        Me.txtDocBanco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDocBanco.ArrowPersonalized = False
        Me.txtDocBanco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtDocBanco.BackColor = System.Drawing.Color.White
        Me.txtDocBanco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDocBanco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDocBanco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocBanco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDocBanco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtDocBanco.Location = New System.Drawing.Point(824, 51)
        Me.txtDocBanco.MaxLength = 888888
        Me.txtDocBanco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtDocBanco.MEUDecimais = 2
        Me.txtDocBanco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDocBanco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDocBanco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtDocBanco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDocBanco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDocBanco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Generico
        Me.txtDocBanco.Name = "txtDocBanco"
        Me.txtDocBanco.PassaFoco = Me.txtCConta
        Me.txtDocBanco.Size = New System.Drawing.Size(115, 25)
        Me.txtDocBanco.SizeHeight = 25
        Me.txtDocBanco.TabIndex = 14
        Me.txtDocBanco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDocBanco, "Número do Comprovante do Depósito" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "( SÓ EM CASO DE DEPÓSITO )")
        Me.txtDocBanco.UF = Nothing
        Me.txtDocBanco.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDocBanco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtDocBanco.WaterMarkText = "COMPROVANTE"
        '
        'SolarLabel14
        '
        Me.SolarLabel14.BackColor = System.Drawing.Color.Gray
        Me.SolarLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel14.ForeColor = System.Drawing.Color.White
        Me.SolarLabel14.Location = New System.Drawing.Point(367, 85)
        Me.SolarLabel14.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel14.Name = "SolarLabel14"
        Me.SolarLabel14.Size = New System.Drawing.Size(90, 62)
        Me.SolarLabel14.TabIndex = 78270
        Me.SolarLabel14.Text = "Observações"
        Me.SolarLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mskdEnvj
        '
        Me.mskdEnvj.AutoSize = True
        Me.mskdEnvj.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.mskdEnvj.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.mskdEnvj.ForeColor = System.Drawing.Color.Navy
        Me.mskdEnvj.Location = New System.Drawing.Point(707, 26)
        Me.mskdEnvj.Margin = New System.Windows.Forms.Padding(3)
        Me.mskdEnvj.Name = "mskdEnvj"
        Me.mskdEnvj.Size = New System.Drawing.Size(42, 19)
        Me.mskdEnvj.TabIndex = 78264
        Me.mskdEnvj.Text = "Envio"
        '
        'mskDEnv
        '
        Me.mskDEnv.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.mskDEnv.ArrowPersonalized = False
        Me.mskDEnv.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Color_Invert
        Me.mskDEnv.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.mskDEnv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mskDEnv.CustomFormat = " "
        Me.mskDEnv.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.mskDEnv.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Normal
        Me.mskDEnv.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.mskDEnv.Location = New System.Drawing.Point(711, 51)
        Me.mskDEnv.MEUFocusColor = System.Drawing.Color.Gold
        Me.mskDEnv.MEULostFocusColor = System.Drawing.Color.White
        Me.mskDEnv.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.mskDEnv.Name = "mskDEnv"
        Me.mskDEnv.Size = New System.Drawing.Size(107, 25)
        Me.mskDEnv.SizeHeight = 25
        Me.mskDEnv.TabIndex = 13
        Me.mskDEnv.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.mskDEnv.WaterMarkColor = System.Drawing.Color.Silver
        Me.mskDEnv.WaterMarkText = "Opcional"
        '
        'SolarLabel13
        '
        Me.SolarLabel13.AutoSize = True
        Me.SolarLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel13.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel13.Location = New System.Drawing.Point(5, 26)
        Me.SolarLabel13.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel13.Name = "SolarLabel13"
        Me.SolarLabel13.Size = New System.Drawing.Size(207, 19)
        Me.SolarLabel13.TabIndex = 78262
        Me.SolarLabel13.Text = "Destino (Para conta de QUEM ?)"
        '
        'txtCDest
        '
        Me.txtCDest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCDest.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCDest.ArrowPersonalized = False
        Me.txtCDest.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtCDest.BackColor = System.Drawing.Color.White
        Me.txtCDest.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCDest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCDest.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCDest.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCDest.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtCDest.Location = New System.Drawing.Point(9, 51)
        Me.txtCDest.MaxLength = 888888
        Me.txtCDest.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtCDest.MEUDecimais = 2
        Me.txtCDest.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCDest.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCDest.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtCDest.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCDest.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCDest.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Generico
        Me.txtCDest.Name = "txtCDest"
        Me.txtCDest.PassaFoco = Me.mskDEnv
        Me.txtCDest.Size = New System.Drawing.Size(696, 25)
        Me.txtCDest.SizeHeight = 25
        Me.txtCDest.TabIndex = 12
        Me.txtCDest.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCDest, "Para conta de QUEM vai o Cheque. ")
        Me.txtCDest.UF = Nothing
        Me.txtCDest.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCDest.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtCDest.WaterMarkText = "Na conta de quem será depositado ? . "
        '
        'cboBanco
        '
        Me.cboBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboBanco.ArrowPersonalized = False
        Me.cboBanco.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Color_Invert
        Me.cboBanco.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboBanco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboBanco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboBanco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBanco.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBanco.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.cboBanco.FormattingEnabled = True
        Me.cboBanco.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboBanco.ItemHeight = 17
        Me.cboBanco.Location = New System.Drawing.Point(966, 495)
        Me.cboBanco.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SIM
        Me.cboBanco.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboBanco.MEULostFocusColor = System.Drawing.Color.White
        Me.cboBanco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboBanco.MEUWatermark = "Opcional"
        Me.cboBanco.Name = "cboBanco"
        Me.cboBanco.PassaFoco = Me.txtCDest
        Me.cboBanco.Size = New System.Drawing.Size(332, 25)
        Me.cboBanco.SizeHeight = 25
        Me.cboBanco.TabIndex = 11
        Me.cboBanco.Visible = False
        Me.cboBanco.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboBanco.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Normal
        Me.cboBanco.WaterMarkText = "Opcional"
        '
        'SolarLabel12
        '
        Me.SolarLabel12.BackColor = System.Drawing.Color.Gray
        Me.SolarLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel12.ForeColor = System.Drawing.Color.White
        Me.SolarLabel12.Location = New System.Drawing.Point(26, 171)
        Me.SolarLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel12.Name = "SolarLabel12"
        Me.SolarLabel12.Size = New System.Drawing.Size(142, 49)
        Me.SolarLabel12.TabIndex = 78269
        Me.SolarLabel12.Text = "Observações"
        Me.SolarLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtObs
        '
        Me.txtObs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs.ArrowPersonalized = False
        Me.txtObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtObs.BackColor = System.Drawing.Color.White
        Me.txtObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtObs.Location = New System.Drawing.Point(174, 172)
        Me.txtObs.MaxLength = 888888
        Me.txtObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtObs.MEUDecimais = 2
        Me.txtObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtObs.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.PassaFoco = Nothing
        Me.txtObs.Size = New System.Drawing.Size(800, 48)
        Me.txtObs.SizeHeight = 25
        Me.txtObs.TabIndex = 10
        Me.txtObs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtObs.UF = Nothing
        Me.txtObs.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtObs.WaterMarkText = "Para QUEM esta folha foi ENVIADA"
        '
        'txtValor
        '
        Me.txtValor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValor.ArrowPersonalized = False
        Me.txtValor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtValor.BackColor = System.Drawing.Color.Snow
        Me.txtValor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtValor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtValor.Location = New System.Drawing.Point(867, 72)
        Me.txtValor.MaxLength = 90000
        Me.txtValor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtValor.MEUDecimais = 2
        Me.txtValor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtValor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtValor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtValor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.IntegerDecimal
        Me.txtValor.Name = "txtValor"
        Me.txtValor.PassaFoco = Me.txtAgencia
        Me.txtValor.Size = New System.Drawing.Size(107, 25)
        Me.txtValor.SizeHeight = 25
        Me.txtValor.TabIndex = 5
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValor.UF = Nothing
        Me.txtValor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtValor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtValor.WaterMarkText = "0,00"
        '
        'txtAgencia
        '
        Me.txtAgencia.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAgencia.ArrowPersonalized = False
        Me.txtAgencia.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtAgencia.BackColor = System.Drawing.Color.Snow
        Me.txtAgencia.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAgencia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgencia.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAgencia.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtAgencia.Location = New System.Drawing.Point(26, 131)
        Me.txtAgencia.MaxLength = 5
        Me.txtAgencia.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtAgencia.MEUDecimais = 2
        Me.txtAgencia.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAgencia.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAgencia.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtAgencia.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAgencia.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAgencia.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtAgencia.Name = "txtAgencia"
        Me.txtAgencia.PassaFoco = Me.txtCCor
        Me.txtAgencia.Size = New System.Drawing.Size(71, 25)
        Me.txtAgencia.SizeHeight = 25
        Me.txtAgencia.TabIndex = 6
        Me.txtAgencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAgencia.UF = Nothing
        Me.txtAgencia.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtAgencia.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtAgencia.WaterMarkText = "AGencia"
        '
        'txtCCor
        '
        Me.txtCCor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCor.ArrowPersonalized = False
        Me.txtCCor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtCCor.BackColor = System.Drawing.Color.Snow
        Me.txtCCor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtCCor.Location = New System.Drawing.Point(103, 131)
        Me.txtCCor.MaxLength = 5
        Me.txtCCor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtCCor.MEUDecimais = 2
        Me.txtCCor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtCCor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCCor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtCCor.Name = "txtCCor"
        Me.txtCCor.PassaFoco = Me.txtCPort
        Me.txtCCor.Size = New System.Drawing.Size(105, 25)
        Me.txtCCor.SizeHeight = 25
        Me.txtCCor.TabIndex = 7
        Me.txtCCor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCCor.UF = Nothing
        Me.txtCCor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCCor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtCCor.WaterMarkText = "Conta"
        '
        'txtCPort
        '
        Me.txtCPort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCPort.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCPort.ArrowPersonalized = False
        Me.txtCPort.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtCPort.BackColor = System.Drawing.Color.White
        Me.txtCPort.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPort.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCPort.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtCPort.Location = New System.Drawing.Point(214, 131)
        Me.txtCPort.MaxLength = 888888
        Me.txtCPort.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtCPort.MEUDecimais = 2
        Me.txtCPort.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCPort.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCPort.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtCPort.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCPort.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCPort.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Generico
        Me.txtCPort.Name = "txtCPort"
        Me.txtCPort.PassaFoco = Me.txtCEmit
        Me.txtCPort.Size = New System.Drawing.Size(378, 25)
        Me.txtCPort.SizeHeight = 25
        Me.txtCPort.TabIndex = 8
        Me.txtCPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCPort, "Com quem estava o Cheque.")
        Me.txtCPort.UF = Nothing
        Me.txtCPort.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCPort.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtCPort.WaterMarkText = "Quem estava portando o cheque ?"
        '
        'txtCEmit
        '
        Me.txtCEmit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCEmit.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCEmit.ArrowPersonalized = False
        Me.txtCEmit.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtCEmit.BackColor = System.Drawing.Color.White
        Me.txtCEmit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCEmit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCEmit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCEmit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCEmit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtCEmit.Location = New System.Drawing.Point(598, 131)
        Me.txtCEmit.MaxLength = 888888
        Me.txtCEmit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtCEmit.MEUDecimais = 2
        Me.txtCEmit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCEmit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCEmit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtCEmit.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCEmit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCEmit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Generico
        Me.txtCEmit.Name = "txtCEmit"
        Me.txtCEmit.PassaFoco = Me.txtObs
        Me.txtCEmit.Size = New System.Drawing.Size(376, 25)
        Me.txtCEmit.SizeHeight = 25
        Me.txtCEmit.TabIndex = 9
        Me.txtCEmit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCEmit, "Em nome de QUEM está o CHEQUE")
        Me.txtCEmit.UF = Nothing
        Me.txtCEmit.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCEmit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtCEmit.WaterMarkText = "Queme é o DONO da conta do Cheque  ?"
        '
        'SolarLabel9
        '
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel9.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel9.Location = New System.Drawing.Point(934, 47)
        Me.SolarLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(40, 19)
        Me.SolarLabel9.TabIndex = 78265
        Me.SolarLabel9.Text = "Valor"
        '
        'SolarLabel8
        '
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(594, 106)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(134, 19)
        Me.SolarLabel8.TabIndex = 78262
        Me.SolarLabel8.Text = "Emitente do Cheque"
        '
        'SolarLabel10
        '
        Me.SolarLabel10.AutoSize = True
        Me.SolarLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel10.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel10.Location = New System.Drawing.Point(210, 106)
        Me.SolarLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel10.Name = "SolarLabel10"
        Me.SolarLabel10.Size = New System.Drawing.Size(133, 19)
        Me.SolarLabel10.TabIndex = 78260
        Me.SolarLabel10.Text = "Portador do Cheque"
        '
        'SolarLabel7
        '
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(104, 106)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(46, 19)
        Me.SolarLabel7.TabIndex = 77997
        Me.SolarLabel7.Text = "Conta"
        '
        'SolarLabel6
        '
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel6.Location = New System.Drawing.Point(22, 106)
        Me.SolarLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(57, 19)
        Me.SolarLabel6.TabIndex = 77995
        Me.SolarLabel6.Text = "Agência"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel5.Location = New System.Drawing.Point(432, 47)
        Me.SolarLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(46, 19)
        Me.SolarLabel5.TabIndex = 77994
        Me.SolarLabel5.Text = "Banco"
        '
        'txtBanco
        '
        Me.txtBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBanco.ArrowPersonalized = False
        Me.txtBanco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtBanco.BackColor = System.Drawing.Color.Snow
        Me.txtBanco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBanco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBanco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBanco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBanco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtBanco.Location = New System.Drawing.Point(436, 72)
        Me.txtBanco.MaxLength = 50
        Me.txtBanco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtBanco.MEUDecimais = 2
        Me.txtBanco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBanco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBanco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtBanco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBanco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBanco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtBanco.Name = "txtBanco"
        Me.txtBanco.PassaFoco = Me.txtValor
        Me.txtBanco.Size = New System.Drawing.Size(394, 25)
        Me.txtBanco.SizeHeight = 25
        Me.txtBanco.TabIndex = 4
        Me.txtBanco.Tag = "s"
        Me.txtBanco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBanco.UF = Nothing
        Me.txtBanco.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBanco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtBanco.WaterMarkText = "Banco"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(321, 47)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(81, 19)
        Me.SolarLabel4.TabIndex = 77992
        Me.SolarLabel4.Text = "Vencimento"
        '
        'mskDVenc
        '
        Me.mskDVenc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.mskDVenc.ArrowPersonalized = False
        Me.mskDVenc.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Color_Invert
        Me.mskDVenc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.mskDVenc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mskDVenc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.mskDVenc.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Normal
        Me.mskDVenc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskDVenc.Location = New System.Drawing.Point(325, 72)
        Me.mskDVenc.MEUFocusColor = System.Drawing.Color.Gold
        Me.mskDVenc.MEULostFocusColor = System.Drawing.Color.White
        Me.mskDVenc.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.mskDVenc.Name = "mskDVenc"
        Me.mskDVenc.Size = New System.Drawing.Size(105, 25)
        Me.mskDVenc.SizeHeight = 25
        Me.mskDVenc.TabIndex = 3
        Me.mskDVenc.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.mskDVenc.WaterMarkColor = System.Drawing.Color.Silver
        Me.mskDVenc.WaterMarkText = "Opcional"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(210, 47)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(58, 19)
        Me.SolarLabel3.TabIndex = 77990
        Me.SolarLabel3.Text = "Emissão"
        '
        'mskDEmis
        '
        Me.mskDEmis.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.mskDEmis.ArrowPersonalized = False
        Me.mskDEmis.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Color_Invert
        Me.mskDEmis.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.mskDEmis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mskDEmis.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.mskDEmis.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Normal
        Me.mskDEmis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskDEmis.Location = New System.Drawing.Point(214, 72)
        Me.mskDEmis.MEUFocusColor = System.Drawing.Color.Gold
        Me.mskDEmis.MEULostFocusColor = System.Drawing.Color.White
        Me.mskDEmis.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.mskDEmis.Name = "mskDEmis"
        Me.mskDEmis.Size = New System.Drawing.Size(105, 25)
        Me.mskDEmis.SizeHeight = 25
        Me.mskDEmis.TabIndex = 2
        Me.mskDEmis.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.mskDEmis.WaterMarkColor = System.Drawing.Color.Silver
        Me.mskDEmis.WaterMarkText = "Opcional"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(99, 47)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(80, 19)
        Me.SolarLabel2.TabIndex = 77988
        Me.SolarLabel2.Text = "Movimento"
        '
        'mskDMov
        '
        Me.mskDMov.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.mskDMov.ArrowPersonalized = False
        Me.mskDMov.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Color_Invert
        Me.mskDMov.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.mskDMov.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mskDMov.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.mskDMov.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Normal
        Me.mskDMov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskDMov.Location = New System.Drawing.Point(103, 72)
        Me.mskDMov.MEUFocusColor = System.Drawing.Color.Gold
        Me.mskDMov.MEULostFocusColor = System.Drawing.Color.White
        Me.mskDMov.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.mskDMov.Name = "mskDMov"
        Me.mskDMov.Size = New System.Drawing.Size(105, 25)
        Me.mskDMov.SizeHeight = 25
        Me.mskDMov.TabIndex = 1
        Me.mskDMov.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.mskDMov.WaterMarkColor = System.Drawing.Color.Silver
        Me.mskDMov.WaterMarkText = "Opcional"
        '
        'txtDoc
        '
        Me.txtDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDoc.ArrowPersonalized = False
        Me.txtDoc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Color_Invert
        Me.txtDoc.BackColor = System.Drawing.Color.Snow
        Me.txtDoc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDoc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtDoc.Location = New System.Drawing.Point(26, 72)
        Me.txtDoc.MaxLength = 10
        Me.txtDoc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtDoc.MEUDecimais = 2
        Me.txtDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDoc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtDoc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDoc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDoc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.PassaFoco = Me.mskDMov
        Me.txtDoc.Size = New System.Drawing.Size(71, 25)
        Me.txtDoc.SizeHeight = 25
        Me.txtDoc.TabIndex = 0
        Me.txtDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDoc.UF = Nothing
        Me.txtDoc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDoc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtDoc.WaterMarkText = "Número"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(22, 47)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(56, 19)
        Me.SolarLabel1.TabIndex = 77918
        Me.SolarLabel1.Text = "Cheque"
        '
        'lblID
        '
        Me.lblID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblID.AutoSize = True
        Me.lblID.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblID.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblID.ForeColor = System.Drawing.Color.Red
        Me.lblID.Location = New System.Drawing.Point(815, 17)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(159, 19)
        Me.lblID.TabIndex = 77916
        Me.lblID.Text = "Cadastro Código :00000"
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(4, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1013, 42)
        Me.SolarBarraMenu.TabIndex = 78194
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(564, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Manutenção de Cheques de Terceiros"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(956, 9)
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
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78137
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
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(27, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78136
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.chequebranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblRegistros)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(4, 681)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1013, 28)
        Me.SolarPanel1.TabIndex = 78195
        '
        'lblRegistros
        '
        Me.lblRegistros.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRegistros.AutoSize = True
        Me.lblRegistros.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblRegistros.ForeColor = System.Drawing.Color.White
        Me.lblRegistros.Location = New System.Drawing.Point(272, 6)
        Me.lblRegistros.Name = "lblRegistros"
        Me.lblRegistros.Size = New System.Drawing.Size(0, 17)
        Me.lblRegistros.TabIndex = 30
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(703, 6)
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
        'frmChequesdeTerceiros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1021, 709)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.TabCheques)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmChequesdeTerceiros"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manutenção de Cheques de Terceiros"
        Me.TabCheques.ResumeLayout(False)
        Me.TabRelacao.ResumeLayout(False)
        Me.TabRelacao.PerformLayout()
        CType(Me.dgvFolhas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDados.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        CType(Me.picImagem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImagemX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
