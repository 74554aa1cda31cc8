Partial Class frmTaloes
    Inherits System.Windows.Forms.Form
    
    '''<summary>
    '''Método necessário para suporte do Designer - não modifique 
    '''o conteúdo deste método com o editor de códigos.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaloes))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblLeft = New System.Windows.Forms.Label
        Me.lblRight = New System.Windows.Forms.Label
        Me.tabTaloes = New System.Windows.Forms.TabControl
        Me.TabRelacao = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.SolarLabel13 = New Solar.Core.SolarLabel
        Me.lblMensagem = New System.Windows.Forms.Button
        Me.lstResultado = New System.Windows.Forms.ListBox
        Me.dgvFolhas = New System.Windows.Forms.DataGridView
        Me.CCor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.digCC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CBanco = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NBco = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Folha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DocOrigem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.usada = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optAgencia = New System.Windows.Forms.RadioButton
        Me.optConta = New System.Windows.Forms.RadioButton
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.optDesabN = New System.Windows.Forms.RadioButton
        Me.optDesab = New System.Windows.Forms.RadioButton
        Me.txtParametro = New Solar.Core.SolarTextBox_
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.optNaoUsado = New System.Windows.Forms.RadioButton
        Me.optUsado = New System.Windows.Forms.RadioButton
        Me.optDocOrigem = New System.Windows.Forms.RadioButton
        Me.optObs = New System.Windows.Forms.RadioButton
        Me.optNDestino = New System.Windows.Forms.RadioButton
        Me.optCorrentista = New System.Windows.Forms.RadioButton
        Me.optTalao = New System.Windows.Forms.RadioButton
        Me.optBanco = New System.Windows.Forms.RadioButton
        Me.optFolha = New System.Windows.Forms.RadioButton
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.TabFolha = New System.Windows.Forms.TabPage
        Me.pnCadastros = New System.Windows.Forms.Panel
        Me.PictureBox3X = New System.Windows.Forms.PictureBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.SolarUIButtonRodape7 = New Solar.Core.SolarUIButtonRodape
        Me.SolarLabel12 = New Solar.Core.SolarLabel
        Me.txtObsUso = New Solar.Core.SolarTextBox_
        Me.SolarLabel11 = New Solar.Core.SolarLabel
        Me.cboDesab = New Solar.Core.SolarComboBox_
        Me.SolarLabel9 = New Solar.Core.SolarLabel
        Me.cbousada = New Solar.Core.SolarComboBox_
        Me.SolarLabel8 = New Solar.Core.SolarLabel
        Me.txtDocOrigem = New Solar.Core.SolarTextBox_
        Me.dtDTUso = New System.Windows.Forms.DateTimePicker
        Me.SolarLabel7 = New Solar.Core.SolarLabel
        Me.SolarLabel10 = New Solar.Core.SolarLabel
        Me.txtCCorrentista = New Solar.Core.SolarTextBox_
        Me.SolarLabel6 = New Solar.Core.SolarLabel
        Me.SolarLabel5 = New Solar.Core.SolarLabel
        Me.txtFolhaAte = New Solar.Core.SolarTextBox_
        Me.txtFolhaDE = New Solar.Core.SolarTextBox_
        Me.SolarLabel4 = New Solar.Core.SolarLabel
        Me.SolarLabel3 = New Solar.Core.SolarLabel
        Me.txtFolha = New Solar.Core.SolarTextBox_
        Me.SolarLabel2 = New Solar.Core.SolarLabel
        Me.cboBanco = New Solar.Core.SolarComboBox_
        Me.SolarLabel1 = New Solar.Core.SolarLabel
        Me.txtNBloco = New Solar.Core.SolarTextBox_
        Me.lblID = New Solar.Core.SolarLabel
        Me.txtPathFolha = New Solar.Core.SolarTextBox_
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.btnPesquisar = New System.Windows.Forms.Button
        Me.btnExcluir = New System.Windows.Forms.Button
        Me.btnEditar = New System.Windows.Forms.Button
        Me.btnNovo = New System.Windows.Forms.Button
        Me.btnLimpar = New System.Windows.Forms.Button
        Me.zoomSlider = New System.Windows.Forms.TrackBar
        Me.SolarPanel1 = New Solar.Core.SolarPanel
        Me.lblUsuario = New System.Windows.Forms.Label
        Me.lblVersao = New System.Windows.Forms.Label
        Me.SolarBarraMenu = New Solar.Core.SolarPanel
        Me.NsLabel1 = New System.Windows.Forms.Label
        Me.SolarPanel2 = New Solar.Core.SolarPanel
        Me.NsControlButton2 = New System.Windows.Forms.Button
        Me.NsControlButton1 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.tabTaloes.SuspendLayout()
        Me.TabRelacao.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvFolhas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFolha.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        CType(Me.PictureBox3X, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zoomSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 555)
        Me.lblLeft.TabIndex = 78190
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(930, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 555)
        Me.lblRight.TabIndex = 78189
        '
        'tabTaloes
        '
        Me.tabTaloes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabTaloes.Controls.Add(Me.TabRelacao)
        Me.tabTaloes.Controls.Add(Me.TabFolha)
        Me.tabTaloes.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabTaloes.ItemSize = New System.Drawing.Size(62, 35)
        Me.tabTaloes.Location = New System.Drawing.Point(5, 44)
        Me.tabTaloes.Name = "tabTaloes"
        Me.tabTaloes.SelectedIndex = 0
        Me.tabTaloes.Size = New System.Drawing.Size(925, 511)
        Me.tabTaloes.TabIndex = 78191
        '
        'TabRelacao
        '
        Me.TabRelacao.Controls.Add(Me.Panel3)
        Me.TabRelacao.Controls.Add(Me.Panel1)
        Me.TabRelacao.Location = New System.Drawing.Point(4, 39)
        Me.TabRelacao.Name = "TabRelacao"
        Me.TabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRelacao.Size = New System.Drawing.Size(917, 468)
        Me.TabRelacao.TabIndex = 0
        Me.TabRelacao.Text = "Relação de Folhas"
        Me.TabRelacao.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.SolarLabel13)
        Me.Panel3.Controls.Add(Me.lblMensagem)
        Me.Panel3.Controls.Add(Me.lstResultado)
        Me.Panel3.Controls.Add(Me.dgvFolhas)
        Me.Panel3.Location = New System.Drawing.Point(2, 91)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(915, 377)
        Me.Panel3.TabIndex = 77952
        '
        'SolarLabel13
        '
        Me.SolarLabel13.BackColor = System.Drawing.Color.Gray
        Me.SolarLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel13.ForeColor = System.Drawing.Color.White
        Me.SolarLabel13.Location = New System.Drawing.Point(879, 13)
        Me.SolarLabel13.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel13.Name = "SolarLabel13"
        Me.SolarLabel13.Size = New System.Drawing.Size(912, 22)
        Me.SolarLabel13.TabIndex = 78269
        Me.SolarLabel13.Text = "Conta                  Banco                                                                         Folha"
        Me.SolarLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SolarLabel13.Visible = False
        '
        'lblMensagem
        '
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
        Me.lblMensagem.Location = New System.Drawing.Point(29, 83)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(862, 219)
        Me.lblMensagem.TabIndex = 78197
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'lstResultado
        '
        Me.lstResultado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstResultado.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultado.FormattingEnabled = True
        Me.lstResultado.ItemHeight = 18
        Me.lstResultado.Location = New System.Drawing.Point(877, 37)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(915, 344)
        Me.lstResultado.TabIndex = 36
        Me.lstResultado.Visible = False
        '
        'dgvFolhas
        '
        Me.dgvFolhas.AllowDrop = True
        Me.dgvFolhas.AllowUserToAddRows = False
        Me.dgvFolhas.AllowUserToDeleteRows = False
        Me.dgvFolhas.AllowUserToResizeRows = False
        Me.dgvFolhas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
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
        Me.dgvFolhas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CCor, Me.digCC, Me.CBanco, Me.NBco, Me.Folha, Me.DocOrigem, Me.usada})
        Me.dgvFolhas.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFolhas.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvFolhas.EnableHeadersVisualStyles = False
        Me.dgvFolhas.GridColor = System.Drawing.Color.White
        Me.dgvFolhas.Location = New System.Drawing.Point(2, 2)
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
        Me.dgvFolhas.Size = New System.Drawing.Size(914, 373)
        Me.dgvFolhas.TabIndex = 78309
        '
        'CCor
        '
        Me.CCor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CCor.DataPropertyName = "CCor"
        Me.CCor.HeaderText = "Conta"
        Me.CCor.Name = "CCor"
        Me.CCor.ReadOnly = True
        '
        'digCC
        '
        Me.digCC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.digCC.DataPropertyName = "digCC"
        Me.digCC.HeaderText = "DG"
        Me.digCC.Name = "digCC"
        Me.digCC.ReadOnly = True
        '
        'CBanco
        '
        Me.CBanco.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CBanco.DataPropertyName = "CBanco"
        Me.CBanco.HeaderText = "Código"
        Me.CBanco.Name = "CBanco"
        Me.CBanco.ReadOnly = True
        Me.CBanco.Width = 80
        '
        'NBco
        '
        Me.NBco.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NBco.DataPropertyName = "NBco"
        Me.NBco.HeaderText = "Banco"
        Me.NBco.Name = "NBco"
        Me.NBco.ReadOnly = True
        '
        'Folha
        '
        Me.Folha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Folha.DataPropertyName = "Folha"
        Me.Folha.HeaderText = "Folha"
        Me.Folha.Name = "Folha"
        Me.Folha.ReadOnly = True
        '
        'DocOrigem
        '
        Me.DocOrigem.DataPropertyName = "DocOrigem"
        Me.DocOrigem.HeaderText = "DocOrigem"
        Me.DocOrigem.Name = "DocOrigem"
        Me.DocOrigem.ReadOnly = True
        Me.DocOrigem.Visible = False
        Me.DocOrigem.Width = 114
        '
        'usada
        '
        Me.usada.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.usada.DataPropertyName = "usada"
        Me.usada.HeaderText = "Usada"
        Me.usada.Name = "usada"
        Me.usada.ReadOnly = True
        Me.usada.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.usada.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.usada.Width = 73
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.optAgencia)
        Me.Panel1.Controls.Add(Me.optConta)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.txtParametro)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.optDocOrigem)
        Me.Panel1.Controls.Add(Me.optObs)
        Me.Panel1.Controls.Add(Me.optNDestino)
        Me.Panel1.Controls.Add(Me.optCorrentista)
        Me.Panel1.Controls.Add(Me.optTalao)
        Me.Panel1.Controls.Add(Me.optBanco)
        Me.Panel1.Controls.Add(Me.optFolha)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.ShapeContainer1)
        Me.Panel1.Location = New System.Drawing.Point(2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(913, 83)
        Me.Panel1.TabIndex = 1
        '
        'optAgencia
        '
        Me.optAgencia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optAgencia.ForeColor = System.Drawing.Color.SteelBlue
        Me.optAgencia.Location = New System.Drawing.Point(374, 58)
        Me.optAgencia.Name = "optAgencia"
        Me.optAgencia.Size = New System.Drawing.Size(133, 22)
        Me.optAgencia.TabIndex = 38
        Me.optAgencia.Text = "Agência"
        '
        'optConta
        '
        Me.optConta.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optConta.ForeColor = System.Drawing.Color.SteelBlue
        Me.optConta.Location = New System.Drawing.Point(374, 32)
        Me.optConta.Name = "optConta"
        Me.optConta.Size = New System.Drawing.Size(133, 22)
        Me.optConta.TabIndex = 37
        Me.optConta.Text = "Conta"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.RadioButton2)
        Me.Panel4.Controls.Add(Me.optDesabN)
        Me.Panel4.Controls.Add(Me.optDesab)
        Me.Panel4.Location = New System.Drawing.Point(520, 23)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(140, 27)
        Me.Panel4.TabIndex = 36
        '
        'RadioButton2
        '
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton2.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton2.Location = New System.Drawing.Point(116, 4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(16, 22)
        Me.RadioButton2.TabIndex = 34
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.RadioButton2, "Ambas")
        '
        'optDesabN
        '
        Me.optDesabN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDesabN.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDesabN.Location = New System.Drawing.Point(52, 3)
        Me.optDesabN.Name = "optDesabN"
        Me.optDesabN.Size = New System.Drawing.Size(55, 22)
        Me.optDesabN.TabIndex = 33
        Me.optDesabN.Text = "Não"
        Me.optDesabN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.optDesabN, "Folhas QUE NÃO tenham sido Rasuradas, Perdidas, Roubadas, Rasgadas etc.")
        '
        'optDesab
        '
        Me.optDesab.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDesab.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDesab.Location = New System.Drawing.Point(3, 3)
        Me.optDesab.Name = "optDesab"
        Me.optDesab.Size = New System.Drawing.Size(55, 22)
        Me.optDesab.TabIndex = 32
        Me.optDesab.Text = "Sim"
        Me.ToolTip1.SetToolTip(Me.optDesab, "Folhas Rasuradas, Perdidas, Roubadas, Rasgadas etc.")
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtParametro.Location = New System.Drawing.Point(673, 30)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(231, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 35
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.NãoUsar
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.RadioButton1)
        Me.Panel2.Controls.Add(Me.optNaoUsado)
        Me.Panel2.Controls.Add(Me.optUsado)
        Me.Panel2.Location = New System.Drawing.Point(520, 56)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(140, 27)
        Me.Panel2.TabIndex = 32
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton1.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton1.Location = New System.Drawing.Point(116, 4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(16, 22)
        Me.RadioButton1.TabIndex = 34
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.RadioButton1, "Ambas")
        '
        'optNaoUsado
        '
        Me.optNaoUsado.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNaoUsado.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNaoUsado.Location = New System.Drawing.Point(52, 3)
        Me.optNaoUsado.Name = "optNaoUsado"
        Me.optNaoUsado.Size = New System.Drawing.Size(55, 22)
        Me.optNaoUsado.TabIndex = 33
        Me.optNaoUsado.Text = "Não"
        Me.optNaoUsado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optUsado
        '
        Me.optUsado.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optUsado.ForeColor = System.Drawing.Color.SteelBlue
        Me.optUsado.Location = New System.Drawing.Point(3, 3)
        Me.optUsado.Name = "optUsado"
        Me.optUsado.Size = New System.Drawing.Size(55, 22)
        Me.optUsado.TabIndex = 32
        Me.optUsado.Text = "Sim"
        '
        'optDocOrigem
        '
        Me.optDocOrigem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDocOrigem.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDocOrigem.Location = New System.Drawing.Point(374, 6)
        Me.optDocOrigem.Name = "optDocOrigem"
        Me.optDocOrigem.Size = New System.Drawing.Size(149, 22)
        Me.optDocOrigem.TabIndex = 31
        Me.optDocOrigem.Text = "Documento Vinculado"
        Me.ToolTip1.SetToolTip(Me.optDocOrigem, "Documento que está diretamente vinculado à folha do Cheque.")
        '
        'optObs
        '
        Me.optObs.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optObs.ForeColor = System.Drawing.Color.SteelBlue
        Me.optObs.Location = New System.Drawing.Point(233, 58)
        Me.optObs.Name = "optObs"
        Me.optObs.Size = New System.Drawing.Size(158, 22)
        Me.optObs.TabIndex = 30
        Me.optObs.Text = "Observações "
        '
        'optNDestino
        '
        Me.optNDestino.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNDestino.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNDestino.Location = New System.Drawing.Point(233, 32)
        Me.optNDestino.Name = "optNDestino"
        Me.optNDestino.Size = New System.Drawing.Size(158, 22)
        Me.optNDestino.TabIndex = 29
        Me.optNDestino.Text = "Nome do Destino"
        Me.ToolTip1.SetToolTip(Me.optNDestino, "Pessoa para qual o Cheque foi Emitido.")
        '
        'optCorrentista
        '
        Me.optCorrentista.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCorrentista.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCorrentista.Location = New System.Drawing.Point(233, 6)
        Me.optCorrentista.Name = "optCorrentista"
        Me.optCorrentista.Size = New System.Drawing.Size(158, 22)
        Me.optCorrentista.TabIndex = 28
        Me.optCorrentista.Text = "Nome do Correntista"
        '
        'optTalao
        '
        Me.optTalao.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optTalao.ForeColor = System.Drawing.Color.SteelBlue
        Me.optTalao.Location = New System.Drawing.Point(106, 32)
        Me.optTalao.Name = "optTalao"
        Me.optTalao.Size = New System.Drawing.Size(135, 22)
        Me.optTalao.TabIndex = 26
        Me.optTalao.Text = "Código do Talão"
        '
        'optBanco
        '
        Me.optBanco.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optBanco.ForeColor = System.Drawing.Color.SteelBlue
        Me.optBanco.Location = New System.Drawing.Point(106, 58)
        Me.optBanco.Name = "optBanco"
        Me.optBanco.Size = New System.Drawing.Size(135, 22)
        Me.optBanco.TabIndex = 27
        Me.optBanco.Text = "Nome do Banco"
        '
        'optFolha
        '
        Me.optFolha.Checked = True
        Me.optFolha.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optFolha.ForeColor = System.Drawing.Color.SteelBlue
        Me.optFolha.Location = New System.Drawing.Point(106, 6)
        Me.optFolha.Name = "optFolha"
        Me.optFolha.Size = New System.Drawing.Size(135, 22)
        Me.optFolha.TabIndex = 25
        Me.optFolha.TabStop = True
        Me.optFolha.Text = "Número da Folha"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 79)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(913, 83)
        Me.ShapeContainer1.TabIndex = 33
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 665
        Me.LineShape1.X2 = 667
        Me.LineShape1.Y1 = 10
        Me.LineShape1.Y2 = 70
        '
        'TabFolha
        '
        Me.TabFolha.Controls.Add(Me.pnCadastros)
        Me.TabFolha.Location = New System.Drawing.Point(4, 39)
        Me.TabFolha.Name = "TabFolha"
        Me.TabFolha.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFolha.Size = New System.Drawing.Size(917, 468)
        Me.TabFolha.TabIndex = 1
        Me.TabFolha.Text = "Dados da Folha"
        Me.TabFolha.UseVisualStyleBackColor = True
        '
        'pnCadastros
        '
        Me.pnCadastros.Controls.Add(Me.PictureBox3X)
        Me.pnCadastros.Controls.Add(Me.Button4)
        Me.pnCadastros.Controls.Add(Me.Button3)
        Me.pnCadastros.Controls.Add(Me.Button2)
        Me.pnCadastros.Controls.Add(Me.PictureBox3)
        Me.pnCadastros.Controls.Add(Me.SolarUIButtonRodape7)
        Me.pnCadastros.Controls.Add(Me.SolarLabel12)
        Me.pnCadastros.Controls.Add(Me.txtObsUso)
        Me.pnCadastros.Controls.Add(Me.SolarLabel11)
        Me.pnCadastros.Controls.Add(Me.cboDesab)
        Me.pnCadastros.Controls.Add(Me.SolarLabel9)
        Me.pnCadastros.Controls.Add(Me.cbousada)
        Me.pnCadastros.Controls.Add(Me.SolarLabel8)
        Me.pnCadastros.Controls.Add(Me.txtDocOrigem)
        Me.pnCadastros.Controls.Add(Me.SolarLabel7)
        Me.pnCadastros.Controls.Add(Me.dtDTUso)
        Me.pnCadastros.Controls.Add(Me.SolarLabel10)
        Me.pnCadastros.Controls.Add(Me.txtCCorrentista)
        Me.pnCadastros.Controls.Add(Me.SolarLabel6)
        Me.pnCadastros.Controls.Add(Me.SolarLabel5)
        Me.pnCadastros.Controls.Add(Me.txtFolhaAte)
        Me.pnCadastros.Controls.Add(Me.txtFolhaDE)
        Me.pnCadastros.Controls.Add(Me.SolarLabel4)
        Me.pnCadastros.Controls.Add(Me.SolarLabel3)
        Me.pnCadastros.Controls.Add(Me.txtFolha)
        Me.pnCadastros.Controls.Add(Me.SolarLabel2)
        Me.pnCadastros.Controls.Add(Me.cboBanco)
        Me.pnCadastros.Controls.Add(Me.SolarLabel1)
        Me.pnCadastros.Controls.Add(Me.txtNBloco)
        Me.pnCadastros.Controls.Add(Me.lblID)
        Me.pnCadastros.Controls.Add(Me.txtPathFolha)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(911, 462)
        Me.pnCadastros.TabIndex = 0
        '
        'PictureBox3X
        '
        Me.PictureBox3X.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PictureBox3X.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3X.Image = My.Resources.Resources.sem
        Me.PictureBox3X.Location = New System.Drawing.Point(198, 283)
        Me.PictureBox3X.Name = "PictureBox3X"
        Me.PictureBox3X.Size = New System.Drawing.Size(700, 176)
        Me.PictureBox3X.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3X.TabIndex = 78317
        Me.PictureBox3X.TabStop = False
        Me.PictureBox3X.Visible = False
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
        Me.Button4.Location = New System.Drawing.Point(16, 404)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(176, 55)
        Me.Button4.TabIndex = 78316
        Me.Button4.Tag = "t"
        Me.Button4.Text = "Excluir"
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
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(16, 344)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(176, 54)
        Me.Button3.TabIndex = 78314
        Me.Button3.Tag = "t"
        Me.Button3.Text = "Confirmar"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.Button2.Location = New System.Drawing.Point(16, 283)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(176, 54)
        Me.Button2.TabIndex = 78313
        Me.Button2.Tag = "t"
        Me.Button2.Text = "Tirar FOTO"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "Clique aqui para CAPTURAR UMA FOTO do documento  que  IDENTIFICA o Pagamento ou R" & _
                "ecebimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "É NECESSÁRIO UMA WEBCAM")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = My.Resources.Resources.sem
        Me.PictureBox3.Location = New System.Drawing.Point(198, 283)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(700, 176)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 78309
        Me.PictureBox3.TabStop = False
        '
        'SolarUIButtonRodape7
        '
        Me.SolarUIButtonRodape7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape7.AutoSize = True
        Me.SolarUIButtonRodape7.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape7.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape7.Image = CType(resources.GetObject("SolarUIButtonRodape7.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape7.Location = New System.Drawing.Point(516, 54)
        Me.SolarUIButtonRodape7.Name = "SolarUIButtonRodape7"
        Me.SolarUIButtonRodape7.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape7.TabIndex = 78272
        Me.SolarUIButtonRodape7.UseVisualStyleBackColor = False
        '
        'SolarLabel12
        '
        Me.SolarLabel12.BackColor = System.Drawing.Color.Gray
        Me.SolarLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel12.ForeColor = System.Drawing.Color.White
        Me.SolarLabel12.Location = New System.Drawing.Point(16, 174)
        Me.SolarLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel12.Name = "SolarLabel12"
        Me.SolarLabel12.Size = New System.Drawing.Size(133, 36)
        Me.SolarLabel12.TabIndex = 78268
        Me.SolarLabel12.Text = "Observações"
        Me.SolarLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtObsUso
        '
        Me.txtObsUso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObsUso.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObsUso.ArrowPersonalized = False
        Me.txtObsUso.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta
        Me.txtObsUso.BackColor = System.Drawing.Color.White
        Me.txtObsUso.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObsUso.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObsUso.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObsUso.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObsUso.Location = New System.Drawing.Point(16, 212)
        Me.txtObsUso.MaxLength = 888888
        Me.txtObsUso.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtObsUso.MEUDecimais = 2
        Me.txtObsUso.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObsUso.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObsUso.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtObsUso.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtObsUso.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObsUso.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtObsUso.Multiline = True
        Me.txtObsUso.Name = "txtObsUso"
        Me.txtObsUso.PassaFoco = Nothing
        Me.txtObsUso.Size = New System.Drawing.Size(882, 65)
        Me.txtObsUso.SizeHeight = 25
        Me.txtObsUso.TabIndex = 8
        Me.txtObsUso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtObsUso.UF = Nothing
        Me.txtObsUso.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtObsUso.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.TextBox
        Me.txtObsUso.WaterMarkText = "Para QUEM esta folha foi ENVIADA"
        '
        'SolarLabel11
        '
        Me.SolarLabel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel11.AutoSize = True
        Me.SolarLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel11.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel11.Location = New System.Drawing.Point(766, 156)
        Me.SolarLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel11.Name = "SolarLabel11"
        Me.SolarLabel11.Size = New System.Drawing.Size(55, 19)
        Me.SolarLabel11.TabIndex = 78266
        Me.SolarLabel11.Text = "Baixada"
        '
        'cboDesab
        '
        Me.cboDesab.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDesab.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboDesab.ArrowPersonalized = False
        Me.cboDesab.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Seta
        Me.cboDesab.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboDesab.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboDesab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboDesab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDesab.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboDesab.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboDesab.FormattingEnabled = True
        Me.cboDesab.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboDesab.ItemHeight = 17
        Me.cboDesab.Items.AddRange(New Object() {"SIM", "NÃO"})
        Me.cboDesab.Location = New System.Drawing.Point(750, 181)
        Me.cboDesab.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboDesab.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboDesab.MEULostFocusColor = System.Drawing.Color.White
        Me.cboDesab.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboDesab.MEUWatermark = "Opcional"
        Me.cboDesab.Name = "cboDesab"
        Me.cboDesab.PassaFoco = Nothing
        Me.cboDesab.Size = New System.Drawing.Size(71, 25)
        Me.cboDesab.SizeHeight = 25
        Me.cboDesab.TabIndex = 78265
        Me.ToolTip1.SetToolTip(Me.cboDesab, "Folhas Rasuradas, Perdidas, Roubadas, Rasgadas etc.")
        Me.cboDesab.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboDesab.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NãoUsar
        Me.cboDesab.WaterMarkText = "Opcional"
        '
        'SolarLabel9
        '
        Me.SolarLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel9.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel9.Location = New System.Drawing.Point(851, 156)
        Me.SolarLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(47, 19)
        Me.SolarLabel9.TabIndex = 78264
        Me.SolarLabel9.Text = "Usada"
        '
        'cbousada
        '
        Me.cbousada.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbousada.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbousada.ArrowPersonalized = False
        Me.cbousada.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Seta
        Me.cbousada.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbousada.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbousada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbousada.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbousada.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cbousada.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cbousada.FormattingEnabled = True
        Me.cbousada.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbousada.ItemHeight = 17
        Me.cbousada.Items.AddRange(New Object() {"SIM", "NÃO"})
        Me.cbousada.Location = New System.Drawing.Point(827, 181)
        Me.cbousada.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cbousada.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbousada.MEULostFocusColor = System.Drawing.Color.White
        Me.cbousada.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cbousada.MEUWatermark = "Opcional"
        Me.cbousada.Name = "cbousada"
        Me.cbousada.PassaFoco = Nothing
        Me.cbousada.Size = New System.Drawing.Size(71, 25)
        Me.cbousada.SizeHeight = 25
        Me.cbousada.TabIndex = 78263
        Me.cbousada.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbousada.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NãoUsar
        Me.cbousada.WaterMarkText = "Opcional"
        '
        'SolarLabel8
        '
        Me.SolarLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(598, 94)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(95, 19)
        Me.SolarLabel8.TabIndex = 78262
        Me.SolarLabel8.Text = "Doc's. Origem"
        '
        'txtDocOrigem
        '
        Me.txtDocOrigem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocOrigem.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDocOrigem.ArrowPersonalized = False
        Me.txtDocOrigem.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta
        Me.txtDocOrigem.BackColor = System.Drawing.Color.White
        Me.txtDocOrigem.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDocOrigem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDocOrigem.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocOrigem.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDocOrigem.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDocOrigem.Location = New System.Drawing.Point(602, 119)
        Me.txtDocOrigem.MaxLength = 20
        Me.txtDocOrigem.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtDocOrigem.MEUDecimais = 2
        Me.txtDocOrigem.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDocOrigem.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDocOrigem.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDocOrigem.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDocOrigem.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDocOrigem.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtDocOrigem.Name = "txtDocOrigem"
        Me.txtDocOrigem.PassaFoco = Me.dtDTUso
        Me.txtDocOrigem.Size = New System.Drawing.Size(183, 25)
        Me.txtDocOrigem.SizeHeight = 25
        Me.txtDocOrigem.TabIndex = 6
        Me.txtDocOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDocOrigem, "Que documentos estão ligados ao Cheque.")
        Me.txtDocOrigem.UF = Nothing
        Me.txtDocOrigem.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDocOrigem.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.TextBox
        Me.txtDocOrigem.WaterMarkText = "Origem"
        '
        'dtDTUso
        '
        Me.dtDTUso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDTUso.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtDTUso.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDTUso.Location = New System.Drawing.Point(791, 119)
        Me.dtDTUso.Name = "dtDTUso"
        Me.dtDTUso.Size = New System.Drawing.Size(107, 25)
        Me.dtDTUso.TabIndex = 7
        '
        'SolarLabel7
        '
        Me.SolarLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(822, 94)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(80, 19)
        Me.SolarLabel7.TabIndex = 78260
        Me.SolarLabel7.Text = "Movimento"
        '
        'SolarLabel10
        '
        Me.SolarLabel10.AutoSize = True
        Me.SolarLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel10.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel10.Location = New System.Drawing.Point(12, 94)
        Me.SolarLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel10.Name = "SolarLabel10"
        Me.SolarLabel10.Size = New System.Drawing.Size(56, 19)
        Me.SolarLabel10.TabIndex = 78258
        Me.SolarLabel10.Text = "Destino"
        '
        'txtCCorrentista
        '
        Me.txtCCorrentista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCCorrentista.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCorrentista.ArrowPersonalized = False
        Me.txtCCorrentista.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta
        Me.txtCCorrentista.BackColor = System.Drawing.Color.White
        Me.txtCCorrentista.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCorrentista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCorrentista.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCorrentista.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCorrentista.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCCorrentista.Location = New System.Drawing.Point(16, 119)
        Me.txtCCorrentista.MaxLength = 888888
        Me.txtCCorrentista.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCCorrentista.MEUDecimais = 2
        Me.txtCCorrentista.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCorrentista.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCorrentista.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCCorrentista.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCCorrentista.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCorrentista.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtCCorrentista.Name = "txtCCorrentista"
        Me.txtCCorrentista.PassaFoco = Me.txtDocOrigem
        Me.txtCCorrentista.Size = New System.Drawing.Size(580, 25)
        Me.txtCCorrentista.SizeHeight = 25
        Me.txtCCorrentista.TabIndex = 5
        Me.txtCCorrentista.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCCorrentista, "Para QUEM esta folha foi ENVIADA")
        Me.txtCCorrentista.UF = Nothing
        Me.txtCCorrentista.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCCorrentista.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.TextBox
        Me.txtCCorrentista.WaterMarkText = "Para QUEM esta folha foi ENVIADA"
        '
        'SolarLabel6
        '
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel6.Location = New System.Drawing.Point(733, 29)
        Me.SolarLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(36, 19)
        Me.SolarLabel6.TabIndex = 78256
        Me.SolarLabel6.Text = "Até.."
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel5.Location = New System.Drawing.Point(656, 29)
        Me.SolarLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(32, 19)
        Me.SolarLabel5.TabIndex = 78255
        Me.SolarLabel5.Text = "De.."
        '
        'txtFolhaAte
        '
        Me.txtFolhaAte.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFolhaAte.ArrowPersonalized = False
        Me.txtFolhaAte.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta
        Me.txtFolhaAte.BackColor = System.Drawing.Color.Snow
        Me.txtFolhaAte.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFolhaAte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolhaAte.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolhaAte.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFolhaAte.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFolhaAte.Location = New System.Drawing.Point(737, 54)
        Me.txtFolhaAte.MaxLength = 5
        Me.txtFolhaAte.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtFolhaAte.MEUDecimais = 2
        Me.txtFolhaAte.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFolhaAte.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFolhaAte.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtFolhaAte.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFolhaAte.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFolhaAte.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtFolhaAte.Name = "txtFolhaAte"
        Me.txtFolhaAte.PassaFoco = Me.txtCCorrentista
        Me.txtFolhaAte.Size = New System.Drawing.Size(71, 25)
        Me.txtFolhaAte.SizeHeight = 25
        Me.txtFolhaAte.TabIndex = 4
        Me.txtFolhaAte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFolhaAte.UF = Nothing
        Me.txtFolhaAte.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFolhaAte.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.TextBox
        Me.txtFolhaAte.WaterMarkText = "Até"
        '
        'txtFolhaDE
        '
        Me.txtFolhaDE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFolhaDE.ArrowPersonalized = False
        Me.txtFolhaDE.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta
        Me.txtFolhaDE.BackColor = System.Drawing.Color.Snow
        Me.txtFolhaDE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFolhaDE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolhaDE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolhaDE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFolhaDE.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFolhaDE.Location = New System.Drawing.Point(660, 54)
        Me.txtFolhaDE.MaxLength = 5
        Me.txtFolhaDE.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtFolhaDE.MEUDecimais = 2
        Me.txtFolhaDE.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFolhaDE.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFolhaDE.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtFolhaDE.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFolhaDE.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFolhaDE.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtFolhaDE.Name = "txtFolhaDE"
        Me.txtFolhaDE.PassaFoco = Me.txtFolhaAte
        Me.txtFolhaDE.Size = New System.Drawing.Size(71, 25)
        Me.txtFolhaDE.SizeHeight = 25
        Me.txtFolhaDE.TabIndex = 3
        Me.txtFolhaDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFolhaDE.UF = Nothing
        Me.txtFolhaDE.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFolhaDE.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.TextBox
        Me.txtFolhaDE.WaterMarkText = "De"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel4.Location = New System.Drawing.Point(624, 57)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(30, 19)
        Me.SolarLabel4.TabIndex = 78252
        Me.SolarLabel4.Text = "OU"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(543, 26)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(42, 19)
        Me.SolarLabel3.TabIndex = 78251
        Me.SolarLabel3.Text = "Folha"
        '
        'txtFolha
        '
        Me.txtFolha.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFolha.ArrowPersonalized = False
        Me.txtFolha.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta
        Me.txtFolha.BackColor = System.Drawing.Color.Snow
        Me.txtFolha.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFolha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolha.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFolha.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFolha.Location = New System.Drawing.Point(547, 54)
        Me.txtFolha.MaxLength = 5
        Me.txtFolha.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtFolha.MEUDecimais = 2
        Me.txtFolha.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFolha.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFolha.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtFolha.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFolha.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFolha.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtFolha.Name = "txtFolha"
        Me.txtFolha.PassaFoco = Nothing
        Me.txtFolha.Size = New System.Drawing.Size(71, 25)
        Me.txtFolha.SizeHeight = 25
        Me.txtFolha.TabIndex = 2
        Me.txtFolha.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFolha.UF = Nothing
        Me.txtFolha.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFolha.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.TextBox
        Me.txtFolha.WaterMarkText = "Folha"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(89, 26)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(46, 19)
        Me.SolarLabel2.TabIndex = 78249
        Me.SolarLabel2.Text = "Banco"
        '
        'cboBanco
        '
        Me.cboBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboBanco.ArrowPersonalized = False
        Me.cboBanco.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Seta
        Me.cboBanco.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboBanco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboBanco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboBanco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBanco.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBanco.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Normal
        Me.cboBanco.FormattingEnabled = True
        Me.cboBanco.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboBanco.ItemHeight = 17
        Me.cboBanco.Location = New System.Drawing.Point(93, 54)
        Me.cboBanco.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboBanco.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboBanco.MEULostFocusColor = System.Drawing.Color.White
        Me.cboBanco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboBanco.MEUWatermark = "Opcional"
        Me.cboBanco.Name = "cboBanco"
        Me.cboBanco.PassaFoco = Me.txtFolha
        Me.cboBanco.Size = New System.Drawing.Size(417, 25)
        Me.cboBanco.SizeHeight = 25
        Me.cboBanco.TabIndex = 1
        Me.cboBanco.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboBanco.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NãoUsar
        Me.cboBanco.WaterMarkText = "Opcional"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(12, 26)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(57, 19)
        Me.SolarLabel1.TabIndex = 77917
        Me.SolarLabel1.Text = "ID Talão"
        '
        'txtNBloco
        '
        Me.txtNBloco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNBloco.ArrowPersonalized = False
        Me.txtNBloco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta
        Me.txtNBloco.BackColor = System.Drawing.Color.Snow
        Me.txtNBloco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNBloco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNBloco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNBloco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNBloco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNBloco.Location = New System.Drawing.Point(16, 54)
        Me.txtNBloco.MaxLength = 5
        Me.txtNBloco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNBloco.MEUDecimais = 2
        Me.txtNBloco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNBloco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNBloco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNBloco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNBloco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNBloco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtNBloco.Name = "txtNBloco"
        Me.txtNBloco.PassaFoco = Me.cboBanco
        Me.txtNBloco.Size = New System.Drawing.Size(71, 25)
        Me.txtNBloco.SizeHeight = 25
        Me.txtNBloco.TabIndex = 0
        Me.txtNBloco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNBloco.UF = Nothing
        Me.txtNBloco.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNBloco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.TextBox
        Me.txtNBloco.WaterMarkText = "Código"
        '
        'lblID
        '
        Me.lblID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblID.AutoSize = True
        Me.lblID.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblID.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblID.ForeColor = System.Drawing.Color.Red
        Me.lblID.Location = New System.Drawing.Point(743, 6)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(159, 19)
        Me.lblID.TabIndex = 77915
        Me.lblID.Text = "Cadastro Código :00000"
        '
        'txtPathFolha
        '
        Me.txtPathFolha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPathFolha.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPathFolha.ArrowPersonalized = False
        Me.txtPathFolha.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta
        Me.txtPathFolha.BackColor = System.Drawing.Color.White
        Me.txtPathFolha.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPathFolha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPathFolha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPathFolha.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPathFolha.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtPathFolha.Location = New System.Drawing.Point(187, 433)
        Me.txtPathFolha.MaxLength = 888888
        Me.txtPathFolha.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtPathFolha.MEUDecimais = 2
        Me.txtPathFolha.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPathFolha.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPathFolha.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtPathFolha.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtPathFolha.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPathFolha.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtPathFolha.Name = "txtPathFolha"
        Me.txtPathFolha.PassaFoco = Me.txtDocOrigem
        Me.txtPathFolha.Size = New System.Drawing.Size(531, 25)
        Me.txtPathFolha.SizeHeight = 25
        Me.txtPathFolha.TabIndex = 78310
        Me.txtPathFolha.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPathFolha, "Para QUEM esta folha foi ENVIADA")
        Me.txtPathFolha.UF = Nothing
        Me.txtPathFolha.Visible = False
        Me.txtPathFolha.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPathFolha.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.TextBox
        Me.txtPathFolha.WaterMarkText = "Para QUEM esta folha foi ENVIADA"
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
        Me.btnPesquisar.Location = New System.Drawing.Point(385, 561)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 12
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
        Me.btnExcluir.Location = New System.Drawing.Point(259, 561)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 11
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
        Me.btnEditar.Location = New System.Drawing.Point(133, 561)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 10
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
        Me.btnNovo.Location = New System.Drawing.Point(7, 561)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 9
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
        Me.btnLimpar.Location = New System.Drawing.Point(806, 561)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 13
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'zoomSlider
        '
        Me.zoomSlider.Location = New System.Drawing.Point(577, 561)
        Me.zoomSlider.Name = "zoomSlider"
        Me.zoomSlider.Size = New System.Drawing.Size(223, 45)
        Me.zoomSlider.TabIndex = 78192
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 597)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(934, 28)
        Me.SolarPanel1.TabIndex = 78188
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(499, 6)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(934, 42)
        Me.SolarBarraMenu.TabIndex = 78187
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(469, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Cadastro de Talões de Cheques"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(877, 9)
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
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78136
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.talaodecheque128Branco1
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmTaloes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(934, 625)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.tabTaloes)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.zoomSlider)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmTaloes"
        Me.Opacity = 0
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Talões"
        Me.tabTaloes.ResumeLayout(False)
        Me.TabRelacao.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.dgvFolhas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFolha.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        CType(Me.PictureBox3X, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zoomSlider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
