Partial Class frmDFe
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDFe))
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.gridNF = New System.Windows.Forms.DataGridView()
        Me.Tipo = New System.Windows.Forms.DataGridViewImageColumn()
        Me.fezDownload = New System.Windows.Forms.DataGridViewImageColumn()
        Me.FezUpload = New System.Windows.Forms.DataGridViewImageColumn()
        Me.nNF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.serie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.modelo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dhEmi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CNPJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.xNome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vNF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chNFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Imprimir = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ciencia = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.confirma_operacao = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.desconhecimento = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.operacao_nao_realisada = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.minhasnotas = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.nuvem = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Download = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cSitNFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.xmlString = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.XMlPath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NSU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.NsGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SolarUIButtonRodape3 = New Solar.Core.SolarUIButtonRodape()
        Me.txtChaveNFe = New Solar.Core.SolarTextBox_()
        Me.btDownload = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.optNaoRealizada = New System.Windows.Forms.RadioButton()
        Me.optDesconhecimento = New System.Windows.Forms.RadioButton()
        Me.optConfirmacao = New System.Windows.Forms.RadioButton()
        Me.optNeutro = New System.Windows.Forms.RadioButton()
        Me.optCiencia = New System.Windows.Forms.RadioButton()
        Me.btnnUpLoad = New System.Windows.Forms.Button()
        Me.btnManifestar = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nmMinutos = New System.Windows.Forms.NumericUpDown()
        Me.chkProcessarDenovo = New System.Windows.Forms.CheckBox()
        Me.chkIniciarLoguin = New System.Windows.Forms.CheckBox()
        Me.chkCadastrarFornecedor = New System.Windows.Forms.CheckBox()
        Me.chkPassivasDownload = New System.Windows.Forms.CheckBox()
        Me.chk3Meses = New System.Windows.Forms.CheckBox()
        Me.lblNaoRealizada = New System.Windows.Forms.Label()
        Me.lblDesconhecimento = New System.Windows.Forms.Label()
        Me.lblDownload = New System.Windows.Forms.Label()
        Me.lblCiencia = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.lblEmissaoPropria = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblUpload = New System.Windows.Forms.Label()
        Me.lblConfirmacao = New System.Windows.Forms.Label()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.lblSemManifesto = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkMinhas = New System.Windows.Forms.CheckBox()
        Me.chkUpload = New System.Windows.Forms.CheckBox()
        Me.chkDownload = New System.Windows.Forms.CheckBox()
        Me.chkNaoRealizada = New System.Windows.Forms.CheckBox()
        Me.chkdesconhecimento = New System.Windows.Forms.CheckBox()
        Me.chkConfirmacao = New System.Windows.Forms.CheckBox()
        Me.chkCiencia = New System.Windows.Forms.CheckBox()
        Me.chkCanceladas = New System.Windows.Forms.CheckBox()
        Me.lblAmbiente = New System.Windows.Forms.Label()
        Me.optZeus = New System.Windows.Forms.RadioButton()
        Me.optUninfe = New System.Windows.Forms.RadioButton()
        Me.dtFim = New System.Windows.Forms.DateTimePicker()
        Me.dtInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.btnVarrer = New System.Windows.Forms.Button()
        Me.txtMaxNSU = New Solar.Core.SolarTextBox_()
        Me.btnAlterarNSu = New System.Windows.Forms.Button()
        Me.btnConverter = New System.Windows.Forms.Button()
        Me.txtUltimoNSU = New Solar.Core.SolarTextBox_()
        Me.txtTotal = New Solar.Core.SolarTextBox_()
        Me.txtBuscarNoResultado = New Solar.Core.SolarTextBox_()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.BackNotasDestinadas = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundDownload = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundDownloadTUDO = New System.ComponentModel.BackgroundWorker()
        Me.tmRepete = New System.Windows.Forms.Timer(Me.components)
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MetroButton7 = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.gridNF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.NsGroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.nmMinutos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = " "
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "DF-e / MD-e Fornecedor Exemplo"
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.CadetBlue
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.Location = New System.Drawing.Point(324, 10)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(53, 24)
        Me.Button3.TabIndex = 78207
        Me.Button3.Text = "Status do Serviço"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Button3, "Ver Situação do Serviço")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Location = New System.Drawing.Point(6, 191)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1013, 548)
        Me.Panel2.TabIndex = 78199
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(1, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel5)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel6)
        Me.SplitContainer1.Size = New System.Drawing.Size(1012, 543)
        Me.SplitContainer1.SplitterDistance = 329
        Me.SplitContainer1.TabIndex = 78188
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblMensagem)
        Me.Panel5.Controls.Add(Me.gridNF)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1012, 329)
        Me.Panel5.TabIndex = 78187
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
        Me.lblMensagem.Location = New System.Drawing.Point(224, 88)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(570, 177)
        Me.lblMensagem.TabIndex = 78187
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'gridNF
        '
        Me.gridNF.AllowUserToAddRows = False
        Me.gridNF.AllowUserToDeleteRows = False
        Me.gridNF.AllowUserToResizeRows = False
        Me.gridNF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridNF.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.gridNF.BackgroundColor = System.Drawing.Color.White
        Me.gridNF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridNF.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridNF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.gridNF.ColumnHeadersHeight = 31
        Me.gridNF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Tipo, Me.fezDownload, Me.FezUpload, Me.nNF, Me.serie, Me.modelo, Me.dhEmi, Me.CNPJ, Me.IE, Me.xNome, Me.vNF, Me.chNFe, Me.Imprimir, Me.ciencia, Me.confirma_operacao, Me.desconhecimento, Me.operacao_nao_realisada, Me.minhasnotas, Me.nuvem, Me.Download, Me.cSitNFe, Me.xmlString, Me.XMlPath, Me.NSU, Me.TipoDocumento})
        Me.gridNF.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridNF.DefaultCellStyle = DataGridViewCellStyle15
        Me.gridNF.EnableHeadersVisualStyles = False
        Me.gridNF.GridColor = System.Drawing.Color.White
        Me.gridNF.Location = New System.Drawing.Point(0, 0)
        Me.gridNF.Name = "gridNF"
        Me.gridNF.ReadOnly = True
        Me.gridNF.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridNF.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.gridNF.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridNF.Size = New System.Drawing.Size(1012, 329)
        Me.gridNF.TabIndex = 78186
        '
        'Tipo
        '
        Me.Tipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Tipo.DataPropertyName = "Tipo"
        Me.Tipo.HeaderText = "M"
        Me.Tipo.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.Tipo.Name = "Tipo"
        Me.Tipo.ReadOnly = True
        Me.Tipo.ToolTipText = "Manifesto"
        Me.Tipo.Visible = False
        Me.Tipo.Width = 27
        '
        'fezDownload
        '
        Me.fezDownload.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.fezDownload.DataPropertyName = "fezdownload"
        Me.fezDownload.HeaderText = "D"
        Me.fezDownload.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.fezDownload.Name = "fezDownload"
        Me.fezDownload.ReadOnly = True
        Me.fezDownload.ToolTipText = "Download"
        Me.fezDownload.Visible = False
        Me.fezDownload.Width = 22
        '
        'FezUpload
        '
        Me.FezUpload.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FezUpload.DataPropertyName = "upload"
        Me.FezUpload.HeaderText = "U"
        Me.FezUpload.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.FezUpload.Name = "FezUpload"
        Me.FezUpload.ReadOnly = True
        Me.FezUpload.ToolTipText = "Upload"
        Me.FezUpload.Visible = False
        Me.FezUpload.Width = 22
        '
        'nNF
        '
        Me.nNF.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.nNF.DataPropertyName = "nNF"
        Me.nNF.HeaderText = "Número"
        Me.nNF.Name = "nNF"
        Me.nNF.ReadOnly = True
        Me.nNF.Width = 120
        '
        'serie
        '
        Me.serie.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.serie.DataPropertyName = "serie"
        Me.serie.HeaderText = "Série"
        Me.serie.Name = "serie"
        Me.serie.ReadOnly = True
        Me.serie.Width = 50
        '
        'modelo
        '
        Me.modelo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.modelo.DataPropertyName = "ModeloDocumento"
        Me.modelo.HeaderText = "Modelo"
        Me.modelo.Name = "modelo"
        Me.modelo.ReadOnly = True
        Me.modelo.Width = 60
        '
        'dhEmi
        '
        Me.dhEmi.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dhEmi.DataPropertyName = "DMov"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "d"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.dhEmi.DefaultCellStyle = DataGridViewCellStyle17
        Me.dhEmi.HeaderText = "Emissão"
        Me.dhEmi.Name = "dhEmi"
        Me.dhEmi.ReadOnly = True
        Me.dhEmi.Width = 90
        '
        'CNPJ
        '
        Me.CNPJ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CNPJ.DataPropertyName = "CNPJ"
        Me.CNPJ.HeaderText = "CNPJ"
        Me.CNPJ.Name = "CNPJ"
        Me.CNPJ.ReadOnly = True
        Me.CNPJ.Width = 130
        '
        'IE
        '
        Me.IE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IE.DataPropertyName = "IE"
        Me.IE.HeaderText = "IE"
        Me.IE.Name = "IE"
        Me.IE.ReadOnly = True
        Me.IE.Width = 130
        '
        'xNome
        '
        Me.xNome.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.xNome.DataPropertyName = "EMITENTE"
        Me.xNome.HeaderText = "Emitente"
        Me.xNome.Name = "xNome"
        Me.xNome.ReadOnly = True
        '
        'vNF
        '
        Me.vNF.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vNF.DataPropertyName = "Valor"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.vNF.DefaultCellStyle = DataGridViewCellStyle18
        Me.vNF.HeaderText = "Valor"
        Me.vNF.Name = "vNF"
        Me.vNF.ReadOnly = True
        Me.vNF.Width = 120
        '
        'chNFe
        '
        Me.chNFe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.chNFe.DataPropertyName = "chave_acesso"
        Me.chNFe.HeaderText = "Chave"
        Me.chNFe.Name = "chNFe"
        Me.chNFe.ReadOnly = True
        Me.chNFe.ToolTipText = "Se linha na COR VERDE indica que a nota já está lançada no sistema. Se na Cor ver" & _
    "melha , indica que a nota NÃO ESTÁ LANÇADA no sistema."
        '
        'Imprimir
        '
        Me.Imprimir.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Imprimir.DataPropertyName = "Imprimir"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.Imprimir.DefaultCellStyle = DataGridViewCellStyle19
        Me.Imprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Imprimir.HeaderText = "#"
        Me.Imprimir.Name = "Imprimir"
        Me.Imprimir.ReadOnly = True
        Me.Imprimir.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Imprimir.Text = "Imprimir"
        Me.Imprimir.ToolTipText = "Apenas caso o arquivo exista na pasta.(O indicador na segunda coluna deve estar v" & _
    "ermelho)"
        Me.Imprimir.UseColumnTextForButtonValue = True
        Me.Imprimir.Width = 80
        '
        'ciencia
        '
        Me.ciencia.DataPropertyName = "ciencia"
        Me.ciencia.HeaderText = "ciencia"
        Me.ciencia.Name = "ciencia"
        Me.ciencia.ReadOnly = True
        Me.ciencia.Visible = False
        Me.ciencia.Width = 64
        '
        'confirma_operacao
        '
        Me.confirma_operacao.DataPropertyName = "confirma_operacao"
        Me.confirma_operacao.HeaderText = "confirma_operacao"
        Me.confirma_operacao.Name = "confirma_operacao"
        Me.confirma_operacao.ReadOnly = True
        Me.confirma_operacao.Visible = False
        Me.confirma_operacao.Width = 150
        '
        'desconhecimento
        '
        Me.desconhecimento.DataPropertyName = "desconhecimento"
        Me.desconhecimento.HeaderText = "desconhecimento"
        Me.desconhecimento.Name = "desconhecimento"
        Me.desconhecimento.ReadOnly = True
        Me.desconhecimento.Visible = False
        Me.desconhecimento.Width = 137
        '
        'operacao_nao_realisada
        '
        Me.operacao_nao_realisada.DataPropertyName = "operacao_nao_realisada"
        Me.operacao_nao_realisada.HeaderText = "operacao_nao_realisada"
        Me.operacao_nao_realisada.Name = "operacao_nao_realisada"
        Me.operacao_nao_realisada.ReadOnly = True
        Me.operacao_nao_realisada.Visible = False
        Me.operacao_nao_realisada.Width = 190
        '
        'minhasnotas
        '
        Me.minhasnotas.DataPropertyName = "minhasnotas"
        Me.minhasnotas.HeaderText = "minhasnotas"
        Me.minhasnotas.Name = "minhasnotas"
        Me.minhasnotas.ReadOnly = True
        Me.minhasnotas.Visible = False
        Me.minhasnotas.Width = 102
        '
        'nuvem
        '
        Me.nuvem.DataPropertyName = "nuvem"
        Me.nuvem.HeaderText = "nuvem"
        Me.nuvem.Name = "nuvem"
        Me.nuvem.ReadOnly = True
        Me.nuvem.Visible = False
        Me.nuvem.Width = 59
        '
        'Download
        '
        Me.Download.DataPropertyName = "Download"
        Me.Download.HeaderText = "Download"
        Me.Download.Name = "Download"
        Me.Download.ReadOnly = True
        Me.Download.Visible = False
        Me.Download.Width = 84
        '
        'cSitNFe
        '
        Me.cSitNFe.DataPropertyName = "cSitNFe"
        Me.cSitNFe.HeaderText = "cSitNFe"
        Me.cSitNFe.Name = "cSitNFe"
        Me.cSitNFe.ReadOnly = True
        Me.cSitNFe.Visible = False
        Me.cSitNFe.Width = 90
        '
        'xmlString
        '
        Me.xmlString.DataPropertyName = "xmlString"
        Me.xmlString.HeaderText = "xmlString"
        Me.xmlString.Name = "xmlString"
        Me.xmlString.ReadOnly = True
        Me.xmlString.Visible = False
        Me.xmlString.Width = 97
        '
        'XMlPath
        '
        Me.XMlPath.DataPropertyName = "XMlPath"
        Me.XMlPath.HeaderText = "XMlPath"
        Me.XMlPath.Name = "XMlPath"
        Me.XMlPath.ReadOnly = True
        Me.XMlPath.Visible = False
        Me.XMlPath.Width = 92
        '
        'NSU
        '
        Me.NSU.DataPropertyName = "nsu_usado"
        Me.NSU.HeaderText = "Column1"
        Me.NSU.Name = "NSU"
        Me.NSU.ReadOnly = True
        Me.NSU.Visible = False
        Me.NSU.Width = 95
        '
        'TipoDocumento
        '
        Me.TipoDocumento.DataPropertyName = "TipoDocumento"
        Me.TipoDocumento.HeaderText = "TipoDocumento"
        Me.TipoDocumento.Name = "TipoDocumento"
        Me.TipoDocumento.ReadOnly = True
        Me.TipoDocumento.Visible = False
        Me.TipoDocumento.Width = 143
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.NsGroupBox3)
        Me.Panel6.Controls.Add(Me.btDownload)
        Me.Panel6.Controls.Add(Me.Panel3)
        Me.Panel6.Controls.Add(Me.btnnUpLoad)
        Me.Panel6.Controls.Add(Me.btnManifestar)
        Me.Panel6.Controls.Add(Me.btnGravar)
        Me.Panel6.Controls.Add(Me.Panel4)
        Me.Panel6.Controls.Add(Me.lblNaoRealizada)
        Me.Panel6.Controls.Add(Me.lblDesconhecimento)
        Me.Panel6.Controls.Add(Me.lblDownload)
        Me.Panel6.Controls.Add(Me.lblCiencia)
        Me.Panel6.Controls.Add(Me.PictureBox10)
        Me.Panel6.Controls.Add(Me.PictureBox3)
        Me.Panel6.Controls.Add(Me.lblEmissaoPropria)
        Me.Panel6.Controls.Add(Me.PictureBox4)
        Me.Panel6.Controls.Add(Me.PictureBox9)
        Me.Panel6.Controls.Add(Me.PictureBox5)
        Me.Panel6.Controls.Add(Me.lblUpload)
        Me.Panel6.Controls.Add(Me.lblConfirmacao)
        Me.Panel6.Controls.Add(Me.PictureBox8)
        Me.Panel6.Controls.Add(Me.PictureBox6)
        Me.Panel6.Controls.Add(Me.lblSemManifesto)
        Me.Panel6.Controls.Add(Me.PictureBox7)
        Me.Panel6.Controls.Add(Me.ShapeContainer3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1012, 210)
        Me.Panel6.TabIndex = 0
        '
        'NsGroupBox3
        '
        Me.NsGroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox3.Controls.Add(Me.MetroButton7)
        Me.NsGroupBox3.Controls.Add(Me.Button3)
        Me.NsGroupBox3.Controls.Add(Me.SolarUIButtonRodape3)
        Me.NsGroupBox3.Controls.Add(Me.txtChaveNFe)
        Me.NsGroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.NsGroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox3.Location = New System.Drawing.Point(557, 5)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(448, 67)
        Me.NsGroupBox3.TabIndex = 78181
        Me.NsGroupBox3.TabStop = False
        Me.NsGroupBox3.Text = "Documento Selecionado"
        '
        'SolarUIButtonRodape3
        '
        Me.SolarUIButtonRodape3.AutoSize = True
        Me.SolarUIButtonRodape3.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape3.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape3.Image = CType(resources.GetObject("SolarUIButtonRodape3.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape3.Location = New System.Drawing.Point(417, 10)
        Me.SolarUIButtonRodape3.Name = "SolarUIButtonRodape3"
        Me.SolarUIButtonRodape3.Size = New System.Drawing.Size(25, 24)
        Me.SolarUIButtonRodape3.TabIndex = 78129
        Me.SolarUIButtonRodape3.UseVisualStyleBackColor = False
        '
        'txtChaveNFe
        '
        Me.txtChaveNFe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChaveNFe.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtChaveNFe.ArrowPersonalized = False
        Me.txtChaveNFe.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtChaveNFe.BackColor = System.Drawing.SystemColors.Window
        Me.txtChaveNFe.BorderColor = System.Drawing.Color.DarkRed
        Me.txtChaveNFe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChaveNFe.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtChaveNFe.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtChaveNFe.Location = New System.Drawing.Point(3, 36)
        Me.txtChaveNFe.MaxLength = 44
        Me.txtChaveNFe.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtChaveNFe.MEUDecimais = 2
        Me.txtChaveNFe.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtChaveNFe.MEULostFocusColor = System.Drawing.Color.White
        Me.txtChaveNFe.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtChaveNFe.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtChaveNFe.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtChaveNFe.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Todos
        Me.txtChaveNFe.Name = "txtChaveNFe"
        Me.txtChaveNFe.PassaFoco = Nothing
        Me.txtChaveNFe.Size = New System.Drawing.Size(439, 27)
        Me.txtChaveNFe.SizeHeight = 25
        Me.txtChaveNFe.TabIndex = 78128
        Me.txtChaveNFe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtChaveNFe.UF = Nothing
        Me.txtChaveNFe.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtChaveNFe.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible
        Me.txtChaveNFe.WaterMarkText = "Chave da NF-e Selecionada na Relação Acima"
        '
        'btDownload
        '
        Me.btDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btDownload.BackColor = System.Drawing.Color.Firebrick
        Me.btDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btDownload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDownload.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDownload.ForeColor = System.Drawing.Color.White
        Me.btDownload.Image = CType(resources.GetObject("btDownload.Image"), System.Drawing.Image)
        Me.btDownload.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btDownload.Location = New System.Drawing.Point(885, 139)
        Me.btDownload.Name = "btDownload"
        Me.btDownload.Size = New System.Drawing.Size(119, 64)
        Me.btDownload.TabIndex = 78158
        Me.btDownload.Text = "Download de Tudo"
        Me.btDownload.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btDownload.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.optNaoRealizada)
        Me.Panel3.Controls.Add(Me.optDesconhecimento)
        Me.Panel3.Controls.Add(Me.optConfirmacao)
        Me.Panel3.Controls.Add(Me.optNeutro)
        Me.Panel3.Controls.Add(Me.optCiencia)
        Me.Panel3.Location = New System.Drawing.Point(559, 78)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(201, 124)
        Me.Panel3.TabIndex = 78164
        '
        'optNaoRealizada
        '
        Me.optNaoRealizada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optNaoRealizada.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNaoRealizada.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNaoRealizada.Location = New System.Drawing.Point(4, 101)
        Me.optNaoRealizada.Name = "optNaoRealizada"
        Me.optNaoRealizada.Size = New System.Drawing.Size(191, 19)
        Me.optNaoRealizada.TabIndex = 4
        Me.optNaoRealizada.Text = "Operação Não Realizada"
        '
        'optDesconhecimento
        '
        Me.optDesconhecimento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optDesconhecimento.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDesconhecimento.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDesconhecimento.Location = New System.Drawing.Point(4, 51)
        Me.optDesconhecimento.Name = "optDesconhecimento"
        Me.optDesconhecimento.Size = New System.Drawing.Size(198, 21)
        Me.optDesconhecimento.TabIndex = 2
        Me.optDesconhecimento.Text = "Desconhecimento da Operação"
        '
        'optConfirmacao
        '
        Me.optConfirmacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optConfirmacao.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optConfirmacao.ForeColor = System.Drawing.Color.SteelBlue
        Me.optConfirmacao.Location = New System.Drawing.Point(4, 76)
        Me.optConfirmacao.Name = "optConfirmacao"
        Me.optConfirmacao.Size = New System.Drawing.Size(191, 21)
        Me.optConfirmacao.TabIndex = 3
        Me.optConfirmacao.Text = "Confirmação da Operação"
        '
        'optNeutro
        '
        Me.optNeutro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNeutro.Checked = True
        Me.optNeutro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optNeutro.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNeutro.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNeutro.Location = New System.Drawing.Point(4, 2)
        Me.optNeutro.Name = "optNeutro"
        Me.optNeutro.Size = New System.Drawing.Size(180, 22)
        Me.optNeutro.TabIndex = 0
        Me.optNeutro.TabStop = True
        Me.optNeutro.Text = "Não vou Manifestar"
        '
        'optCiencia
        '
        Me.optCiencia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optCiencia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCiencia.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCiencia.Location = New System.Drawing.Point(4, 26)
        Me.optCiencia.Name = "optCiencia"
        Me.optCiencia.Size = New System.Drawing.Size(180, 22)
        Me.optCiencia.TabIndex = 1
        Me.optCiencia.Text = "Ciência da Operação"
        '
        'btnnUpLoad
        '
        Me.btnnUpLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnnUpLoad.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnnUpLoad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnnUpLoad.Enabled = False
        Me.btnnUpLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnnUpLoad.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnUpLoad.ForeColor = System.Drawing.Color.White
        Me.btnnUpLoad.Image = CType(resources.GetObject("btnnUpLoad.Image"), System.Drawing.Image)
        Me.btnnUpLoad.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnnUpLoad.Location = New System.Drawing.Point(885, 74)
        Me.btnnUpLoad.Name = "btnnUpLoad"
        Me.btnnUpLoad.Size = New System.Drawing.Size(119, 64)
        Me.btnnUpLoad.TabIndex = 78159
        Me.btnnUpLoad.Text = "Upload de Tudo"
        Me.btnnUpLoad.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnnUpLoad.UseVisualStyleBackColor = False
        '
        'btnManifestar
        '
        Me.btnManifestar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnManifestar.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnManifestar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnManifestar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManifestar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManifestar.ForeColor = System.Drawing.Color.White
        Me.btnManifestar.Image = CType(resources.GetObject("btnManifestar.Image"), System.Drawing.Image)
        Me.btnManifestar.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnManifestar.Location = New System.Drawing.Point(764, 139)
        Me.btnManifestar.Name = "btnManifestar"
        Me.btnManifestar.Size = New System.Drawing.Size(119, 64)
        Me.btnManifestar.TabIndex = 78163
        Me.btnManifestar.Text = "Manifestar Tudo"
        Me.btnManifestar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManifestar.UseVisualStyleBackColor = False
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.Enabled = False
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = CType(resources.GetObject("btnGravar.Image"), System.Drawing.Image)
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGravar.Location = New System.Drawing.Point(764, 74)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(119, 64)
        Me.btnGravar.TabIndex = 78162
        Me.btnGravar.Text = "Salvar Dados"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.nmMinutos)
        Me.Panel4.Controls.Add(Me.chkProcessarDenovo)
        Me.Panel4.Controls.Add(Me.chkIniciarLoguin)
        Me.Panel4.Controls.Add(Me.chkCadastrarFornecedor)
        Me.Panel4.Controls.Add(Me.chkPassivasDownload)
        Me.Panel4.Controls.Add(Me.chk3Meses)
        Me.Panel4.Location = New System.Drawing.Point(335, 8)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(218, 200)
        Me.Panel4.TabIndex = 78184
        '
        'Button1
        '
        Me.Button1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.RoyalBlue
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(3, 123)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(212, 72)
        Me.Button1.TabIndex = 78189
        Me.Button1.Text = "Imprimir"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label6.Location = New System.Drawing.Point(157, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 78188
        Me.Label6.Text = "Minutos"
        '
        'nmMinutos
        '
        Me.nmMinutos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nmMinutos.Location = New System.Drawing.Point(116, 95)
        Me.nmMinutos.Name = "nmMinutos"
        Me.nmMinutos.Size = New System.Drawing.Size(35, 20)
        Me.nmMinutos.TabIndex = 78187
        '
        'chkProcessarDenovo
        '
        Me.chkProcessarDenovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkProcessarDenovo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkProcessarDenovo.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkProcessarDenovo.Location = New System.Drawing.Point(7, 94)
        Me.chkProcessarDenovo.Name = "chkProcessarDenovo"
        Me.chkProcessarDenovo.Size = New System.Drawing.Size(123, 17)
        Me.chkProcessarDenovo.TabIndex = 78186
        Me.chkProcessarDenovo.Text = "Processar a cada"
        '
        'chkIniciarLoguin
        '
        Me.chkIniciarLoguin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkIniciarLoguin.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkIniciarLoguin.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkIniciarLoguin.Location = New System.Drawing.Point(7, 48)
        Me.chkIniciarLoguin.Name = "chkIniciarLoguin"
        Me.chkIniciarLoguin.Size = New System.Drawing.Size(153, 17)
        Me.chkIniciarLoguin.TabIndex = 78185
        Me.chkIniciarLoguin.Text = "Iniciar com LOGUIN ?"
        '
        'chkCadastrarFornecedor
        '
        Me.chkCadastrarFornecedor.Checked = True
        Me.chkCadastrarFornecedor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCadastrarFornecedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkCadastrarFornecedor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCadastrarFornecedor.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkCadastrarFornecedor.Location = New System.Drawing.Point(7, 71)
        Me.chkCadastrarFornecedor.Name = "chkCadastrarFornecedor"
        Me.chkCadastrarFornecedor.Size = New System.Drawing.Size(153, 17)
        Me.chkCadastrarFornecedor.TabIndex = 78184
        Me.chkCadastrarFornecedor.Text = "Cadastrar Fornecedores ?"
        '
        'chkPassivasDownload
        '
        Me.chkPassivasDownload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPassivasDownload.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkPassivasDownload.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkPassivasDownload.Location = New System.Drawing.Point(8, 26)
        Me.chkPassivasDownload.Name = "chkPassivasDownload"
        Me.chkPassivasDownload.Size = New System.Drawing.Size(195, 17)
        Me.chkPassivasDownload.TabIndex = 78182
        Me.chkPassivasDownload.Text = "Apenas no prazo de Download ?"
        '
        'chk3Meses
        '
        Me.chk3Meses.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk3Meses.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chk3Meses.ForeColor = System.Drawing.Color.SteelBlue
        Me.chk3Meses.Location = New System.Drawing.Point(8, 3)
        Me.chk3Meses.Name = "chk3Meses"
        Me.chk3Meses.Size = New System.Drawing.Size(195, 17)
        Me.chk3Meses.TabIndex = 78183
        Me.chk3Meses.Text = "Apenas dos Ultimos 3 meses ?"
        '
        'lblNaoRealizada
        '
        Me.lblNaoRealizada.AutoSize = True
        Me.lblNaoRealizada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNaoRealizada.ForeColor = System.Drawing.Color.Black
        Me.lblNaoRealizada.Location = New System.Drawing.Point(24, 59)
        Me.lblNaoRealizada.Name = "lblNaoRealizada"
        Me.lblNaoRealizada.Size = New System.Drawing.Size(112, 16)
        Me.lblNaoRealizada.TabIndex = 78174
        Me.lblNaoRealizada.Text = "Não Realizada"
        '
        'lblDesconhecimento
        '
        Me.lblDesconhecimento.AutoSize = True
        Me.lblDesconhecimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesconhecimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDesconhecimento.Location = New System.Drawing.Point(24, 182)
        Me.lblDesconhecimento.Name = "lblDesconhecimento"
        Me.lblDesconhecimento.Size = New System.Drawing.Size(132, 16)
        Me.lblDesconhecimento.TabIndex = 78170
        Me.lblDesconhecimento.Text = "Desconhecimento"
        '
        'lblDownload
        '
        Me.lblDownload.AutoSize = True
        Me.lblDownload.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDownload.ForeColor = System.Drawing.Color.Red
        Me.lblDownload.Location = New System.Drawing.Point(24, 108)
        Me.lblDownload.Name = "lblDownload"
        Me.lblDownload.Size = New System.Drawing.Size(77, 16)
        Me.lblDownload.TabIndex = 78166
        Me.lblDownload.Text = "Download"
        '
        'lblCiencia
        '
        Me.lblCiencia.AutoSize = True
        Me.lblCiencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCiencia.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblCiencia.Location = New System.Drawing.Point(24, 158)
        Me.lblCiencia.Name = "lblCiencia"
        Me.lblCiencia.Size = New System.Drawing.Size(60, 16)
        Me.lblCiencia.TabIndex = 78168
        Me.lblCiencia.Text = "Ciência"
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(5, 8)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(17, 16)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox10.TabIndex = 78179
        Me.PictureBox10.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(5, 108)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(17, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 78165
        Me.PictureBox3.TabStop = False
        '
        'lblEmissaoPropria
        '
        Me.lblEmissaoPropria.AutoSize = True
        Me.lblEmissaoPropria.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmissaoPropria.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblEmissaoPropria.Location = New System.Drawing.Point(24, 8)
        Me.lblEmissaoPropria.Name = "lblEmissaoPropria"
        Me.lblEmissaoPropria.Size = New System.Drawing.Size(147, 16)
        Me.lblEmissaoPropria.TabIndex = 78180
        Me.lblEmissaoPropria.Text = "De Emissão Própria"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(5, 158)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 78167
        Me.PictureBox4.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(5, 133)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(17, 16)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox9.TabIndex = 78177
        Me.PictureBox9.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(5, 182)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(17, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 78169
        Me.PictureBox5.TabStop = False
        '
        'lblUpload
        '
        Me.lblUpload.AutoSize = True
        Me.lblUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpload.ForeColor = System.Drawing.Color.DimGray
        Me.lblUpload.Location = New System.Drawing.Point(24, 133)
        Me.lblUpload.Name = "lblUpload"
        Me.lblUpload.Size = New System.Drawing.Size(59, 16)
        Me.lblUpload.TabIndex = 78178
        Me.lblUpload.Text = "Upload"
        '
        'lblConfirmacao
        '
        Me.lblConfirmacao.AutoSize = True
        Me.lblConfirmacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirmacao.ForeColor = System.Drawing.Color.Green
        Me.lblConfirmacao.Location = New System.Drawing.Point(24, 83)
        Me.lblConfirmacao.Name = "lblConfirmacao"
        Me.lblConfirmacao.Size = New System.Drawing.Size(95, 16)
        Me.lblConfirmacao.TabIndex = 78172
        Me.lblConfirmacao.Text = "Confirmação"
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(5, 34)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(17, 16)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 78175
        Me.PictureBox8.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(5, 83)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(17, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 78171
        Me.PictureBox6.TabStop = False
        '
        'lblSemManifesto
        '
        Me.lblSemManifesto.AutoSize = True
        Me.lblSemManifesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemManifesto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSemManifesto.Location = New System.Drawing.Point(24, 34)
        Me.lblSemManifesto.Name = "lblSemManifesto"
        Me.lblSemManifesto.Size = New System.Drawing.Size(110, 16)
        Me.lblSemManifesto.TabIndex = 78176
        Me.lblSemManifesto.Text = "Sem Manifesto"
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(5, 59)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(17, 16)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 78173
        Me.PictureBox7.TabStop = False
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(1012, 210)
        Me.ShapeContainer3.TabIndex = 0
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = -197
        Me.LineShape3.X2 = 1664
        Me.LineShape3.Y1 = 3
        Me.LineShape3.Y2 = 3
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label5.Location = New System.Drawing.Point(1020, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(4, 726)
        Me.Label5.TabIndex = 78197
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 726)
        Me.lblLeft.TabIndex = 78196
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBox1.ForeColor = System.Drawing.Color.Red
        Me.CheckBox1.Location = New System.Drawing.Point(716, 25)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(68, 18)
        Me.CheckBox1.TabIndex = 78132
        Me.CheckBox1.Text = "Repetir"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(430, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(354, 18)
        Me.Label4.TabIndex = 78205
        Me.Label4.Text = "Controle de NSU (Número Sequencial Único de NF-e.)"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(850, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 19)
        Me.Label3.TabIndex = 78204
        Me.Label3.Text = "Total R$"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkMinhas
        '
        Me.chkMinhas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkMinhas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkMinhas.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkMinhas.Location = New System.Drawing.Point(150, 106)
        Me.chkMinhas.Name = "chkMinhas"
        Me.chkMinhas.Size = New System.Drawing.Size(96, 17)
        Me.chkMinhas.TabIndex = 78196
        Me.chkMinhas.Text = "Minhas Notas"
        '
        'chkUpload
        '
        Me.chkUpload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkUpload.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkUpload.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkUpload.Location = New System.Drawing.Point(252, 106)
        Me.chkUpload.Name = "chkUpload"
        Me.chkUpload.Size = New System.Drawing.Size(122, 17)
        Me.chkUpload.TabIndex = 78195
        Me.chkUpload.Text = "Upload"
        '
        'chkDownload
        '
        Me.chkDownload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkDownload.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkDownload.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkDownload.Location = New System.Drawing.Point(252, 70)
        Me.chkDownload.Name = "chkDownload"
        Me.chkDownload.Size = New System.Drawing.Size(122, 17)
        Me.chkDownload.TabIndex = 78194
        Me.chkDownload.Text = "Download"
        '
        'chkNaoRealizada
        '
        Me.chkNaoRealizada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkNaoRealizada.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkNaoRealizada.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkNaoRealizada.Location = New System.Drawing.Point(252, 88)
        Me.chkNaoRealizada.Name = "chkNaoRealizada"
        Me.chkNaoRealizada.Size = New System.Drawing.Size(170, 17)
        Me.chkNaoRealizada.TabIndex = 78193
        Me.chkNaoRealizada.Text = "Operação Não Realizada"
        '
        'chkdesconhecimento
        '
        Me.chkdesconhecimento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkdesconhecimento.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkdesconhecimento.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkdesconhecimento.Location = New System.Drawing.Point(252, 124)
        Me.chkdesconhecimento.Name = "chkdesconhecimento"
        Me.chkdesconhecimento.Size = New System.Drawing.Size(122, 17)
        Me.chkdesconhecimento.TabIndex = 78192
        Me.chkdesconhecimento.Text = "Desconhecimento"
        '
        'chkConfirmacao
        '
        Me.chkConfirmacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkConfirmacao.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkConfirmacao.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkConfirmacao.Location = New System.Drawing.Point(150, 124)
        Me.chkConfirmacao.Name = "chkConfirmacao"
        Me.chkConfirmacao.Size = New System.Drawing.Size(96, 17)
        Me.chkConfirmacao.TabIndex = 78191
        Me.chkConfirmacao.Text = "Confirmação"
        '
        'chkCiencia
        '
        Me.chkCiencia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkCiencia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCiencia.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkCiencia.Location = New System.Drawing.Point(150, 88)
        Me.chkCiencia.Name = "chkCiencia"
        Me.chkCiencia.Size = New System.Drawing.Size(88, 17)
        Me.chkCiencia.TabIndex = 78190
        Me.chkCiencia.Text = "Ciência"
        '
        'chkCanceladas
        '
        Me.chkCanceladas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkCanceladas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCanceladas.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkCanceladas.Location = New System.Drawing.Point(150, 70)
        Me.chkCanceladas.Name = "chkCanceladas"
        Me.chkCanceladas.Size = New System.Drawing.Size(88, 17)
        Me.chkCanceladas.TabIndex = 78197
        Me.chkCanceladas.Text = "Canceladas"
        Me.chkCanceladas.Visible = False
        '
        'lblAmbiente
        '
        Me.lblAmbiente.AutoSize = True
        Me.lblAmbiente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAmbiente.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblAmbiente.ForeColor = System.Drawing.Color.Red
        Me.lblAmbiente.Location = New System.Drawing.Point(149, 4)
        Me.lblAmbiente.Name = "lblAmbiente"
        Me.lblAmbiente.Size = New System.Drawing.Size(136, 14)
        Me.lblAmbiente.TabIndex = 78189
        Me.lblAmbiente.Text = "Ambiente:  2-Homologação"
        '
        'optZeus
        '
        Me.optZeus.Checked = True
        Me.optZeus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optZeus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optZeus.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optZeus.ForeColor = System.Drawing.Color.SteelBlue
        Me.optZeus.Location = New System.Drawing.Point(370, 20)
        Me.optZeus.Name = "optZeus"
        Me.optZeus.Size = New System.Drawing.Size(49, 15)
        Me.optZeus.TabIndex = 78188
        Me.optZeus.TabStop = True
        Me.optZeus.Text = "Zeus"
        '
        'optUninfe
        '
        Me.optUninfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optUninfe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optUninfe.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optUninfe.ForeColor = System.Drawing.Color.SteelBlue
        Me.optUninfe.Location = New System.Drawing.Point(370, 3)
        Me.optUninfe.Name = "optUninfe"
        Me.optUninfe.Size = New System.Drawing.Size(49, 14)
        Me.optUninfe.TabIndex = 78187
        Me.optUninfe.Text = "Uninfe"
        Me.optUninfe.Visible = False
        '
        'dtFim
        '
        Me.dtFim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(275, 41)
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(113, 25)
        Me.dtFim.TabIndex = 78184
        '
        'dtInicio
        '
        Me.dtInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(150, 41)
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(115, 25)
        Me.dtInicio.TabIndex = 78183
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(297, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 18)
        Me.Label2.TabIndex = 78186
        Me.Label2.Text = "e..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(147, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 18)
        Me.Label1.TabIndex = 78185
        Me.Label1.Text = "Movimentadas entre"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.SolarUIButtonRodape2)
        Me.Panel1.Controls.Add(Me.btnVarrer)
        Me.Panel1.Controls.Add(Me.txtMaxNSU)
        Me.Panel1.Controls.Add(Me.btnAlterarNSu)
        Me.Panel1.Controls.Add(Me.btnConverter)
        Me.Panel1.Controls.Add(Me.txtUltimoNSU)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtTotal)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtBuscarNoResultado)
        Me.Panel1.Controls.Add(Me.txtParametro)
        Me.Panel1.Controls.Add(Me.SolarUIButtonRodape1)
        Me.Panel1.Controls.Add(Me.chkMinhas)
        Me.Panel1.Controls.Add(Me.chkUpload)
        Me.Panel1.Controls.Add(Me.chkDownload)
        Me.Panel1.Controls.Add(Me.chkNaoRealizada)
        Me.Panel1.Controls.Add(Me.chkdesconhecimento)
        Me.Panel1.Controls.Add(Me.chkConfirmacao)
        Me.Panel1.Controls.Add(Me.chkCiencia)
        Me.Panel1.Controls.Add(Me.chkCanceladas)
        Me.Panel1.Controls.Add(Me.lblAmbiente)
        Me.Panel1.Controls.Add(Me.optZeus)
        Me.Panel1.Controls.Add(Me.optUninfe)
        Me.Panel1.Controls.Add(Me.dtFim)
        Me.Panel1.Controls.Add(Me.dtInicio)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.ShapeContainer1)
        Me.Panel1.Location = New System.Drawing.Point(5, 43)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1014, 146)
        Me.Panel1.TabIndex = 78198
        '
        'SolarUIButtonRodape2
        '
        Me.SolarUIButtonRodape2.AutoSize = True
        Me.SolarUIButtonRodape2.BackColor = System.Drawing.Color.GreenYellow
        Me.SolarUIButtonRodape2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape2.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape2.Image = My.Resources.Resources.atualizar16Verde
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(394, 41)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 78207
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'btnVarrer
        '
        Me.btnVarrer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVarrer.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnVarrer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVarrer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVarrer.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnVarrer.ForeColor = System.Drawing.Color.White
        Me.btnVarrer.Image = CType(resources.GetObject("btnVarrer.Image"), System.Drawing.Image)
        Me.btnVarrer.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVarrer.Location = New System.Drawing.Point(850, 3)
        Me.btnVarrer.Name = "btnVarrer"
        Me.btnVarrer.Size = New System.Drawing.Size(156, 82)
        Me.btnVarrer.TabIndex = 78206
        Me.btnVarrer.Text = "Nova Verificação"
        Me.btnVarrer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVarrer.UseVisualStyleBackColor = False
        '
        'txtMaxNSU
        '
        Me.txtMaxNSU.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMaxNSU.ArrowPersonalized = False
        Me.txtMaxNSU.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtMaxNSU.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxNSU.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMaxNSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxNSU.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaxNSU.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMaxNSU.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtMaxNSU.Location = New System.Drawing.Point(625, 49)
        Me.txtMaxNSU.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtMaxNSU.MEUDecimais = 2
        Me.txtMaxNSU.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMaxNSU.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMaxNSU.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtMaxNSU.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtMaxNSU.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtMaxNSU.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numero_Positivo
        Me.txtMaxNSU.Name = "txtMaxNSU"
        Me.txtMaxNSU.PassaFoco = Nothing
        Me.txtMaxNSU.Size = New System.Drawing.Size(126, 25)
        Me.txtMaxNSU.SizeHeight = 25
        Me.txtMaxNSU.TabIndex = 20
        Me.txtMaxNSU.UF = Nothing
        Me.txtMaxNSU.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtMaxNSU.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible
        Me.txtMaxNSU.WaterMarkText = "NSU remoto"
        '
        'btnAlterarNSu
        '
        Me.btnAlterarNSu.BackColor = System.Drawing.Color.White
        Me.btnAlterarNSu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAlterarNSu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAlterarNSu.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlterarNSu.ForeColor = System.Drawing.Color.White
        Me.btnAlterarNSu.Image = CType(resources.GetObject("btnAlterarNSu.Image"), System.Drawing.Image)
        Me.btnAlterarNSu.Location = New System.Drawing.Point(565, 47)
        Me.btnAlterarNSu.Name = "btnAlterarNSu"
        Me.btnAlterarNSu.Size = New System.Drawing.Size(27, 27)
        Me.btnAlterarNSu.TabIndex = 78120
        Me.btnAlterarNSu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAlterarNSu.UseVisualStyleBackColor = False
        '
        'btnConverter
        '
        Me.btnConverter.BackColor = System.Drawing.Color.Red
        Me.btnConverter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConverter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConverter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConverter.ForeColor = System.Drawing.Color.White
        Me.btnConverter.Image = CType(resources.GetObject("btnConverter.Image"), System.Drawing.Image)
        Me.btnConverter.Location = New System.Drawing.Point(757, 48)
        Me.btnConverter.Name = "btnConverter"
        Me.btnConverter.Size = New System.Drawing.Size(27, 27)
        Me.btnConverter.TabIndex = 78119
        Me.btnConverter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConverter.UseVisualStyleBackColor = False
        '
        'txtUltimoNSU
        '
        Me.txtUltimoNSU.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUltimoNSU.ArrowPersonalized = False
        Me.txtUltimoNSU.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtUltimoNSU.BackColor = System.Drawing.SystemColors.Window
        Me.txtUltimoNSU.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUltimoNSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUltimoNSU.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUltimoNSU.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUltimoNSU.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtUltimoNSU.Location = New System.Drawing.Point(433, 49)
        Me.txtUltimoNSU.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtUltimoNSU.MEUDecimais = 2
        Me.txtUltimoNSU.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUltimoNSU.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUltimoNSU.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUltimoNSU.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtUltimoNSU.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtUltimoNSU.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numero_Positivo
        Me.txtUltimoNSU.Name = "txtUltimoNSU"
        Me.txtUltimoNSU.PassaFoco = Nothing
        Me.txtUltimoNSU.Size = New System.Drawing.Size(126, 25)
        Me.txtUltimoNSU.SizeHeight = 25
        Me.txtUltimoNSU.TabIndex = 19
        Me.txtUltimoNSU.UF = Nothing
        Me.txtUltimoNSU.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUltimoNSU.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible
        Me.txtUltimoNSU.WaterMarkText = "NSU Interno"
        '
        'txtTotal
        '
        Me.txtTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotal.ArrowPersonalized = False
        Me.txtTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtTotal.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotal.BorderColor = System.Drawing.Color.Red
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtTotal.Location = New System.Drawing.Point(850, 110)
        Me.txtTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.[Não]
        Me.txtTotal.MEUDecimais = 2
        Me.txtTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTotal.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numero_Positivo
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.PassaFoco = Nothing
        Me.txtTotal.Size = New System.Drawing.Size(156, 27)
        Me.txtTotal.SizeHeight = 25
        Me.txtTotal.TabIndex = 78203
        Me.txtTotal.Text = "0,00"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTotal.UF = Nothing
        Me.txtTotal.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible
        Me.txtTotal.WaterMarkText = "0,00"
        '
        'txtBuscarNoResultado
        '
        Me.txtBuscarNoResultado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBuscarNoResultado.ArrowPersonalized = False
        Me.txtBuscarNoResultado.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtBuscarNoResultado.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuscarNoResultado.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBuscarNoResultado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuscarNoResultado.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtBuscarNoResultado.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtBuscarNoResultado.Location = New System.Drawing.Point(433, 110)
        Me.txtBuscarNoResultado.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtBuscarNoResultado.MEUDecimais = 2
        Me.txtBuscarNoResultado.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBuscarNoResultado.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBuscarNoResultado.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtBuscarNoResultado.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtBuscarNoResultado.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtBuscarNoResultado.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numero_Positivo
        Me.txtBuscarNoResultado.Name = "txtBuscarNoResultado"
        Me.txtBuscarNoResultado.PassaFoco = Nothing
        Me.txtBuscarNoResultado.Size = New System.Drawing.Size(351, 27)
        Me.txtBuscarNoResultado.SizeHeight = 25
        Me.txtBuscarNoResultado.TabIndex = 78202
        Me.txtBuscarNoResultado.UF = Nothing
        Me.txtBuscarNoResultado.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtBuscarNoResultado.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible
        Me.txtBuscarNoResultado.WaterMarkText = "Buscar no Resultado"
        '
        'txtParametro
        '
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtParametro.Location = New System.Drawing.Point(433, 77)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numero_Positivo
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(351, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 78201
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible
        Me.txtParametro.WaterMarkText = "Buscar por parte da Chave ou Emitente"
        '
        'SolarUIButtonRodape1
        '
        Me.SolarUIButtonRodape1.AutoSize = True
        Me.SolarUIButtonRodape1.BackColor = System.Drawing.Color.Yellow
        Me.SolarUIButtonRodape1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape1.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape1.Image = CType(resources.GetObject("SolarUIButtonRodape1.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(394, 67)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 78198
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(144, 142)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 78125
        Me.PictureBox2.TabStop = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape5, Me.LineShape4, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1012, 144)
        Me.ShapeContainer1.TabIndex = 78200
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape5
        '
        Me.LineShape5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 145
        Me.LineShape5.X2 = 145
        Me.LineShape5.Y1 = -9
        Me.LineShape5.Y2 = 150
        '
        'LineShape4
        '
        Me.LineShape4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = -654
        Me.LineShape4.X2 = -654
        Me.LineShape4.Y1 = -7
        Me.LineShape4.Y2 = 152
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 794
        Me.LineShape2.X2 = 794
        Me.LineShape2.Y1 = -8
        Me.LineShape2.Y2 = 151
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 425
        Me.LineShape1.X2 = 425
        Me.LineShape1.Y1 = -11
        Me.LineShape1.Y2 = 148
        '
        'BackNotasDestinadas
        '
        Me.BackNotasDestinadas.WorkerReportsProgress = True
        Me.BackNotasDestinadas.WorkerSupportsCancellation = True
        '
        'BackgroundDownload
        '
        Me.BackgroundDownload.WorkerReportsProgress = True
        Me.BackgroundDownload.WorkerSupportsCancellation = True
        '
        'BackgroundDownloadTUDO
        '
        Me.BackgroundDownloadTUDO.WorkerReportsProgress = True
        Me.BackgroundDownloadTUDO.WorkerSupportsCancellation = True
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblResult)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(4, 740)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1016, 28)
        Me.SolarPanel1.TabIndex = 78195
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.White
        Me.lblResult.Location = New System.Drawing.Point(345, 7)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(212, 23)
        Me.lblResult.TabIndex = 78176
        Me.lblResult.Text = "Registros Encontrados = 0"
        Me.lblResult.Visible = False
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(665, 7)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
        Me.lblUsuario.Visible = False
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
        Me.SolarBarraMenu.Controls.Add(Me.Label7)
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1024, 42)
        Me.SolarBarraMenu.TabIndex = 78194
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Yellow
        Me.Label7.Location = New System.Drawing.Point(565, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(396, 33)
        Me.Label7.TabIndex = 19
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(59, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(506, 33)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "DF-e / MD-e Manifesto do Destinatário"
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
        'MetroButton7
        '
        Me.MetroButton7.AutoSize = True
        Me.MetroButton7.BackColor = System.Drawing.Color.LightGray
        Me.MetroButton7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MetroButton7.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.MetroButton7.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.MetroButton7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.MetroButton7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.MetroButton7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroButton7.Font = New System.Drawing.Font("Segoe UI", 4.0!)
        Me.MetroButton7.ForeColor = System.Drawing.Color.Black
        Me.MetroButton7.Location = New System.Drawing.Point(383, 10)
        Me.MetroButton7.Name = "MetroButton7"
        Me.MetroButton7.Size = New System.Drawing.Size(28, 24)
        Me.MetroButton7.TabIndex = 78208
        Me.MetroButton7.Text = "..."
        Me.ToolTip1.SetToolTip(Me.MetroButton7, "Forçar recarregar configuração.")
        Me.MetroButton7.UseVisualStyleBackColor = False
        '
        'frmDFe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1024, 768)
        Me.Name = "frmDFe"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DF-e Documentos Fiscais Eletrônicos"
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.gridNF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.NsGroupBox3.ResumeLayout(False)
        Me.NsGroupBox3.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.nmMinutos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
