Partial Class frmMeuVeic
    Inherits System.Windows.Forms.Form

    'Note: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMeuVeic))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.tabVeiculos = New System.Windows.Forms.TabControl()
        Me.tabRelacao = New System.Windows.Forms.TabPage()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.lblMensagem1 = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtDevolucao = New System.Windows.Forms.TextBox()
        Me.dgGestao = New System.Windows.Forms.DataGridView()
        Me.CVeic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NVeic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qCOM2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Produto_Servico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VTot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabCadastro = New System.Windows.Forms.TabPage()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SolarUIButton2 = New Solar.Core.SolarUIButton()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.optnFunc = New System.Windows.Forms.RadioButton()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.cboTipoLanc = New Solar.Core.SolarComboBox_()
        Me.optValor = New System.Windows.Forms.RadioButton()
        Me.optProdutoOuServico = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optDoc = New System.Windows.Forms.RadioButton()
        Me.SolarSeparator2 = New Solar.Core.SolarSeparator()
        Me.cbomovimento = New Solar.Core.SolarComboBox_()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.optAnomodelo = New System.Windows.Forms.RadioButton()
        Me.optPlaca = New System.Windows.Forms.RadioButton()
        Me.optNVeic = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMG = New Solar.Core.SolarTextBox_()
        Me.txtHR_R = New Solar.Core.SolarTextBox_()
        Me.cboUN = New Solar.Core.SolarComboBox_()
        Me.txtQuant = New Solar.Core.SolarTextBox_()
        Me.txtVUnit = New Solar.Core.SolarTextBox_()
        Me.txtProduto = New Solar.Core.SolarTextBox_()
        Me.SolarUIButtonRodape9 = New Solar.Core.SolarUIButtonRodape()
        Me.txtDGarantia = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SolarLabel15 = New System.Windows.Forms.Label()
        Me.lblCVeic = New Solar.Core.SolarLabel()
        Me.SolarLabel14 = New Solar.Core.SolarLabel()
        Me.SolarLabel13 = New Solar.Core.SolarLabel()
        Me.txtMedia = New Solar.Core.SolarTextBox_()
        Me.txtTotal = New Solar.Core.SolarTextBox_()
        Me.SolarLabel5 = New System.Windows.Forms.Label()
        Me.SolarLabel28 = New Solar.Core.SolarLabel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.txtKM_R = New Solar.Core.SolarTextBox_()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.SolarLabel10 = New Solar.Core.SolarLabel()
        Me.dtDMov = New Solar.Core.SolarDataPicker_()
        Me.cboTipo = New Solar.Core.SolarComboBox_()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.txtHR_U = New Solar.Core.SolarTextBox_()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.txtKM_U = New Solar.Core.SolarTextBox_()
        Me.txtCFUnc = New Solar.Core.SolarTextBox_()
        Me.MetroLabel22 = New Solar.Core.SolarLabel()
        Me.MetroLabel2 = New Solar.Core.SolarLabel()
        Me.txtPlaca = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.txtCVeic = New Solar.Core.SolarTextBox_()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.SolarLabel9 = New Solar.Core.SolarLabel()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tabVeiculos.SuspendLayout()
        Me.tabRelacao.SuspendLayout()
        CType(Me.dgGestao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCadastro.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCadastros.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(1020, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 494)
        Me.Label1.TabIndex = 78183
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 494)
        Me.lblLeft.TabIndex = 78182
        '
        'tabVeiculos
        '
        Me.tabVeiculos.Controls.Add(Me.tabRelacao)
        Me.tabVeiculos.Controls.Add(Me.TabCadastro)
        Me.tabVeiculos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabVeiculos.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabVeiculos.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabVeiculos.Location = New System.Drawing.Point(4, 42)
        Me.tabVeiculos.Name = "tabVeiculos"
        Me.tabVeiculos.Padding = New System.Drawing.Point(24, 5)
        Me.tabVeiculos.SelectedIndex = 0
        Me.tabVeiculos.Size = New System.Drawing.Size(1016, 494)
        Me.tabVeiculos.TabIndex = 78184
        '
        'tabRelacao
        '
        Me.tabRelacao.Controls.Add(Me.Button13)
        Me.tabRelacao.Controls.Add(Me.SolarUIButton2)
        Me.tabRelacao.Controls.Add(Me.lblMensagem1)
        Me.tabRelacao.Controls.Add(Me.Label32)
        Me.tabRelacao.Controls.Add(Me.txtDevolucao)
        Me.tabRelacao.Controls.Add(Me.dgGestao)
        Me.tabRelacao.Controls.Add(Me.pnBusca)
        Me.tabRelacao.Location = New System.Drawing.Point(4, 32)
        Me.tabRelacao.Name = "tabRelacao"
        Me.tabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelacao.Size = New System.Drawing.Size(1008, 458)
        Me.tabRelacao.TabIndex = 0
        Me.tabRelacao.Text = "Relação dos Veículos"
        Me.tabRelacao.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button13.BackColor = System.Drawing.Color.Green
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Arial", 10.25!, System.Drawing.FontStyle.Bold)
        Me.Button13.ForeColor = System.Drawing.Color.White
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button13.Location = New System.Drawing.Point(168, 409)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(190, 47)
        Me.Button13.TabIndex = 78306
        Me.Button13.Text = "Exportar para Excel"
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button13, "Exportar Relação acima para Excel")
        Me.Button13.UseVisualStyleBackColor = False
        '
        'lblMensagem1
        '
        Me.lblMensagem1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem1.BackColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatAppearance.BorderSize = 0
        Me.lblMensagem1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem1.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem1.Image = CType(resources.GetObject("lblMensagem1.Image"), System.Drawing.Image)
        Me.lblMensagem1.Location = New System.Drawing.Point(49, 164)
        Me.lblMensagem1.Name = "lblMensagem1"
        Me.lblMensagem1.Size = New System.Drawing.Size(902, 202)
        Me.lblMensagem1.TabIndex = 78019
        Me.lblMensagem1.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem1.UseVisualStyleBackColor = False
        Me.lblMensagem1.Visible = False
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Red
        Me.Label32.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label32.Location = New System.Drawing.Point(873, 409)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(97, 16)
        Me.Label32.TabIndex = 78280
        Me.Label32.Text = "Total Gastos"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDevolucao
        '
        Me.txtDevolucao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDevolucao.BackColor = System.Drawing.Color.Red
        Me.txtDevolucao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDevolucao.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDevolucao.ForeColor = System.Drawing.Color.White
        Me.txtDevolucao.Location = New System.Drawing.Point(876, 428)
        Me.txtDevolucao.Name = "txtDevolucao"
        Me.txtDevolucao.Size = New System.Drawing.Size(126, 24)
        Me.txtDevolucao.TabIndex = 78279
        Me.txtDevolucao.Text = "0,00"
        Me.txtDevolucao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDevolucao, "Total Devoluções")
        '
        'dgGestao
        '
        Me.dgGestao.AllowUserToAddRows = False
        Me.dgGestao.AllowUserToDeleteRows = False
        Me.dgGestao.AllowUserToResizeRows = False
        Me.dgGestao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgGestao.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgGestao.BackgroundColor = System.Drawing.Color.White
        Me.dgGestao.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGestao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgGestao.ColumnHeadersHeight = 31
        Me.dgGestao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CVeic, Me.NVeic, Me.DMov, Me.Doc, Me.qCOM2, Me.Produto_Servico, Me.VTot, Me.id})
        Me.dgGestao.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgGestao.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgGestao.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgGestao.EnableHeadersVisualStyles = False
        Me.dgGestao.GridColor = System.Drawing.Color.White
        Me.dgGestao.Location = New System.Drawing.Point(3, 100)
        Me.dgGestao.Name = "dgGestao"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGestao.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgGestao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgGestao.Size = New System.Drawing.Size(1001, 306)
        Me.dgGestao.TabIndex = 78018
        '
        'CVeic
        '
        Me.CVeic.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CVeic.DataPropertyName = "CVeic"
        DataGridViewCellStyle19.Format = "00000"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.CVeic.DefaultCellStyle = DataGridViewCellStyle19
        Me.CVeic.HeaderText = "Código"
        Me.CVeic.Name = "CVeic"
        Me.CVeic.ReadOnly = True
        Me.CVeic.Width = 80
        '
        'NVeic
        '
        Me.NVeic.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NVeic.DataPropertyName = "NVeic"
        Me.NVeic.HeaderText = "Descrição do Veículo"
        Me.NVeic.Name = "NVeic"
        Me.NVeic.ReadOnly = True
        '
        'DMov
        '
        Me.DMov.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DMov.DataPropertyName = "DMov"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Format = "d"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.DMov.DefaultCellStyle = DataGridViewCellStyle20
        Me.DMov.HeaderText = "Movimento"
        Me.DMov.Name = "DMov"
        Me.DMov.ReadOnly = True
        '
        'Doc
        '
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Documento"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        Me.Doc.Visible = False
        '
        'qCOM2
        '
        Me.qCOM2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.qCOM2.DataPropertyName = "Quant"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.qCOM2.DefaultCellStyle = DataGridViewCellStyle21
        Me.qCOM2.HeaderText = "Tipo"
        Me.qCOM2.Name = "qCOM2"
        Me.qCOM2.ReadOnly = True
        Me.qCOM2.Width = 140
        '
        'Produto_Servico
        '
        Me.Produto_Servico.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Produto_Servico.DataPropertyName = "Produto_Servico"
        Me.Produto_Servico.HeaderText = "Produto / Serviço"
        Me.Produto_Servico.Name = "Produto_Servico"
        Me.Produto_Servico.ReadOnly = True
        '
        'VTot
        '
        Me.VTot.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VTot.DataPropertyName = "VTot"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = "0"
        Me.VTot.DefaultCellStyle = DataGridViewCellStyle22
        Me.VTot.HeaderText = "Valor"
        Me.VTot.Name = "VTot"
        Me.VTot.ReadOnly = True
        Me.VTot.Width = 110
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
        'TabCadastro
        '
        Me.TabCadastro.Controls.Add(Me.btnLimpar)
        Me.TabCadastro.Controls.Add(Me.btnPesquisar)
        Me.TabCadastro.Controls.Add(Me.btnExcluir)
        Me.TabCadastro.Controls.Add(Me.btnNovo)
        Me.TabCadastro.Controls.Add(Me.btnEditar)
        Me.TabCadastro.Controls.Add(Me.pnCadastros)
        Me.TabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.TabCadastro.Name = "TabCadastro"
        Me.TabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastro.Size = New System.Drawing.Size(1008, 458)
        Me.TabCadastro.TabIndex = 1
        Me.TabCadastro.Text = "Lançamentos"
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
        Me.btnLimpar.Location = New System.Drawing.Point(879, 422)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 78204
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
        Me.btnPesquisar.Location = New System.Drawing.Point(387, 422)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 78203
        Me.btnPesquisar.Tag = ""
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
        Me.btnExcluir.Location = New System.Drawing.Point(261, 422)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 78202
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
        Me.btnNovo.Location = New System.Drawing.Point(9, 422)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 78200
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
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
        Me.btnEditar.Location = New System.Drawing.Point(135, 422)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 78201
        Me.btnEditar.Tag = "nao"
        Me.btnEditar.Text = "&Editar"
        Me.btnEditar.UseVisualStyleBackColor = False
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
        Me.SolarUIButton2.Image = CType(resources.GetObject("SolarUIButton2.Image"), System.Drawing.Image)
        Me.SolarUIButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SolarUIButton2.Location = New System.Drawing.Point(3, 409)
        Me.SolarUIButton2.Name = "SolarUIButton2"
        Me.SolarUIButton2.Size = New System.Drawing.Size(159, 46)
        Me.SolarUIButton2.TabIndex = 78281
        Me.SolarUIButton2.Text = "Meus Veículos"
        Me.SolarUIButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SolarUIButton2.UseVisualStyleBackColor = False
        '
        'pnBusca
        '
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.optnFunc)
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.cboTipoLanc)
        Me.pnBusca.Controls.Add(Me.optValor)
        Me.pnBusca.Controls.Add(Me.optProdutoOuServico)
        Me.pnBusca.Controls.Add(Me.Label3)
        Me.pnBusca.Controls.Add(Me.optDoc)
        Me.pnBusca.Controls.Add(Me.SolarSeparator2)
        Me.pnBusca.Controls.Add(Me.cbomovimento)
        Me.pnBusca.Controls.Add(Me.Label2)
        Me.pnBusca.Controls.Add(Me.dtFim)
        Me.pnBusca.Controls.Add(Me.dtInicio)
        Me.pnBusca.Controls.Add(Me.optAnomodelo)
        Me.pnBusca.Controls.Add(Me.optPlaca)
        Me.pnBusca.Controls.Add(Me.optNVeic)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnBusca.Location = New System.Drawing.Point(3, 3)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(1002, 92)
        Me.pnBusca.TabIndex = 77951
        '
        'optnFunc
        '
        Me.optnFunc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optnFunc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optnFunc.Location = New System.Drawing.Point(491, 49)
        Me.optnFunc.Name = "optnFunc"
        Me.optnFunc.Size = New System.Drawing.Size(147, 16)
        Me.optnFunc.TabIndex = 78076
        Me.optnFunc.Text = "Nome do Solicitante"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 66.0!)
        Me.SolarSeparator1.Location = New System.Drawing.Point(639, -6)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 103)
        Me.SolarSeparator1.TabIndex = 78075
        '
        'cboTipoLanc
        '
        Me.cboTipoLanc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipoLanc.ArrowPersonalized = False
        Me.cboTipoLanc.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.cboTipoLanc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipoLanc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipoLanc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoLanc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipoLanc.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipoLanc.FormattingEnabled = True
        Me.cboTipoLanc.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipoLanc.ItemHeight = 17
        Me.cboTipoLanc.Items.AddRange(New Object() {"QUALQUER", "COMBUSTÍVEL", "PEÇAS/PNEUS", "IMPOSTOS", "SEGUROS", "REVISÃO", "MÃO DE OBRA", "LAVAGEM", "OUTROS"})
        Me.cboTipoLanc.Location = New System.Drawing.Point(371, 22)
        Me.cboTipoLanc.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SoLetras
        Me.cboTipoLanc.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipoLanc.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipoLanc.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboTipoLanc.MEUWatermark = "Opcional"
        Me.cboTipoLanc.Name = "cboTipoLanc"
        Me.cboTipoLanc.PassaFoco = Nothing
        Me.cboTipoLanc.Size = New System.Drawing.Size(251, 25)
        Me.cboTipoLanc.SizeHeight = 25
        Me.cboTipoLanc.TabIndex = 78071
        Me.ToolTip1.SetToolTip(Me.cboTipoLanc, "Que tenham sido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Movimentados ou que estejam com garantia entre os períodos selecionados abaixo")
        Me.cboTipoLanc.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipoLanc.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Sempre_Aparece
        Me.cboTipoLanc.WaterMarkText = "Opcional"
        '
        'optValor
        '
        Me.optValor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optValor.ForeColor = System.Drawing.Color.SteelBlue
        Me.optValor.Location = New System.Drawing.Point(370, 49)
        Me.optValor.Name = "optValor"
        Me.optValor.Size = New System.Drawing.Size(131, 16)
        Me.optValor.TabIndex = 78074
        Me.optValor.Text = "Valor Gasto"
        '
        'optProdutoOuServico
        '
        Me.optProdutoOuServico.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optProdutoOuServico.ForeColor = System.Drawing.Color.SteelBlue
        Me.optProdutoOuServico.Location = New System.Drawing.Point(370, 69)
        Me.optProdutoOuServico.Name = "optProdutoOuServico"
        Me.optProdutoOuServico.Size = New System.Drawing.Size(131, 16)
        Me.optProdutoOuServico.TabIndex = 78073
        Me.optProdutoOuServico.Text = "Produto ou Serviço"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(367, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 18)
        Me.Label3.TabIndex = 78072
        Me.Label3.Text = "Tipo"
        '
        'optDoc
        '
        Me.optDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDoc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDoc.Location = New System.Drawing.Point(233, 69)
        Me.optDoc.Name = "optDoc"
        Me.optDoc.Size = New System.Drawing.Size(131, 16)
        Me.optDoc.TabIndex = 78070
        Me.optDoc.Text = "Documento"
        '
        'SolarSeparator2
        '
        Me.SolarSeparator2.AutoSize = True
        Me.SolarSeparator2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator2.Font = New System.Drawing.Font("Microsoft Sans Serif", 66.0!)
        Me.SolarSeparator2.Location = New System.Drawing.Point(225, -1)
        Me.SolarSeparator2.Name = "SolarSeparator2"
        Me.SolarSeparator2.Size = New System.Drawing.Size(2, 103)
        Me.SolarSeparator2.TabIndex = 78069
        '
        'cbomovimento
        '
        Me.cbomovimento.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbomovimento.ArrowPersonalized = False
        Me.cbomovimento.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.cbomovimento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbomovimento.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbomovimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbomovimento.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cbomovimento.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cbomovimento.FormattingEnabled = True
        Me.cbomovimento.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbomovimento.ItemHeight = 17
        Me.cbomovimento.Items.AddRange(New Object() {"MOVIMENTADO", "GARANTIA"})
        Me.cbomovimento.Location = New System.Drawing.Point(97, 3)
        Me.cbomovimento.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SoLetras
        Me.cbomovimento.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbomovimento.MEULostFocusColor = System.Drawing.Color.White
        Me.cbomovimento.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cbomovimento.MEUWatermark = "Opcional"
        Me.cbomovimento.Name = "cbomovimento"
        Me.cbomovimento.PassaFoco = Nothing
        Me.cbomovimento.Size = New System.Drawing.Size(124, 25)
        Me.cbomovimento.SizeHeight = 25
        Me.cbomovimento.TabIndex = 78068
        Me.ToolTip1.SetToolTip(Me.cbomovimento, "Que tenham sido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Movimentados ou que estejam com garantia entre os períodos selecionados abaixo")
        Me.cbomovimento.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbomovimento.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Sempre_Aparece
        Me.cbomovimento.WaterMarkText = "Opcional"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(647, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(333, 18)
        Me.Label2.TabIndex = 77994
        Me.Label2.Text = "Digite qualquer valor no campo para pesquisar"
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(97, 61)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(124, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 77978
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(97, 32)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(124, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 77977
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'optAnomodelo
        '
        Me.optAnomodelo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optAnomodelo.ForeColor = System.Drawing.Color.SteelBlue
        Me.optAnomodelo.Location = New System.Drawing.Point(233, 49)
        Me.optAnomodelo.Name = "optAnomodelo"
        Me.optAnomodelo.Size = New System.Drawing.Size(131, 16)
        Me.optAnomodelo.TabIndex = 77976
        Me.optAnomodelo.Text = "Ano/Modelo"
        '
        'optPlaca
        '
        Me.optPlaca.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optPlaca.ForeColor = System.Drawing.Color.SteelBlue
        Me.optPlaca.Location = New System.Drawing.Point(233, 27)
        Me.optPlaca.Name = "optPlaca"
        Me.optPlaca.Size = New System.Drawing.Size(131, 16)
        Me.optPlaca.TabIndex = 77975
        Me.optPlaca.Text = "Placa do Veículo"
        '
        'optNVeic
        '
        Me.optNVeic.Checked = True
        Me.optNVeic.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNVeic.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNVeic.Location = New System.Drawing.Point(233, 5)
        Me.optNVeic.Name = "optNVeic"
        Me.optNVeic.Size = New System.Drawing.Size(131, 16)
        Me.optNVeic.TabIndex = 22
        Me.optNVeic.TabStop = True
        Me.optNVeic.Text = "Nome do Veículo"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(89, 86)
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
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtParametro.Location = New System.Drawing.Point(650, 59)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Inteiro
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nome_Pessoa
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(330, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.Label6)
        Me.pnCadastros.Controls.Add(Me.txtMG)
        Me.pnCadastros.Controls.Add(Me.SolarUIButtonRodape9)
        Me.pnCadastros.Controls.Add(Me.txtDGarantia)
        Me.pnCadastros.Controls.Add(Me.Label5)
        Me.pnCadastros.Controls.Add(Me.Label4)
        Me.pnCadastros.Controls.Add(Me.SolarLabel15)
        Me.pnCadastros.Controls.Add(Me.txtQuant)
        Me.pnCadastros.Controls.Add(Me.lblCVeic)
        Me.pnCadastros.Controls.Add(Me.SolarLabel14)
        Me.pnCadastros.Controls.Add(Me.SolarLabel13)
        Me.pnCadastros.Controls.Add(Me.txtProduto)
        Me.pnCadastros.Controls.Add(Me.txtMedia)
        Me.pnCadastros.Controls.Add(Me.txtTotal)
        Me.pnCadastros.Controls.Add(Me.SolarLabel5)
        Me.pnCadastros.Controls.Add(Me.txtVUnit)
        Me.pnCadastros.Controls.Add(Me.cboUN)
        Me.pnCadastros.Controls.Add(Me.SolarLabel28)
        Me.pnCadastros.Controls.Add(Me.SolarLabel4)
        Me.pnCadastros.Controls.Add(Me.txtHR_R)
        Me.pnCadastros.Controls.Add(Me.SolarLabel3)
        Me.pnCadastros.Controls.Add(Me.txtKM_R)
        Me.pnCadastros.Controls.Add(Me.SolarLabel2)
        Me.pnCadastros.Controls.Add(Me.SolarLabel10)
        Me.pnCadastros.Controls.Add(Me.dtDMov)
        Me.pnCadastros.Controls.Add(Me.cboTipo)
        Me.pnCadastros.Controls.Add(Me.SolarLabel8)
        Me.pnCadastros.Controls.Add(Me.txtDoc)
        Me.pnCadastros.Controls.Add(Me.SolarLabel7)
        Me.pnCadastros.Controls.Add(Me.txtHR_U)
        Me.pnCadastros.Controls.Add(Me.SolarLabel6)
        Me.pnCadastros.Controls.Add(Me.txtKM_U)
        Me.pnCadastros.Controls.Add(Me.txtCFUnc)
        Me.pnCadastros.Controls.Add(Me.MetroLabel22)
        Me.pnCadastros.Controls.Add(Me.MetroLabel2)
        Me.pnCadastros.Controls.Add(Me.txtPlaca)
        Me.pnCadastros.Controls.Add(Me.SolarLabel1)
        Me.pnCadastros.Controls.Add(Me.txtCVeic)
        Me.pnCadastros.Controls.Add(Me.MetroLabel7)
        Me.pnCadastros.Controls.Add(Me.SolarLabel9)
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(1002, 401)
        Me.pnCadastros.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(790, 333)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 19)
        Me.Label6.TabIndex = 78340
        Me.Label6.Text = "Média Geral"
        '
        'txtMG
        '
        Me.txtMG.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMG.ArrowPersonalized = False
        Me.txtMG.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtMG.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMG.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMG.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMG.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtMG.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtMG.Location = New System.Drawing.Point(794, 355)
        Me.txtMG.MaxLength = 7
        Me.txtMG.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtMG.MEUDecimais = 2
        Me.txtMG.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMG.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMG.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtMG.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtMG.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtMG.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtMG.Name = "txtMG"
        Me.txtMG.PassaFoco = Me.txtHR_R
        Me.txtMG.Size = New System.Drawing.Size(188, 34)
        Me.txtMG.SizeHeight = 25
        Me.txtMG.TabIndex = 78339
        Me.txtMG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMG, "O Consumo médio só será exibido caso o produto seja do tipo combustível" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Esta é a média geral d" &
        "o veículo escolhido.")
        Me.txtMG.UF = Nothing
        Me.txtMG.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtMG.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtMG.WaterMarkText = "0,00"
        '
        'txtHR_R
        '
        Me.txtHR_R.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtHR_R.ArrowPersonalized = False
        Me.txtHR_R.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtHR_R.BackColor = System.Drawing.Color.Snow
        Me.txtHR_R.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtHR_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHR_R.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHR_R.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtHR_R.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtHR_R.Location = New System.Drawing.Point(533, 169)
        Me.txtHR_R.MaxLength = 7
        Me.txtHR_R.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Inteiro
        Me.txtHR_R.MEUDecimais = 2
        Me.txtHR_R.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtHR_R.MEULostFocusColor = System.Drawing.Color.White
        Me.txtHR_R.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtHR_R.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtHR_R.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtHR_R.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nome_Pessoa
        Me.txtHR_R.Name = "txtHR_R"
        Me.txtHR_R.PassaFoco = Me.cboUN
        Me.txtHR_R.Size = New System.Drawing.Size(61, 25)
        Me.txtHR_R.SizeHeight = 25
        Me.txtHR_R.TabIndex = 6
        Me.txtHR_R.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtHR_R.UF = Nothing
        Me.txtHR_R.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtHR_R.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtHR_R.WaterMarkText = "00:00:00"
        '
        'cboUN
        '
        Me.cboUN.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboUN.ArrowPersonalized = False
        Me.cboUN.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.cboUN.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboUN.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboUN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUN.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboUN.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboUN.FormattingEnabled = True
        Me.cboUN.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboUN.ItemHeight = 17
        Me.cboUN.Items.AddRange(New Object() {"PC", "UN", "CX", "KG", "MT", "SC", "BD", "CT", "EL", "FD", "GL", "JG", "KM", "KT", "LT", "BR", "TB", "CJ", "CE", "TN", "ML", "GR", "M3", "PT", "CM", "M2", "FR", "DS", "MIL", "BO", "ST", "HR"})
        Me.cboUN.Location = New System.Drawing.Point(673, 169)
        Me.cboUN.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SoLetras
        Me.cboUN.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboUN.MEULostFocusColor = System.Drawing.Color.White
        Me.cboUN.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboUN.MEUWatermark = "Opcional"
        Me.cboUN.Name = "cboUN"
        Me.cboUN.PassaFoco = Me.txtQuant
        Me.cboUN.Size = New System.Drawing.Size(55, 25)
        Me.cboUN.SizeHeight = 25
        Me.cboUN.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cboUN, "Unidade de Medida para Venda")
        Me.cboUN.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboUN.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Sempre_Aparece
        Me.cboUN.WaterMarkText = "Opcional"
        '
        'txtQuant
        '
        Me.txtQuant.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtQuant.ArrowPersonalized = False
        Me.txtQuant.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtQuant.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtQuant.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtQuant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuant.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQuant.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQuant.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtQuant.Location = New System.Drawing.Point(774, 170)
        Me.txtQuant.MaxLength = 7
        Me.txtQuant.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Inteiro
        Me.txtQuant.MEUDecimais = 2
        Me.txtQuant.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtQuant.MEULostFocusColor = System.Drawing.Color.White
        Me.txtQuant.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtQuant.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtQuant.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtQuant.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtQuant.Name = "txtQuant"
        Me.txtQuant.PassaFoco = Me.txtVUnit
        Me.txtQuant.Size = New System.Drawing.Size(90, 25)
        Me.txtQuant.SizeHeight = 25
        Me.txtQuant.TabIndex = 8
        Me.txtQuant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtQuant.UF = Nothing
        Me.txtQuant.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtQuant.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtQuant.WaterMarkText = "0,00"
        '
        'txtVUnit
        '
        Me.txtVUnit.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVUnit.ArrowPersonalized = False
        Me.txtVUnit.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtVUnit.BackColor = System.Drawing.Color.Snow
        Me.txtVUnit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtVUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVUnit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVUnit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVUnit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVUnit.Location = New System.Drawing.Point(867, 170)
        Me.txtVUnit.MaxLength = 7
        Me.txtVUnit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Inteiro
        Me.txtVUnit.MEUDecimais = 2
        Me.txtVUnit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVUnit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVUnit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtVUnit.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVUnit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtVUnit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtVUnit.Name = "txtVUnit"
        Me.txtVUnit.PassaFoco = Me.txtProduto
        Me.txtVUnit.Size = New System.Drawing.Size(114, 25)
        Me.txtVUnit.SizeHeight = 25
        Me.txtVUnit.TabIndex = 9
        Me.txtVUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVUnit.UF = Nothing
        Me.txtVUnit.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtVUnit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtVUnit.WaterMarkText = "0,00"
        '
        'txtProduto
        '
        Me.txtProduto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProduto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtProduto.ArrowPersonalized = False
        Me.txtProduto.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtProduto.BackColor = System.Drawing.SystemColors.Window
        Me.txtProduto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtProduto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProduto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtProduto.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtProduto.Location = New System.Drawing.Point(16, 234)
        Me.txtProduto.MaxLength = 150
        Me.txtProduto.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Inteiro
        Me.txtProduto.MEUDecimais = 2
        Me.txtProduto.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtProduto.MEULostFocusColor = System.Drawing.Color.White
        Me.txtProduto.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtProduto.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtProduto.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtProduto.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nome_Pessoa
        Me.txtProduto.Multiline = True
        Me.txtProduto.Name = "txtProduto"
        Me.txtProduto.PassaFoco = Nothing
        Me.txtProduto.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtProduto.Size = New System.Drawing.Size(768, 155)
        Me.txtProduto.SizeHeight = 25
        Me.txtProduto.TabIndex = 10
        Me.txtProduto.UF = Nothing
        Me.txtProduto.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtProduto.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtProduto.WaterMarkText = "Obrigatório"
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
        Me.SolarUIButtonRodape9.Location = New System.Drawing.Point(958, 3)
        Me.SolarUIButtonRodape9.Name = "SolarUIButtonRodape9"
        Me.SolarUIButtonRodape9.Size = New System.Drawing.Size(24, 25)
        Me.SolarUIButtonRodape9.TabIndex = 78338
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape9, "Restaurar GRID para reiniciar CONCILIAÇÃO VISUAL.")
        Me.SolarUIButtonRodape9.UseVisualStyleBackColor = False
        '
        'txtDGarantia
        '
        Me.txtDGarantia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDGarantia.CalendarForeColor = System.Drawing.Color.Black
        Me.txtDGarantia.CalendarMonthBackground = System.Drawing.Color.White
        Me.txtDGarantia.CalendarTitleForeColor = System.Drawing.Color.Black
        Me.txtDGarantia.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDGarantia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDGarantia.Location = New System.Drawing.Point(847, 3)
        Me.txtDGarantia.Name = "txtDGarantia"
        Me.txtDGarantia.Size = New System.Drawing.Size(108, 25)
        Me.txtDGarantia.TabIndex = 78337
        Me.ToolTip1.SetToolTip(Me.txtDGarantia, "Só preencha este campo para informar a data em que o produto em questão necessitou" &
        " de garantia.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(790, 273)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(165, 19)
        Me.Label5.TabIndex = 78098
        Me.Label5.Text = "Consumo Médio KM"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(790, 211)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 19)
        Me.Label4.TabIndex = 78097
        Me.Label4.Text = "Valor Total  R$"
        '
        'SolarLabel15
        '
        Me.SolarLabel15.BackColor = System.Drawing.Color.Red
        Me.SolarLabel15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarLabel15.ForeColor = System.Drawing.Color.White
        Me.SolarLabel15.Location = New System.Drawing.Point(774, 149)
        Me.SolarLabel15.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel15.Name = "SolarLabel15"
        Me.SolarLabel15.Size = New System.Drawing.Size(90, 19)
        Me.SolarLabel15.TabIndex = 78096
        Me.SolarLabel15.Text = "Quantidade"
        Me.SolarLabel15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCVeic
        '
        Me.lblCVeic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCVeic.AutoSize = True
        Me.lblCVeic.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCVeic.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblCVeic.ForeColor = System.Drawing.Color.Red
        Me.lblCVeic.Location = New System.Drawing.Point(558, 3)
        Me.lblCVeic.Name = "lblCVeic"
        Me.lblCVeic.Size = New System.Drawing.Size(100, 19)
        Me.lblCVeic.TabIndex = 78094
        Me.lblCVeic.Text = "Código :00000"
        '
        'SolarLabel14
        '
        Me.SolarLabel14.AutoSize = True
        Me.SolarLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel14.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel14.Location = New System.Drawing.Point(706, 3)
        Me.SolarLabel14.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel14.Name = "SolarLabel14"
        Me.SolarLabel14.Size = New System.Drawing.Size(146, 19)
        Me.SolarLabel14.TabIndex = 78092
        Me.SolarLabel14.Text = "Entrada em Garantia : "
        '
        'SolarLabel13
        '
        Me.SolarLabel13.AutoSize = True
        Me.SolarLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel13.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel13.Location = New System.Drawing.Point(14, 211)
        Me.SolarLabel13.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel13.Name = "SolarLabel13"
        Me.SolarLabel13.Size = New System.Drawing.Size(297, 19)
        Me.SolarLabel13.TabIndex = 78091
        Me.SolarLabel13.Text = "Descrição do Produto ou Serviço para o veículo"
        '
        'txtMedia
        '
        Me.txtMedia.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMedia.ArrowPersonalized = False
        Me.txtMedia.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtMedia.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtMedia.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMedia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMedia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMedia.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtMedia.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtMedia.Location = New System.Drawing.Point(794, 295)
        Me.txtMedia.MaxLength = 7
        Me.txtMedia.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtMedia.MEUDecimais = 2
        Me.txtMedia.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMedia.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMedia.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtMedia.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtMedia.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtMedia.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtMedia.Name = "txtMedia"
        Me.txtMedia.PassaFoco = Me.txtHR_R
        Me.txtMedia.Size = New System.Drawing.Size(188, 34)
        Me.txtMedia.SizeHeight = 25
        Me.txtMedia.TabIndex = 78088
        Me.txtMedia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMedia, "O Consumo médio só será exibido caso o produto seja do tipo combustível")
        Me.txtMedia.UF = Nothing
        Me.txtMedia.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtMedia.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtMedia.WaterMarkText = "0,00"
        '
        'txtTotal
        '
        Me.txtTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotal.ArrowPersonalized = False
        Me.txtTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotal.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtTotal.Location = New System.Drawing.Point(794, 234)
        Me.txtTotal.MaxLength = 7
        Me.txtTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtTotal.MEUDecimais = 2
        Me.txtTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtTotal.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.PassaFoco = Me.txtHR_R
        Me.txtTotal.Size = New System.Drawing.Size(188, 34)
        Me.txtTotal.SizeHeight = 25
        Me.txtTotal.TabIndex = 78086
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTotal.UF = Nothing
        Me.txtTotal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtTotal.WaterMarkText = "0,00"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.BackColor = System.Drawing.Color.Red
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarLabel5.ForeColor = System.Drawing.Color.White
        Me.SolarLabel5.Location = New System.Drawing.Point(867, 149)
        Me.SolarLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(115, 19)
        Me.SolarLabel5.TabIndex = 78085
        Me.SolarLabel5.Text = "Valor Unidade"
        Me.SolarLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SolarLabel28
        '
        Me.SolarLabel28.AutoSize = True
        Me.SolarLabel28.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel28.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel28.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel28.Location = New System.Drawing.Point(600, 172)
        Me.SolarLabel28.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel28.Name = "SolarLabel28"
        Me.SolarLabel28.Size = New System.Drawing.Size(67, 19)
        Me.SolarLabel28.TabIndex = 78082
        Me.SolarLabel28.Text = "Unidade :"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(445, 172)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(82, 19)
        Me.SolarLabel4.TabIndex = 78081
        Me.SolarLabel4.Text = "Hora Atual :"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(266, 172)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(77, 19)
        Me.SolarLabel3.TabIndex = 78079
        Me.SolarLabel3.Text = "KM Atual : "
        '
        'txtKM_R
        '
        Me.txtKM_R.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtKM_R.ArrowPersonalized = False
        Me.txtKM_R.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtKM_R.BackColor = System.Drawing.Color.Snow
        Me.txtKM_R.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtKM_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKM_R.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKM_R.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtKM_R.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtKM_R.Location = New System.Drawing.Point(349, 169)
        Me.txtKM_R.MaxLength = 7
        Me.txtKM_R.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Inteiro
        Me.txtKM_R.MEUDecimais = 2
        Me.txtKM_R.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtKM_R.MEULostFocusColor = System.Drawing.Color.White
        Me.txtKM_R.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtKM_R.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtKM_R.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtKM_R.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtKM_R.Name = "txtKM_R"
        Me.txtKM_R.PassaFoco = Me.txtHR_R
        Me.txtKM_R.Size = New System.Drawing.Size(90, 25)
        Me.txtKM_R.SizeHeight = 25
        Me.txtKM_R.TabIndex = 5
        Me.txtKM_R.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKM_R.UF = Nothing
        Me.txtKM_R.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtKM_R.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtKM_R.WaterMarkText = "0,00"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(12, 172)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(42, 19)
        Me.SolarLabel2.TabIndex = 78077
        Me.SolarLabel2.Text = "Tipo :"
        '
        'SolarLabel10
        '
        Me.SolarLabel10.AutoSize = True
        Me.SolarLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel10.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel10.Location = New System.Drawing.Point(770, 104)
        Me.SolarLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel10.Name = "SolarLabel10"
        Me.SolarLabel10.Size = New System.Drawing.Size(91, 19)
        Me.SolarLabel10.TabIndex = 78076
        Me.SolarLabel10.Text = "Movimento : "
        '
        'dtDMov
        '
        Me.dtDMov.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtDMov.ArrowPersonalized = False
        Me.dtDMov.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.dtDMov.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtDMov.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtDMov.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtDMov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDMov.Location = New System.Drawing.Point(867, 102)
        Me.dtDMov.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtDMov.MEULostFocusColor = System.Drawing.Color.White
        Me.dtDMov.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtDMov.Name = "dtDMov"
        Me.dtDMov.Size = New System.Drawing.Size(114, 25)
        Me.dtDMov.SizeHeight = 25
        Me.dtDMov.TabIndex = 3
        Me.dtDMov.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtDMov.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtDMov.WaterMarkText = "Opcional"
        '
        'cboTipo
        '
        Me.cboTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipo.ArrowPersonalized = False
        Me.cboTipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.cboTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo.ItemHeight = 17
        Me.cboTipo.Items.AddRange(New Object() {"QUALQUER", "COMBUSTÍVEL", "PEÇAS/PNEUS", "IMPOSTOS", "SEGUROS", "REVISÃO", "MÃO DE OBRA", "LAVAGEM", "OUTROS"})
        Me.cboTipo.Location = New System.Drawing.Point(60, 169)
        Me.cboTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SoLetras
        Me.cboTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboTipo.MEUWatermark = "Opcional"
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.PassaFoco = Me.txtKM_R
        Me.cboTipo.Size = New System.Drawing.Size(192, 25)
        Me.cboTipo.SizeHeight = 25
        Me.cboTipo.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cboTipo, "Que tenham sido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Movimentados ou que estejam com garantia entre os períodos selecionados abaixo")
        Me.cboTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Sempre_Aparece
        Me.cboTipo.WaterMarkText = "Opcional"
        '
        'SolarLabel8
        '
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(575, 102)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(92, 19)
        Me.SolarLabel8.TabIndex = 77992
        Me.SolarLabel8.Text = "Documento : "
        '
        'txtDoc
        '
        Me.txtDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDoc.ArrowPersonalized = False
        Me.txtDoc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtDoc.BackColor = System.Drawing.Color.Snow
        Me.txtDoc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDoc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDoc.Location = New System.Drawing.Point(673, 102)
        Me.txtDoc.MaxLength = 7
        Me.txtDoc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Inteiro
        Me.txtDoc.MEUDecimais = 2
        Me.txtDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDoc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDoc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDoc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtDoc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nome_Pessoa
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.PassaFoco = Me.cboTipo
        Me.txtDoc.Size = New System.Drawing.Size(91, 25)
        Me.txtDoc.SizeHeight = 25
        Me.txtDoc.TabIndex = 2
        Me.txtDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDoc, "Nota Fiscal, Requisição, Ordem de Serviço etc...")
        Me.txtDoc.UF = Nothing
        Me.txtDoc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDoc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtDoc.WaterMarkText = "Documento"
        '
        'SolarLabel7
        '
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(860, 58)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(55, 19)
        Me.SolarLabel7.TabIndex = 77990
        Me.SolarLabel7.Text = "Ult.HR :"
        '
        'txtHR_U
        '
        Me.txtHR_U.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtHR_U.ArrowPersonalized = False
        Me.txtHR_U.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtHR_U.BackColor = System.Drawing.Color.Snow
        Me.txtHR_U.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtHR_U.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHR_U.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHR_U.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtHR_U.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtHR_U.Location = New System.Drawing.Point(921, 56)
        Me.txtHR_U.MaxLength = 7
        Me.txtHR_U.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtHR_U.MEUDecimais = 2
        Me.txtHR_U.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtHR_U.MEULostFocusColor = System.Drawing.Color.White
        Me.txtHR_U.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtHR_U.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtHR_U.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtHR_U.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nome_Pessoa
        Me.txtHR_U.Name = "txtHR_U"
        Me.txtHR_U.PassaFoco = Nothing
        Me.txtHR_U.Size = New System.Drawing.Size(61, 25)
        Me.txtHR_U.SizeHeight = 25
        Me.txtHR_U.TabIndex = 102
        Me.txtHR_U.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtHR_U.UF = Nothing
        Me.txtHR_U.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtHR_U.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtHR_U.WaterMarkText = "00:00:00"
        '
        'SolarLabel6
        '
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel6.Location = New System.Drawing.Point(673, 58)
        Me.SolarLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(58, 19)
        Me.SolarLabel6.TabIndex = 77988
        Me.SolarLabel6.Text = "Ult.KM :"
        '
        'txtKM_U
        '
        Me.txtKM_U.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtKM_U.ArrowPersonalized = False
        Me.txtKM_U.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtKM_U.BackColor = System.Drawing.Color.Snow
        Me.txtKM_U.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtKM_U.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKM_U.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKM_U.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtKM_U.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtKM_U.Location = New System.Drawing.Point(737, 56)
        Me.txtKM_U.MaxLength = 7
        Me.txtKM_U.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtKM_U.MEUDecimais = 2
        Me.txtKM_U.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtKM_U.MEULostFocusColor = System.Drawing.Color.White
        Me.txtKM_U.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtKM_U.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtKM_U.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtKM_U.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtKM_U.Name = "txtKM_U"
        Me.txtKM_U.PassaFoco = Me.txtHR_U
        Me.txtKM_U.Size = New System.Drawing.Size(104, 25)
        Me.txtKM_U.SizeHeight = 25
        Me.txtKM_U.TabIndex = 101
        Me.txtKM_U.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKM_U.UF = Nothing
        Me.txtKM_U.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtKM_U.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtKM_U.WaterMarkText = "0,00"
        '
        'txtCFUnc
        '
        Me.txtCFUnc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCFUnc.ArrowPersonalized = False
        Me.txtCFUnc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtCFUnc.BackColor = System.Drawing.Color.Snow
        Me.txtCFUnc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCFUnc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCFUnc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCFUnc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCFUnc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCFUnc.Location = New System.Drawing.Point(77, 102)
        Me.txtCFUnc.MaxLength = 150
        Me.txtCFUnc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Inteiro
        Me.txtCFUnc.MEUDecimais = 2
        Me.txtCFUnc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCFUnc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCFUnc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCFUnc.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCFUnc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtCFUnc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NomeItem
        Me.txtCFUnc.Name = "txtCFUnc"
        Me.txtCFUnc.PassaFoco = Nothing
        Me.txtCFUnc.Size = New System.Drawing.Size(492, 25)
        Me.txtCFUnc.SizeHeight = 25
        Me.txtCFUnc.TabIndex = 1
        Me.txtCFUnc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCFUnc.UF = Nothing
        Me.txtCFUnc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCFUnc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtCFUnc.WaterMarkText = "USUÁRIO / COLABORADOR (REQUISITENTE DO PRODUTO/SERVIÇO)"
        '
        'MetroLabel22
        '
        Me.MetroLabel22.AutoSize = True
        Me.MetroLabel22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel22.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel22.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel22.Location = New System.Drawing.Point(12, 102)
        Me.MetroLabel22.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel22.Name = "MetroLabel22"
        Me.MetroLabel22.Size = New System.Drawing.Size(63, 19)
        Me.MetroLabel22.TabIndex = 77986
        Me.MetroLabel22.Text = "Usuário :"
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel2.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel2.Location = New System.Drawing.Point(535, 58)
        Me.MetroLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(51, 19)
        Me.MetroLabel2.TabIndex = 77984
        Me.MetroLabel2.Text = "Placa  :"
        '
        'txtPlaca
        '
        Me.txtPlaca.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPlaca.ArrowPersonalized = False
        Me.txtPlaca.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtPlaca.BackColor = System.Drawing.Color.Snow
        Me.txtPlaca.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPlaca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlaca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPlaca.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPlaca.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtPlaca.Location = New System.Drawing.Point(592, 56)
        Me.txtPlaca.MaxLength = 7
        Me.txtPlaca.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtPlaca.MEUDecimais = 2
        Me.txtPlaca.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPlaca.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPlaca.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtPlaca.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtPlaca.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtPlaca.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nome_Pessoa
        Me.txtPlaca.Name = "txtPlaca"
        Me.txtPlaca.PassaFoco = Me.txtCFUnc
        Me.txtPlaca.Size = New System.Drawing.Size(75, 25)
        Me.txtPlaca.SizeHeight = 25
        Me.txtPlaca.TabIndex = 100
        Me.txtPlaca.UF = Nothing
        Me.txtPlaca.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPlaca.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtPlaca.WaterMarkText = "Obrigat."
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(12, 58)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(59, 19)
        Me.SolarLabel1.TabIndex = 77869
        Me.SolarLabel1.Text = "Veículo :"
        '
        'txtCVeic
        '
        Me.txtCVeic.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCVeic.ArrowPersonalized = False
        Me.txtCVeic.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Sempre_Seleciona_a_1ª_Opção
        Me.txtCVeic.BackColor = System.Drawing.Color.Snow
        Me.txtCVeic.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCVeic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCVeic.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCVeic.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCVeic.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCVeic.Location = New System.Drawing.Point(77, 56)
        Me.txtCVeic.MaxLength = 8
        Me.txtCVeic.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Inteiro
        Me.txtCVeic.MEUDecimais = 2
        Me.txtCVeic.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCVeic.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCVeic.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCVeic.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCVeic.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtCVeic.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NomeItem
        Me.txtCVeic.Name = "txtCVeic"
        Me.txtCVeic.PassaFoco = Nothing
        Me.txtCVeic.Size = New System.Drawing.Size(447, 25)
        Me.txtCVeic.SizeHeight = 25
        Me.txtCVeic.TabIndex = 0
        Me.txtCVeic.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCVeic.UF = Nothing
        Me.txtCVeic.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCVeic.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nunca_Aparece
        Me.txtCVeic.WaterMarkText = "VEÍCULO"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(12, 24)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(147, 19)
        Me.MetroLabel7.TabIndex = 77868
        Me.MetroLabel7.Text = "Dados do Lançamento"
        '
        'SolarLabel9
        '
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel9.ForeColor = System.Drawing.Color.Silver
        Me.SolarLabel9.Location = New System.Drawing.Point(3, 127)
        Me.SolarLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(993, 19)
        Me.SolarLabel9.TabIndex = 77993
        Me.SolarLabel9.Text = "____________________________________________________________________________________________________________________________________________________________________"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 536)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1024, 28)
        Me.SolarPanel1.TabIndex = 78181
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(755, 7)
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
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1024, 42)
        Me.SolarBarraMenu.TabIndex = 78180
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(550, 40)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Gestão GASTOS com Veículos da Empresa"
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
        Me.NsControlButton1.Image = CType(resources.GetObject("NsControlButton1.Image"), System.Drawing.Image)
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78136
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
        'frmMeuVeic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 564)
        Me.Controls.Add(Me.tabVeiculos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMeuVeic"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestão de Veículos da Empresa"
        Me.tabVeiculos.ResumeLayout(False)
        Me.tabRelacao.ResumeLayout(False)
        Me.tabRelacao.PerformLayout()
        CType(Me.dgGestao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCadastro.ResumeLayout(False)
        Me.TabCadastro.PerformLayout()
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
