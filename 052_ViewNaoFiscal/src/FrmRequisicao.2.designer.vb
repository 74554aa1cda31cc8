Partial Class FrmRequisicao
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRequisicao))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabDados = New System.Windows.Forms.TabPage()
        Me.chkUltimosValores = New System.Windows.Forms.CheckBox()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.pnDados = New Solar.Core.SolarPanel()
        Me.txtFabrica = New Solar.Core.SolarTextBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.txtFisico_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.txtFiscal_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.SolarLabel67 = New Solar.Core.SolarLabel()
        Me.txtObs_ = New Solar.Core.SolarTextBox_()
        Me.txtOriginal_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel20 = New Solar.Core.SolarLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtVTotP = New Solar.Core.SolarTextBox_()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtVTotS = New Solar.Core.SolarTextBox_()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.btnParcelamento = New System.Windows.Forms.Button()
        Me.btnPbs = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSubTotal = New Solar.Core.SolarTextBox_()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtVTotal = New Solar.Core.SolarTextBox_()
        Me.txtvOutroT = New Solar.Core.SolarTextBox_()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtvDescT = New Solar.Core.SolarTextBox_()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtHG = New Solar.Core.SolarTextBox_()
        Me.lblProdutosVenda = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtCVend = New Solar.Core.SolarTextBox_()
        Me.dtEmissao = New Solar.Core.SolarDataPicker_()
        Me.nsGropuConfig = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.nsGroupPessoa = New System.Windows.Forms.GroupBox()
        Me.btnCadastroRapido = New Solar.Core.SolarUIButtonRodape()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.SolarUIButtonRodape3 = New Solar.Core.SolarUIButtonRodape()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.picInfoCliente = New System.Windows.Forms.PictureBox()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.picStatus = New System.Windows.Forms.PictureBox()
        Me.picFaturarAcima = New System.Windows.Forms.PictureBox()
        Me.picVIp = New System.Windows.Forms.PictureBox()
        Me.picObsdoCliente = New System.Windows.Forms.PictureBox()
        Me.picFazendaCliente = New System.Windows.Forms.PictureBox()
        Me.picEnderecoCobranca = New System.Windows.Forms.PictureBox()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.ngGroupCOI = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.cboCOi = New Solar.Core.SolarTextBox_()
        Me.picInfoCoi = New System.Windows.Forms.PictureBox()
        Me.dgvProdutos = New System.Windows.Forms.DataGridView()
        Me.CProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qCOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUnCom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vOutro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.deletar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.CProdX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEDERAIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CUSTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LUCRO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TServ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabRelacao = New System.Windows.Forms.TabPage()
        Me.lblMensagemProdutos2 = New System.Windows.Forms.Button()
        Me.dgvProdutos2 = New System.Windows.Forms.DataGridView()
        Me.CProd2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProd2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UN2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qCOM2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUnCom2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vProd2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MI2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgNFProcessos = New System.Windows.Forms.DataGridView()
        Me.StatusNFeIMG = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Transmitir = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.VerSituacao = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Doc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocNFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusNFe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CaminProt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDoc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblRegistros = New System.Windows.Forms.Label()
        Me.txtCanceladas = New Solar.Core.SolarTextBox_()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTotalPeriodo = New Solar.Core.SolarTextBox_()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.SolarPanel8 = New Solar.Core.SolarPanel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.optCOI = New System.Windows.Forms.RadioButton()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.SolarSeparator4 = New Solar.Core.SolarSeparator()
        Me.optNCli = New System.Windows.Forms.RadioButton()
        Me.optCCli = New System.Windows.Forms.RadioButton()
        Me.SolarPanel5 = New Solar.Core.SolarPanel()
        Me.optNVend = New System.Windows.Forms.RadioButton()
        Me.chkCancel = New System.Windows.Forms.CheckBox()
        Me.optNVendN = New System.Windows.Forms.RadioButton()
        Me.txtNVend_ = New Solar.Core.SolarTextBox_()
        Me.txtParametro1 = New Solar.Core.SolarTextBox_()
        Me.dtFim1 = New Solar.Core.SolarDataPicker_()
        Me.dtInicio1 = New Solar.Core.SolarDataPicker_()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.optDoc = New System.Windows.Forms.RadioButton()
        Me.lblMensagemProcessos = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.Pb = New Solar.Core.ProgressbarWithPercentage()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.cboCCusto = New Solar.Core.SolarComboBox_()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TabControl1.SuspendLayout()
        Me.TabDados.SuspendLayout()
        Me.pnDados.SuspendLayout()
        Me.nsGropuConfig.SuspendLayout()
        Me.nsGroupPessoa.SuspendLayout()
        CType(Me.picInfoCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFaturarAcima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVIp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picObsdoCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFazendaCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnderecoCobranca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ngGroupCOI.SuspendLayout()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabRelacao.SuspendLayout()
        CType(Me.dgvProdutos2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgNFProcessos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel8.SuspendLayout()
        Me.SolarPanel5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1133, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 698)
        Me.lblRight.TabIndex = 78186
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 698)
        Me.lblLeft.TabIndex = 78185
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl1.Controls.Add(Me.TabDados)
        Me.TabControl1.Controls.Add(Me.TabRelacao)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.ItemSize = New System.Drawing.Size(220, 50)
        Me.TabControl1.Location = New System.Drawing.Point(4, 42)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(1129, 698)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 78187
        '
        'TabDados
        '
        Me.TabDados.BackColor = System.Drawing.Color.White
        Me.TabDados.Controls.Add(Me.chkUltimosValores)
        Me.TabDados.Controls.Add(Me.btnLimpar)
        Me.TabDados.Controls.Add(Me.btnImprimir)
        Me.TabDados.Controls.Add(Me.btnPesquisar)
        Me.TabDados.Controls.Add(Me.btnExcluir)
        Me.TabDados.Controls.Add(Me.btnEditar)
        Me.TabDados.Controls.Add(Me.pnDados)
        Me.TabDados.Controls.Add(Me.btnNovo)
        Me.TabDados.Controls.Add(Me.ShapeContainer1)
        Me.TabDados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabDados.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TabDados.ImageIndex = 1
        Me.TabDados.Location = New System.Drawing.Point(54, 4)
        Me.TabDados.Name = "TabDados"
        Me.TabDados.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDados.Size = New System.Drawing.Size(1071, 690)
        Me.TabDados.TabIndex = 0
        Me.TabDados.Text = "Dados da Requisição"
        '
        'chkUltimosValores
        '
        Me.chkUltimosValores.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkUltimosValores.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkUltimosValores.Location = New System.Drawing.Point(646, 653)
        Me.chkUltimosValores.Name = "chkUltimosValores"
        Me.chkUltimosValores.Size = New System.Drawing.Size(110, 34)
        Me.chkUltimosValores.TabIndex = 78068
        Me.chkUltimosValores.Text = "Mostrar Ultimos Valores"
        Me.ToolTip1.SetToolTip(Me.chkUltimosValores, resources.GetString("chkUltimosValores.ToolTip"))
        Me.chkUltimosValores.Visible = False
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
        Me.btnLimpar.Location = New System.Drawing.Point(949, 654)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(116, 30)
        Me.btnLimpar.TabIndex = 77962
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.AutoSize = True
        Me.btnImprimir.BackColor = System.Drawing.Color.LightGray
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.Enabled = False
        Me.btnImprimir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnImprimir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.Black
        Me.btnImprimir.Location = New System.Drawing.Point(510, 654)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(120, 30)
        Me.btnImprimir.TabIndex = 77961
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.UseVisualStyleBackColor = False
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
        Me.btnPesquisar.Location = New System.Drawing.Point(384, 654)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 77960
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
        Me.btnExcluir.Location = New System.Drawing.Point(258, 654)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 77959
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
        Me.btnEditar.Location = New System.Drawing.Point(132, 654)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 77958
        Me.btnEditar.Tag = "nao"
        Me.btnEditar.Text = "&Editar"
        Me.btnEditar.UseVisualStyleBackColor = False
        '
        'pnDados
        '
        Me.pnDados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnDados.BackColor = System.Drawing.Color.White
        Me.pnDados.Controls.Add(Me.txtFabrica)
        Me.pnDados.Controls.Add(Me.SolarLabel3)
        Me.pnDados.Controls.Add(Me.txtFisico_)
        Me.pnDados.Controls.Add(Me.SolarLabel7)
        Me.pnDados.Controls.Add(Me.txtFiscal_)
        Me.pnDados.Controls.Add(Me.SolarLabel8)
        Me.pnDados.Controls.Add(Me.SolarLabel67)
        Me.pnDados.Controls.Add(Me.txtObs_)
        Me.pnDados.Controls.Add(Me.txtOriginal_)
        Me.pnDados.Controls.Add(Me.SolarLabel20)
        Me.pnDados.Controls.Add(Me.Label10)
        Me.pnDados.Controls.Add(Me.txtVTotP)
        Me.pnDados.Controls.Add(Me.Label52)
        Me.pnDados.Controls.Add(Me.Label51)
        Me.pnDados.Controls.Add(Me.txtVTotS)
        Me.pnDados.Controls.Add(Me.Label55)
        Me.pnDados.Controls.Add(Me.btnParcelamento)
        Me.pnDados.Controls.Add(Me.btnPbs)
        Me.pnDados.Controls.Add(Me.Label4)
        Me.pnDados.Controls.Add(Me.txtSubTotal)
        Me.pnDados.Controls.Add(Me.Label3)
        Me.pnDados.Controls.Add(Me.txtVTotal)
        Me.pnDados.Controls.Add(Me.txtvOutroT)
        Me.pnDados.Controls.Add(Me.Label36)
        Me.pnDados.Controls.Add(Me.txtvDescT)
        Me.pnDados.Controls.Add(Me.Label34)
        Me.pnDados.Controls.Add(Me.Label33)
        Me.pnDados.Controls.Add(Me.Label29)
        Me.pnDados.Controls.Add(Me.txtHG)
        Me.pnDados.Controls.Add(Me.lblProdutosVenda)
        Me.pnDados.Controls.Add(Me.Label11)
        Me.pnDados.Controls.Add(Me.Label2)
        Me.pnDados.Controls.Add(Me.Label31)
        Me.pnDados.Controls.Add(Me.txtCVend)
        Me.pnDados.Controls.Add(Me.dtEmissao)
        Me.pnDados.Controls.Add(Me.nsGropuConfig)
        Me.pnDados.Controls.Add(Me.nsGroupPessoa)
        Me.pnDados.Controls.Add(Me.ngGroupCOI)
        Me.pnDados.Controls.Add(Me.dgvProdutos)
        Me.pnDados.Controls.Add(Me.ShapeContainer2)
        Me.pnDados.Controls.Add(Me.Label30)
        Me.pnDados.Location = New System.Drawing.Point(3, 2)
        Me.pnDados.Name = "pnDados"
        Me.pnDados.Size = New System.Drawing.Size(1067, 641)
        Me.pnDados.TabIndex = 77955
        '
        'txtFabrica
        '
        Me.txtFabrica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFabrica.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFabrica.ArrowPersonalized = False
        Me.txtFabrica.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtFabrica.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFabrica.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFabrica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFabrica.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFabrica.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFabrica.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFabrica.ForeColor = System.Drawing.Color.White
        Me.txtFabrica.Location = New System.Drawing.Point(245, 556)
        Me.txtFabrica.MaxLength = 8
        Me.txtFabrica.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtFabrica.MEUDecimais = 8
        Me.txtFabrica.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFabrica.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFabrica.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFabrica.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFabrica.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFabrica.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaReais
        Me.txtFabrica.Name = "txtFabrica"
        Me.txtFabrica.PassaFoco = Nothing
        Me.txtFabrica.Size = New System.Drawing.Size(95, 25)
        Me.txtFabrica.SizeHeight = 25
        Me.txtFabrica.TabIndex = 78403
        Me.txtFabrica.Text = "0,00"
        Me.txtFabrica.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtFabrica, "Ultimo Valor de Compra do Produto")
        Me.txtFabrica.UF = Nothing
        Me.txtFabrica.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFabrica.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtFabrica.WaterMarkText = "0,00"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(241, 537)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(72, 19)
        Me.SolarLabel3.TabIndex = 78402
        Me.SolarLabel3.Text = "R$ Fábrica"
        '
        'txtFisico_
        '
        Me.txtFisico_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFisico_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFisico_.ArrowPersonalized = False
        Me.txtFisico_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtFisico_.BackColor = System.Drawing.SystemColors.Window
        Me.txtFisico_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFisico_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFisico_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFisico_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFisico_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFisico_.ForeColor = System.Drawing.Color.Black
        Me.txtFisico_.Location = New System.Drawing.Point(10, 556)
        Me.txtFisico_.MaxLength = 8
        Me.txtFisico_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtFisico_.MEUDecimais = 8
        Me.txtFisico_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFisico_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFisico_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFisico_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFisico_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFisico_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaReais
        Me.txtFisico_.Name = "txtFisico_"
        Me.txtFisico_.PassaFoco = Nothing
        Me.txtFisico_.Size = New System.Drawing.Size(112, 25)
        Me.txtFisico_.SizeHeight = 25
        Me.txtFisico_.TabIndex = 78401
        Me.txtFisico_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFisico_.UF = Nothing
        Me.txtFisico_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFisico_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtFisico_.WaterMarkText = ""
        '
        'SolarLabel7
        '
        Me.SolarLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(6, 537)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(95, 19)
        Me.SolarLabel7.TabIndex = 78400
        Me.SolarLabel7.Text = "Estoque Físico"
        '
        'txtFiscal_
        '
        Me.txtFiscal_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFiscal_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFiscal_.ArrowPersonalized = False
        Me.txtFiscal_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtFiscal_.BackColor = System.Drawing.SystemColors.Window
        Me.txtFiscal_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFiscal_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiscal_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiscal_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFiscal_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFiscal_.ForeColor = System.Drawing.Color.Black
        Me.txtFiscal_.Location = New System.Drawing.Point(127, 556)
        Me.txtFiscal_.MaxLength = 8
        Me.txtFiscal_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtFiscal_.MEUDecimais = 8
        Me.txtFiscal_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFiscal_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFiscal_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFiscal_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFiscal_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFiscal_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaReais
        Me.txtFiscal_.Name = "txtFiscal_"
        Me.txtFiscal_.PassaFoco = Nothing
        Me.txtFiscal_.Size = New System.Drawing.Size(112, 25)
        Me.txtFiscal_.SizeHeight = 25
        Me.txtFiscal_.TabIndex = 78399
        Me.txtFiscal_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFiscal_.UF = Nothing
        Me.txtFiscal_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFiscal_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtFiscal_.WaterMarkText = ""
        '
        'SolarLabel8
        '
        Me.SolarLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(123, 537)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(94, 19)
        Me.SolarLabel8.TabIndex = 78398
        Me.SolarLabel8.Text = "Estoque Fiscal"
        '
        'SolarLabel67
        '
        Me.SolarLabel67.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel67.AutoSize = True
        Me.SolarLabel67.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel67.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel67.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel67.Location = New System.Drawing.Point(736, 537)
        Me.SolarLabel67.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel67.Name = "SolarLabel67"
        Me.SolarLabel67.Size = New System.Drawing.Size(225, 19)
        Me.SolarLabel67.TabIndex = 78397
        Me.SolarLabel67.Text = "Observação / Aplicação do Produto"
        '
        'txtObs_
        '
        Me.txtObs_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObs_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs_.ArrowPersonalized = False
        Me.txtObs_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtObs_.BackColor = System.Drawing.Color.Red
        Me.txtObs_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObs_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObs_.ForeColor = System.Drawing.Color.White
        Me.txtObs_.Location = New System.Drawing.Point(740, 556)
        Me.txtObs_.MaxLength = 8
        Me.txtObs_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtObs_.MEUDecimais = 2
        Me.txtObs_.MEUFocusColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtObs_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObs_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObs_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObs_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaReais
        Me.txtObs_.Name = "txtObs_"
        Me.txtObs_.PassaFoco = Nothing
        Me.txtObs_.Size = New System.Drawing.Size(308, 25)
        Me.txtObs_.SizeHeight = 25
        Me.txtObs_.TabIndex = 78396
        Me.txtObs_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtObs_.UF = Nothing
        Me.txtObs_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtObs_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtObs_.WaterMarkText = ""
        '
        'txtOriginal_
        '
        Me.txtOriginal_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtOriginal_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOriginal_.ArrowPersonalized = False
        Me.txtOriginal_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtOriginal_.BackColor = System.Drawing.Color.Red
        Me.txtOriginal_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOriginal_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOriginal_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOriginal_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOriginal_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtOriginal_.ForeColor = System.Drawing.Color.White
        Me.txtOriginal_.Location = New System.Drawing.Point(346, 556)
        Me.txtOriginal_.MaxLength = 8
        Me.txtOriginal_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtOriginal_.MEUDecimais = 2
        Me.txtOriginal_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOriginal_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOriginal_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtOriginal_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtOriginal_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtOriginal_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaInteiros
        Me.txtOriginal_.Name = "txtOriginal_"
        Me.txtOriginal_.PassaFoco = Nothing
        Me.txtOriginal_.Size = New System.Drawing.Size(388, 25)
        Me.txtOriginal_.SizeHeight = 25
        Me.txtOriginal_.TabIndex = 78395
        Me.txtOriginal_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOriginal_.UF = Nothing
        Me.txtOriginal_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtOriginal_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtOriginal_.WaterMarkText = ""
        '
        'SolarLabel20
        '
        Me.SolarLabel20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel20.AutoSize = True
        Me.SolarLabel20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel20.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel20.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel20.Location = New System.Drawing.Point(342, 537)
        Me.SolarLabel20.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel20.Name = "SolarLabel20"
        Me.SolarLabel20.Size = New System.Drawing.Size(57, 19)
        Me.SolarLabel20.TabIndex = 78394
        Me.SolarLabel20.Text = "Original"
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Location = New System.Drawing.Point(7, 518)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1049, 18)
        Me.Label10.TabIndex = 78393
        Me.Label10.Text = resources.GetString("Label10.Text")
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVTotP
        '
        Me.txtVTotP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtVTotP.ArrowColor = System.Drawing.Color.Yellow
        Me.txtVTotP.ArrowPersonalized = False
        Me.txtVTotP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtVTotP.BackColor = System.Drawing.Color.YellowGreen
        Me.txtVTotP.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVTotP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVTotP.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtVTotP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVTotP.Location = New System.Drawing.Point(610, 613)
        Me.txtVTotP.MaxLength = 888888
        Me.txtVTotP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtVTotP.MEUDecimais = 2
        Me.txtVTotP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVTotP.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVTotP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtVTotP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaReais
        Me.txtVTotP.Name = "txtVTotP"
        Me.txtVTotP.PassaFoco = Nothing
        Me.txtVTotP.Size = New System.Drawing.Size(99, 25)
        Me.txtVTotP.SizeHeight = 25
        Me.txtVTotP.TabIndex = 78385
        Me.txtVTotP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVTotP, "Valor Total dos Produtos")
        Me.txtVTotP.UF = Nothing
        Me.txtVTotP.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtVTotP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtVTotP.WaterMarkText = "0,00"
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.SteelBlue
        Me.Label52.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Location = New System.Drawing.Point(610, 595)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(99, 14)
        Me.Label52.TabIndex = 78384
        Me.Label52.Text = "TOTAL PRODUTOS"
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label51.BackColor = System.Drawing.Color.SteelBlue
        Me.Label51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Location = New System.Drawing.Point(715, 595)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(99, 14)
        Me.Label51.TabIndex = 78386
        Me.Label51.Text = "TOTAL SERVIÇOS"
        '
        'txtVTotS
        '
        Me.txtVTotS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtVTotS.ArrowColor = System.Drawing.Color.Yellow
        Me.txtVTotS.ArrowPersonalized = False
        Me.txtVTotS.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtVTotS.BackColor = System.Drawing.Color.YellowGreen
        Me.txtVTotS.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVTotS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVTotS.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtVTotS.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVTotS.Location = New System.Drawing.Point(715, 613)
        Me.txtVTotS.MaxLength = 888888
        Me.txtVTotS.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtVTotS.MEUDecimais = 2
        Me.txtVTotS.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotS.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotS.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVTotS.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVTotS.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtVTotS.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaReais
        Me.txtVTotS.Name = "txtVTotS"
        Me.txtVTotS.PassaFoco = Nothing
        Me.txtVTotS.Size = New System.Drawing.Size(99, 25)
        Me.txtVTotS.SizeHeight = 25
        Me.txtVTotS.TabIndex = 78387
        Me.txtVTotS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVTotS, "Valor Total dos Serviços ")
        Me.txtVTotS.UF = Nothing
        Me.txtVTotS.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtVTotS.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtVTotS.WaterMarkText = "0,00"
        '
        'Label55
        '
        Me.Label55.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.BackColor = System.Drawing.Color.Red
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label55.Location = New System.Drawing.Point(608, 81)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(4, 25)
        Me.Label55.TabIndex = 78303
        Me.ToolTip1.SetToolTip(Me.Label55, "Campo de preenchimento Obrigatório")
        '
        'btnParcelamento
        '
        Me.btnParcelamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnParcelamento.BackColor = System.Drawing.Color.Green
        Me.btnParcelamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnParcelamento.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.btnParcelamento.ForeColor = System.Drawing.Color.White
        Me.btnParcelamento.Image = CType(resources.GetObject("btnParcelamento.Image"), System.Drawing.Image)
        Me.btnParcelamento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnParcelamento.Location = New System.Drawing.Point(817, 587)
        Me.btnParcelamento.Name = "btnParcelamento"
        Me.btnParcelamento.Size = New System.Drawing.Size(138, 54)
        Me.btnParcelamento.TabIndex = 78241
        Me.btnParcelamento.Text = "&Recebimento - F10"
        Me.btnParcelamento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnParcelamento, "Forma de Recebimento em caso de Venda")
        Me.btnParcelamento.UseVisualStyleBackColor = False
        Me.btnParcelamento.Visible = False
        '
        'btnPbs
        '
        Me.btnPbs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPbs.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnPbs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPbs.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.btnPbs.ForeColor = System.Drawing.Color.White
        Me.btnPbs.Image = CType(resources.GetObject("btnPbs.Image"), System.Drawing.Image)
        Me.btnPbs.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPbs.Location = New System.Drawing.Point(957, 587)
        Me.btnPbs.Name = "btnPbs"
        Me.btnPbs.Size = New System.Drawing.Size(100, 54)
        Me.btnPbs.TabIndex = 78240
        Me.btnPbs.Text = "Observações"
        Me.btnPbs.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnPbs, "Observações do Documento")
        Me.btnPbs.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(2, 574)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1062, 18)
        Me.Label4.TabIndex = 78239
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSubTotal
        '
        Me.txtSubTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSubTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSubTotal.ArrowPersonalized = False
        Me.txtSubTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtSubTotal.BackColor = System.Drawing.Color.Gold
        Me.txtSubTotal.BorderColor = System.Drawing.Color.Olive
        Me.txtSubTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtSubTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtSubTotal.ForeColor = System.Drawing.Color.Red
        Me.txtSubTotal.Location = New System.Drawing.Point(5, 609)
        Me.txtSubTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtSubTotal.MEUDecimais = 2
        Me.txtSubTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSubTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSubTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSubTotal.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtSubTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtSubTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaReais
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.PassaFoco = Nothing
        Me.txtSubTotal.Size = New System.Drawing.Size(157, 29)
        Me.txtSubTotal.SizeHeight = 25
        Me.txtSubTotal.TabIndex = 78238
        Me.txtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSubTotal, "Sub Total ")
        Me.txtSubTotal.UF = Nothing
        Me.txtSubTotal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSubTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtSubTotal.WaterMarkText = "0,00"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(3, 591)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 17)
        Me.Label3.TabIndex = 78237
        Me.Label3.Text = "Sub Total da Requisição"
        '
        'txtVTotal
        '
        Me.txtVTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtVTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVTotal.ArrowPersonalized = False
        Me.txtVTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtVTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVTotal.BorderColor = System.Drawing.Color.Olive
        Me.txtVTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtVTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtVTotal.ForeColor = System.Drawing.Color.Red
        Me.txtVTotal.Location = New System.Drawing.Point(168, 609)
        Me.txtVTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtVTotal.MEUDecimais = 2
        Me.txtVTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVTotal.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtVTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaReais
        Me.txtVTotal.Name = "txtVTotal"
        Me.txtVTotal.PassaFoco = Nothing
        Me.txtVTotal.Size = New System.Drawing.Size(164, 29)
        Me.txtVTotal.SizeHeight = 25
        Me.txtVTotal.TabIndex = 78236
        Me.txtVTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVTotal, "Valor Total " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Duplo clique neste campo Ajudará a Atribuir um Desconto Total RATEADO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para os produtos de sua Operação.")
        Me.txtVTotal.UF = Nothing
        Me.txtVTotal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtVTotal.WaterMarkText = "0,00"
        '
        'txtvOutroT
        '
        Me.txtvOutroT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtvOutroT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvOutroT.ArrowPersonalized = False
        Me.txtvOutroT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtvOutroT.BackColor = System.Drawing.SystemColors.Window
        Me.txtvOutroT.BorderColor = System.Drawing.Color.Red
        Me.txtvOutroT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvOutroT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvOutroT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvOutroT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvOutroT.Location = New System.Drawing.Point(439, 613)
        Me.txtvOutroT.MaxLength = 888888
        Me.txtvOutroT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtvOutroT.MEUDecimais = 2
        Me.txtvOutroT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvOutroT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvOutroT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvOutroT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvOutroT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvOutroT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaReais
        Me.txtvOutroT.Name = "txtvOutroT"
        Me.txtvOutroT.PassaFoco = Nothing
        Me.txtvOutroT.Size = New System.Drawing.Size(87, 25)
        Me.txtvOutroT.SizeHeight = 25
        Me.txtvOutroT.TabIndex = 78235
        Me.txtvOutroT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvOutroT, "Valor Total de Outras  da NF")
        Me.txtvOutroT.UF = Nothing
        Me.txtvOutroT.Visible = False
        Me.txtvOutroT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvOutroT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtvOutroT.WaterMarkText = "0,00"
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(437, 594)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(89, 14)
        Me.Label36.TabIndex = 78234
        Me.Label36.Text = "Total Acréscimos"
        Me.Label36.Visible = False
        '
        'txtvDescT
        '
        Me.txtvDescT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtvDescT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvDescT.ArrowPersonalized = False
        Me.txtvDescT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtvDescT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtvDescT.BorderColor = System.Drawing.Color.Red
        Me.txtvDescT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvDescT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvDescT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvDescT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvDescT.ForeColor = System.Drawing.Color.Red
        Me.txtvDescT.Location = New System.Drawing.Point(346, 613)
        Me.txtvDescT.MaxLength = 888888
        Me.txtvDescT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtvDescT.MEUDecimais = 2
        Me.txtvDescT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvDescT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvDescT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvDescT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvDescT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvDescT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaReais
        Me.txtvDescT.Name = "txtvDescT"
        Me.txtvDescT.PassaFoco = Nothing
        Me.txtvDescT.Size = New System.Drawing.Size(87, 25)
        Me.txtvDescT.SizeHeight = 25
        Me.txtvDescT.TabIndex = 78233
        Me.txtvDescT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvDescT, "Valor Total dos Descontos da NF")
        Me.txtvDescT.UF = Nothing
        Me.txtvDescT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvDescT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtvDescT.WaterMarkText = "0,00"
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(343, 594)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 14)
        Me.Label34.TabIndex = 78232
        Me.Label34.Text = "Total Descontos"
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(166, 591)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(164, 17)
        Me.Label33.TabIndex = 78231
        Me.Label33.Text = "Valor Total da Requisição"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(532, 594)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(36, 14)
        Me.Label29.TabIndex = 78230
        Me.Label29.Text = "%M.G"
        Me.Label29.Visible = False
        '
        'txtHG
        '
        Me.txtHG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtHG.ArrowColor = System.Drawing.Color.Yellow
        Me.txtHG.ArrowPersonalized = False
        Me.txtHG.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtHG.BackColor = System.Drawing.SystemColors.Window
        Me.txtHG.BorderColor = System.Drawing.Color.Navy
        Me.txtHG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHG.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHG.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtHG.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtHG.Location = New System.Drawing.Point(532, 613)
        Me.txtHG.MaxLength = 888888
        Me.txtHG.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtHG.MEUDecimais = 2
        Me.txtHG.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtHG.MEULostFocusColor = System.Drawing.Color.White
        Me.txtHG.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtHG.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtHG.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtHG.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaReais
        Me.txtHG.Name = "txtHG"
        Me.txtHG.PassaFoco = Nothing
        Me.txtHG.Size = New System.Drawing.Size(73, 25)
        Me.txtHG.SizeHeight = 25
        Me.txtHG.TabIndex = 78229
        Me.txtHG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtHG, "Margem de Lucro Geral desta Operação")
        Me.txtHG.UF = Nothing
        Me.txtHG.Visible = False
        Me.txtHG.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtHG.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtHG.WaterMarkText = "0,00"
        '
        'lblProdutosVenda
        '
        Me.lblProdutosVenda.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProdutosVenda.BackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.BorderSize = 0
        Me.lblProdutosVenda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProdutosVenda.ForeColor = System.Drawing.Color.Gray
        Me.lblProdutosVenda.Image = CType(resources.GetObject("lblProdutosVenda.Image"), System.Drawing.Image)
        Me.lblProdutosVenda.Location = New System.Drawing.Point(106, 179)
        Me.lblProdutosVenda.Name = "lblProdutosVenda"
        Me.lblProdutosVenda.Size = New System.Drawing.Size(840, 277)
        Me.lblProdutosVenda.TabIndex = 78127
        Me.lblProdutosVenda.Text = "Não foi encontrado nenhum registro!"
        Me.lblProdutosVenda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblProdutosVenda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblProdutosVenda.UseVisualStyleBackColor = False
        Me.lblProdutosVenda.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label11.Location = New System.Drawing.Point(3, 81)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(4, 23)
        Me.Label11.TabIndex = 78228
        Me.ToolTip1.SetToolTip(Me.Label11, "Campo de Preenchimento Opcional")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(218, 23)
        Me.Label2.TabIndex = 78137
        Me.Label2.Text = "Produtos da Requisição"
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(527, 85)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(85, 17)
        Me.Label31.TabIndex = 78132
        Me.Label31.Text = "Comprador :"
        '
        'txtCVend
        '
        Me.txtCVend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCVend.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCVend.ArrowPersonalized = False
        Me.txtCVend.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtCVend.BackColor = System.Drawing.Color.Snow
        Me.txtCVend.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCVend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCVend.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCVend.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCVend.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCVend.Location = New System.Drawing.Point(618, 81)
        Me.txtCVend.MaxLength = 888888
        Me.txtCVend.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtCVend.MEUDecimais = 2
        Me.txtCVend.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCVend.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCVend.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCVend.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCVend.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCVend.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Classificacao
        Me.txtCVend.Name = "txtCVend"
        Me.txtCVend.PassaFoco = Nothing
        Me.txtCVend.Size = New System.Drawing.Size(252, 25)
        Me.txtCVend.SizeHeight = 25
        Me.txtCVend.TabIndex = 78129
        Me.txtCVend.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCVend, resources.GetString("txtCVend.ToolTip"))
        Me.txtCVend.UF = Nothing
        Me.txtCVend.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCVend.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtCVend.WaterMarkText = "Defina o Comprador. (Obrigarório)"
        '
        'dtEmissao
        '
        Me.dtEmissao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEmissao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtEmissao.ArrowPersonalized = False
        Me.dtEmissao.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.standard
        Me.dtEmissao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtEmissao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtEmissao.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtEmissao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEmissao.Location = New System.Drawing.Point(944, 81)
        Me.dtEmissao.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtEmissao.MEULostFocusColor = System.Drawing.Color.White
        Me.dtEmissao.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtEmissao.Name = "dtEmissao"
        Me.dtEmissao.Size = New System.Drawing.Size(113, 25)
        Me.dtEmissao.SizeHeight = 25
        Me.dtEmissao.TabIndex = 78130
        Me.ToolTip1.SetToolTip(Me.dtEmissao, resources.GetString("dtEmissao.ToolTip"))
        Me.dtEmissao.Value = New Date(2017, 5, 12, 0, 0, 0, 0)
        Me.dtEmissao.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtEmissao.WaterMarkText = "Opcional"
        '
        'nsGropuConfig
        '
        Me.nsGropuConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nsGropuConfig.BackColor = System.Drawing.Color.White
        Me.nsGropuConfig.BackgroundImage = My.Resources.Resources.parcelamentoBranco32
        Me.nsGropuConfig.Controls.Add(Me.Label6)
        Me.nsGropuConfig.Controls.Add(Me.txtDoc)
        Me.nsGropuConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.nsGropuConfig.ForeColor = System.Drawing.Color.SteelBlue
        Me.nsGropuConfig.Location = New System.Drawing.Point(909, 5)
        Me.nsGropuConfig.Name = "nsGropuConfig"
        Me.nsGropuConfig.Size = New System.Drawing.Size(153, 70)
        Me.nsGropuConfig.TabIndex = 77974
        Me.nsGropuConfig.TabStop = False
        Me.nsGropuConfig.Text = "Código do Documento"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Red
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label6.Location = New System.Drawing.Point(6, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(4, 24)
        Me.Label6.TabIndex = 78301
        Me.ToolTip1.SetToolTip(Me.Label6, "Campo de preenchimento Obrigatório")
        '
        'txtDoc
        '
        Me.txtDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDoc.ArrowPersonalized = False
        Me.txtDoc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtDoc.BackColor = System.Drawing.Color.Snow
        Me.txtDoc.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDoc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDoc.Location = New System.Drawing.Point(15, 41)
        Me.txtDoc.MaxLength = 9
        Me.txtDoc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtDoc.MEUDecimais = 2
        Me.txtDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDoc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDoc.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtDoc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtDoc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Classificacao
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.PassaFoco = Nothing
        Me.txtDoc.Size = New System.Drawing.Size(133, 25)
        Me.txtDoc.SizeHeight = 25
        Me.txtDoc.TabIndex = 77872
        Me.txtDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDoc, "Número do Documento")
        Me.txtDoc.UF = Nothing
        Me.txtDoc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDoc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtDoc.WaterMarkText = "Nº da Requisição"
        '
        'nsGroupPessoa
        '
        Me.nsGroupPessoa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nsGroupPessoa.BackColor = System.Drawing.Color.White
        Me.nsGroupPessoa.Controls.Add(Me.btnCadastroRapido)
        Me.nsGroupPessoa.Controls.Add(Me.SolarUIButtonRodape3)
        Me.nsGroupPessoa.Controls.Add(Me.Label5)
        Me.nsGroupPessoa.Controls.Add(Me.picInfoCliente)
        Me.nsGroupPessoa.Controls.Add(Me.SolarLabel2)
        Me.nsGroupPessoa.Controls.Add(Me.SolarUIButtonRodape2)
        Me.nsGroupPessoa.Controls.Add(Me.picStatus)
        Me.nsGroupPessoa.Controls.Add(Me.picFaturarAcima)
        Me.nsGroupPessoa.Controls.Add(Me.picVIp)
        Me.nsGroupPessoa.Controls.Add(Me.picObsdoCliente)
        Me.nsGroupPessoa.Controls.Add(Me.picFazendaCliente)
        Me.nsGroupPessoa.Controls.Add(Me.picEnderecoCobranca)
        Me.nsGroupPessoa.Controls.Add(Me.txtCClifor)
        Me.nsGroupPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.nsGroupPessoa.ForeColor = System.Drawing.Color.SteelBlue
        Me.nsGroupPessoa.Location = New System.Drawing.Point(409, 2)
        Me.nsGroupPessoa.Name = "nsGroupPessoa"
        Me.nsGroupPessoa.Size = New System.Drawing.Size(494, 73)
        Me.nsGroupPessoa.TabIndex = 77973
        Me.nsGroupPessoa.TabStop = False
        Me.nsGroupPessoa.Text = "Dados do Fornecedor"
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
        Me.btnCadastroRapido.ImageList = Me.ImageList3
        Me.btnCadastroRapido.Location = New System.Drawing.Point(341, 43)
        Me.btnCadastroRapido.Name = "btnCadastroRapido"
        Me.btnCadastroRapido.Size = New System.Drawing.Size(82, 25)
        Me.btnCadastroRapido.TabIndex = 78305
        Me.ToolTip1.SetToolTip(Me.btnCadastroRapido, "Clique aqui para cadastrar de FORMA (Bastante Abreviada um Cliente ou Fornecedor)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Não se esqueça, este cadastro só servirá para uso em módulos que não a" &
        "tendem a parte FISCAL.")
        Me.btnCadastroRapido.UseVisualStyleBackColor = False
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "cadastrorapido.png")
        '
        'SolarUIButtonRodape3
        '
        Me.SolarUIButtonRodape3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape3.AutoSize = True
        Me.SolarUIButtonRodape3.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape3.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape3.Image = My.Resources.Resources.lapisPreto161
        Me.SolarUIButtonRodape3.Location = New System.Drawing.Point(429, 43)
        Me.SolarUIButtonRodape3.Name = "SolarUIButtonRodape3"
        Me.SolarUIButtonRodape3.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape3.TabIndex = 78302
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape3, "Clique para COLOCAR O NOME MANUALMENTE no campo")
        Me.SolarUIButtonRodape3.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Red
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label5.Location = New System.Drawing.Point(6, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(4, 24)
        Me.Label5.TabIndex = 78301
        Me.ToolTip1.SetToolTip(Me.Label5, "Campo de preenchimento Obrigatório")
        '
        'picInfoCliente
        '
        Me.picInfoCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInfoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfoCliente.Image = CType(resources.GetObject("picInfoCliente.Image"), System.Drawing.Image)
        Me.picInfoCliente.Location = New System.Drawing.Point(210, 14)
        Me.picInfoCliente.Name = "picInfoCliente"
        Me.picInfoCliente.Size = New System.Drawing.Size(35, 25)
        Me.picInfoCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInfoCliente.TabIndex = 78071
        Me.picInfoCliente.TabStop = False
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(5, 19)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(139, 19)
        Me.SolarLabel2.TabIndex = 78070
        Me.SolarLabel2.Text = "Escolha o Fornecedor"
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
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(460, 43)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 77993
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'picStatus
        '
        Me.picStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStatus.Image = CType(resources.GetObject("picStatus.Image"), System.Drawing.Image)
        Me.picStatus.Location = New System.Drawing.Point(251, 14)
        Me.picStatus.Name = "picStatus"
        Me.picStatus.Size = New System.Drawing.Size(34, 24)
        Me.picStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStatus.TabIndex = 77877
        Me.picStatus.TabStop = False
        Me.picStatus.Tag = "p"
        '
        'picFaturarAcima
        '
        Me.picFaturarAcima.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFaturarAcima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFaturarAcima.Image = CType(resources.GetObject("picFaturarAcima.Image"), System.Drawing.Image)
        Me.picFaturarAcima.Location = New System.Drawing.Point(291, 14)
        Me.picFaturarAcima.Name = "picFaturarAcima"
        Me.picFaturarAcima.Size = New System.Drawing.Size(34, 24)
        Me.picFaturarAcima.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFaturarAcima.TabIndex = 77876
        Me.picFaturarAcima.TabStop = False
        Me.picFaturarAcima.Tag = "p"
        '
        'picVIp
        '
        Me.picVIp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picVIp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picVIp.Image = CType(resources.GetObject("picVIp.Image"), System.Drawing.Image)
        Me.picVIp.Location = New System.Drawing.Point(331, 14)
        Me.picVIp.Name = "picVIp"
        Me.picVIp.Size = New System.Drawing.Size(34, 24)
        Me.picVIp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picVIp.TabIndex = 77875
        Me.picVIp.TabStop = False
        Me.picVIp.Tag = "p"
        '
        'picObsdoCliente
        '
        Me.picObsdoCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picObsdoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picObsdoCliente.Image = CType(resources.GetObject("picObsdoCliente.Image"), System.Drawing.Image)
        Me.picObsdoCliente.Location = New System.Drawing.Point(371, 14)
        Me.picObsdoCliente.Name = "picObsdoCliente"
        Me.picObsdoCliente.Size = New System.Drawing.Size(34, 24)
        Me.picObsdoCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picObsdoCliente.TabIndex = 77874
        Me.picObsdoCliente.TabStop = False
        Me.picObsdoCliente.Tag = "p"
        '
        'picFazendaCliente
        '
        Me.picFazendaCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFazendaCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFazendaCliente.Image = CType(resources.GetObject("picFazendaCliente.Image"), System.Drawing.Image)
        Me.picFazendaCliente.Location = New System.Drawing.Point(451, 14)
        Me.picFazendaCliente.Name = "picFazendaCliente"
        Me.picFazendaCliente.Size = New System.Drawing.Size(34, 24)
        Me.picFazendaCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFazendaCliente.TabIndex = 77873
        Me.picFazendaCliente.TabStop = False
        Me.picFazendaCliente.Tag = "p"
        '
        'picEnderecoCobranca
        '
        Me.picEnderecoCobranca.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picEnderecoCobranca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEnderecoCobranca.Image = CType(resources.GetObject("picEnderecoCobranca.Image"), System.Drawing.Image)
        Me.picEnderecoCobranca.Location = New System.Drawing.Point(411, 14)
        Me.picEnderecoCobranca.Name = "picEnderecoCobranca"
        Me.picEnderecoCobranca.Size = New System.Drawing.Size(34, 24)
        Me.picEnderecoCobranca.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEnderecoCobranca.TabIndex = 77872
        Me.picEnderecoCobranca.TabStop = False
        Me.picEnderecoCobranca.Tag = "p"
        '
        'txtCClifor
        '
        Me.txtCClifor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtCClifor.BackColor = System.Drawing.Color.Snow
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCClifor.Location = New System.Drawing.Point(16, 43)
        Me.txtCClifor.MaxLength = 888888
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Classificacao
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(319, 25)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 1
        Me.txtCClifor.Tag = "d"
        Me.txtCClifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Você pode alterar o valor padrão deste " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "campo, alterando o valor da chave de configuração = 573" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para o valor que deseja" &
        "r.")
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtCClifor.WaterMarkText = "Obrigatório (ESCOLHA UM FORNECEDOR PARA A REQUISIÇÃO)"
        '
        'ngGroupCOI
        '
        Me.ngGroupCOI.BackColor = System.Drawing.Color.White
        Me.ngGroupCOI.Controls.Add(Me.Label20)
        Me.ngGroupCOI.Controls.Add(Me.SolarLabel1)
        Me.ngGroupCOI.Controls.Add(Me.SolarUIButtonRodape1)
        Me.ngGroupCOI.Controls.Add(Me.cboCOi)
        Me.ngGroupCOI.Controls.Add(Me.picInfoCoi)
        Me.ngGroupCOI.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.ngGroupCOI.ForeColor = System.Drawing.Color.SteelBlue
        Me.ngGroupCOI.Location = New System.Drawing.Point(3, 2)
        Me.ngGroupCOI.Name = "ngGroupCOI"
        Me.ngGroupCOI.Size = New System.Drawing.Size(400, 73)
        Me.ngGroupCOI.TabIndex = 77972
        Me.ngGroupCOI.TabStop = False
        Me.ngGroupCOI.Text = "Tipo de Documento ( Operação Interna )"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Red
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label20.Location = New System.Drawing.Point(8, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(4, 24)
        Me.Label20.TabIndex = 78300
        Me.ToolTip1.SetToolTip(Me.Label20, "Campo de preenchimento Obrigatório")
        '
        'SolarLabel1
        '
        Me.SolarLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(6, 19)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(173, 19)
        Me.SolarLabel1.TabIndex = 78069
        Me.SolarLabel1.Text = "Escolha a operação Interna"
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
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(366, 43)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 77992
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'cboCOi
        '
        Me.cboCOi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCOi.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCOi.ArrowPersonalized = False
        Me.cboCOi.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.cboCOi.BackColor = System.Drawing.Color.Snow
        Me.cboCOi.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCOi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cboCOi.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cboCOi.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCOi.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.cboCOi.Location = New System.Drawing.Point(18, 43)
        Me.cboCOi.MaxLength = 888888
        Me.cboCOi.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.cboCOi.MEUDecimais = 2
        Me.cboCOi.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCOi.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCOi.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.cboCOi.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboCOi.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.cboCOi.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Classificacao
        Me.cboCOi.Name = "cboCOi"
        Me.cboCOi.PassaFoco = Nothing
        Me.cboCOi.Size = New System.Drawing.Size(342, 25)
        Me.cboCOi.SizeHeight = 25
        Me.cboCOi.TabIndex = 0
        Me.cboCOi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.cboCOi, "Você pode alterar o valor padrão deste " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "campo, alterando o valor da chave de configuração = 539" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para o valor que deseja" &
        "r.")
        Me.cboCOi.UF = Nothing
        Me.cboCOi.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cboCOi.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.cboCOi.WaterMarkText = "Obrigatório (Escolha a Operação Interna)"
        '
        'picInfoCoi
        '
        Me.picInfoCoi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfoCoi.Image = CType(resources.GetObject("picInfoCoi.Image"), System.Drawing.Image)
        Me.picInfoCoi.Location = New System.Drawing.Point(359, 16)
        Me.picInfoCoi.Name = "picInfoCoi"
        Me.picInfoCoi.Size = New System.Drawing.Size(35, 25)
        Me.picInfoCoi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInfoCoi.TabIndex = 77870
        Me.picInfoCoi.TabStop = False
        Me.picInfoCoi.Visible = False
        '
        'dgvProdutos
        '
        Me.dgvProdutos.AllowUserToAddRows = False
        Me.dgvProdutos.AllowUserToDeleteRows = False
        Me.dgvProdutos.AllowUserToResizeRows = False
        Me.dgvProdutos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvProdutos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvProdutos.BackgroundColor = System.Drawing.Color.White
        Me.dgvProdutos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvProdutos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgvProdutos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvProdutos.ColumnHeadersHeight = 41
        Me.dgvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CProd, Me.Ref, Me.NProd, Me.UN, Me.qCOM, Me.vUnCom, Me.vDesc, Me.vOutro, Me.vProd, Me.MI, Me.deletar, Me.CProdX, Me.FEDERAIS, Me.CUSTO, Me.LUCRO, Me.CMC, Me.ID, Me.NCM, Me.Tipo, Me.TProd, Me.TServ})
        Me.dgvProdutos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvProdutos.EnableHeadersVisualStyles = False
        Me.dgvProdutos.GridColor = System.Drawing.Color.White
        Me.dgvProdutos.Location = New System.Drawing.Point(3, 112)
        Me.dgvProdutos.MultiSelect = False
        Me.dgvProdutos.Name = "dgvProdutos"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvProdutos.Size = New System.Drawing.Size(1060, 410)
        Me.dgvProdutos.TabIndex = 78128
        '
        'CProd
        '
        Me.CProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProd.DataPropertyName = "CProd"
        DataGridViewCellStyle11.Format = "00000"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.CProd.DefaultCellStyle = DataGridViewCellStyle11
        Me.CProd.HeaderText = "Código"
        Me.CProd.Name = "CProd"
        Me.CProd.Width = 80
        '
        'Ref
        '
        Me.Ref.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ref.DataPropertyName = "Ref"
        Me.Ref.HeaderText = "Referência"
        Me.Ref.Name = "Ref"
        '
        'NProd
        '
        Me.NProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NProd.DataPropertyName = "NProd"
        Me.NProd.HeaderText = "Descrição do Produto"
        Me.NProd.Name = "NProd"
        '
        'UN
        '
        Me.UN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UN.DataPropertyName = "UN"
        Me.UN.HeaderText = "UN"
        Me.UN.Name = "UN"
        Me.UN.ToolTipText = "Unidade de Medida"
        Me.UN.Width = 40
        '
        'qCOM
        '
        Me.qCOM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.qCOM.DataPropertyName = "qCOM"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N4"
        DataGridViewCellStyle12.NullValue = "1,00"
        Me.qCOM.DefaultCellStyle = DataGridViewCellStyle12
        Me.qCOM.HeaderText = "Quantidade"
        Me.qCOM.Name = "qCOM"
        '
        'vUnCom
        '
        Me.vUnCom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vUnCom.DataPropertyName = "vUnCom"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N10"
        DataGridViewCellStyle13.NullValue = "0,00"
        Me.vUnCom.DefaultCellStyle = DataGridViewCellStyle13
        Me.vUnCom.HeaderText = "Valor"
        Me.vUnCom.Name = "vUnCom"
        Me.vUnCom.ToolTipText = "Informar o valor unitário de comercialização do produto"
        Me.vUnCom.Width = 120
        '
        'vDesc
        '
        Me.vDesc.DataPropertyName = "vDesc"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.NullValue = "0,00"
        Me.vDesc.DefaultCellStyle = DataGridViewCellStyle14
        Me.vDesc.HeaderText = "Desconto"
        Me.vDesc.Name = "vDesc"
        Me.vDesc.ToolTipText = "Use o sinal de % para aplicar desconto em Percentual"
        Me.vDesc.Width = 96
        '
        'vOutro
        '
        Me.vOutro.DataPropertyName = "vOutro"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = "0,00"
        Me.vOutro.DefaultCellStyle = DataGridViewCellStyle15
        Me.vOutro.HeaderText = "Acréscimo"
        Me.vOutro.Name = "vOutro"
        Me.vOutro.ToolTipText = "Este campo só aceita valores em REAIS"
        Me.vOutro.Visible = False
        Me.vOutro.Width = 103
        '
        'vProd
        '
        Me.vProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vProd.DataPropertyName = "vProd"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0,00"
        Me.vProd.DefaultCellStyle = DataGridViewCellStyle16
        Me.vProd.HeaderText = "Total"
        Me.vProd.Name = "vProd"
        Me.vProd.ReadOnly = True
        Me.vProd.Width = 120
        '
        'MI
        '
        Me.MI.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MI.DataPropertyName = "MI"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = "0,00"
        Me.MI.DefaultCellStyle = DataGridViewCellStyle17
        Me.MI.HeaderText = "M.I%"
        Me.MI.Name = "MI"
        Me.MI.ReadOnly = True
        Me.MI.Visible = False
        Me.MI.Width = 60
        '
        'deletar
        '
        Me.deletar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.deletar.DefaultCellStyle = DataGridViewCellStyle18
        Me.deletar.HeaderText = "#"
        Me.deletar.Image = CType(resources.GetObject("deletar.Image"), System.Drawing.Image)
        Me.deletar.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.deletar.Name = "deletar"
        Me.deletar.ReadOnly = True
        Me.deletar.ToolTipText = "Deletar Produto Desta Linha"
        Me.deletar.Width = 40
        '
        'CProdX
        '
        Me.CProdX.DataPropertyName = "Cprod"
        Me.CProdX.HeaderText = "CProdX"
        Me.CProdX.Name = "CProdX"
        Me.CProdX.Visible = False
        Me.CProdX.Width = 83
        '
        'FEDERAIS
        '
        Me.FEDERAIS.DataPropertyName = "FEDERAIS"
        DataGridViewCellStyle19.Format = "n2"
        DataGridViewCellStyle19.NullValue = "0,00"
        Me.FEDERAIS.DefaultCellStyle = DataGridViewCellStyle19
        Me.FEDERAIS.HeaderText = "FEDERAIS"
        Me.FEDERAIS.Name = "FEDERAIS"
        Me.FEDERAIS.Visible = False
        Me.FEDERAIS.Width = 99
        '
        'CUSTO
        '
        Me.CUSTO.DataPropertyName = "CUSTO"
        DataGridViewCellStyle20.Format = "n2"
        DataGridViewCellStyle20.NullValue = "0,00"
        Me.CUSTO.DefaultCellStyle = DataGridViewCellStyle20
        Me.CUSTO.HeaderText = "CUSTO"
        Me.CUSTO.Name = "CUSTO"
        Me.CUSTO.Visible = False
        Me.CUSTO.Width = 79
        '
        'LUCRO
        '
        Me.LUCRO.DataPropertyName = "LUCRO"
        DataGridViewCellStyle21.Format = "n2"
        DataGridViewCellStyle21.NullValue = "0,00"
        Me.LUCRO.DefaultCellStyle = DataGridViewCellStyle21
        Me.LUCRO.HeaderText = "LUCRO"
        Me.LUCRO.Name = "LUCRO"
        Me.LUCRO.Visible = False
        Me.LUCRO.Width = 80
        '
        'CMC
        '
        Me.CMC.DataPropertyName = "CMC"
        Me.CMC.HeaderText = "CMC"
        Me.CMC.Name = "CMC"
        Me.CMC.Visible = False
        Me.CMC.Width = 65
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Visible = False
        Me.ID.Width = 49
        '
        'NCM
        '
        Me.NCM.DataPropertyName = "NCM"
        Me.NCM.HeaderText = "NCM"
        Me.NCM.Name = "NCM"
        Me.NCM.Visible = False
        Me.NCM.Width = 67
        '
        'Tipo
        '
        Me.Tipo.DataPropertyName = "Tipo"
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.Visible = False
        Me.Tipo.Width = 64
        '
        'TProd
        '
        Me.TProd.DataPropertyName = "TProd"
        Me.TProd.HeaderText = "TProd"
        Me.TProd.Name = "TProd"
        Me.TProd.Visible = False
        Me.TProd.Width = 73
        '
        'TServ
        '
        Me.TServ.DataPropertyName = "TServ"
        Me.TServ.HeaderText = "TServ"
        Me.TServ.Name = "TServ"
        Me.TServ.Visible = False
        Me.TServ.Width = 70
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape5})
        Me.ShapeContainer2.Size = New System.Drawing.Size(1067, 641)
        Me.ShapeContainer2.TabIndex = 78136
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -49
        Me.LineShape2.X2 = 1126
        Me.LineShape2.Y1 = 107
        Me.LineShape2.Y2 = 107
        '
        'LineShape5
        '
        Me.LineShape5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = -53
        Me.LineShape5.X2 = 1122
        Me.LineShape5.Y1 = 79
        Me.LineShape5.Y2 = 79
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(876, 85)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 17)
        Me.Label30.TabIndex = 78131
        Me.Label30.Text = "Emissão : "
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
        Me.btnNovo.Location = New System.Drawing.Point(6, 654)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 77954
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1065, 684)
        Me.ShapeContainer1.TabIndex = 77963
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 636
        Me.LineShape3.X2 = 636
        Me.LineShape3.Y1 = 654
        Me.LineShape3.Y2 = 679
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -5
        Me.LineShape1.X2 = 1071
        Me.LineShape1.Y1 = 644
        Me.LineShape1.Y2 = 644
        '
        'TabRelacao
        '
        Me.TabRelacao.BackColor = System.Drawing.Color.White
        Me.TabRelacao.Controls.Add(Me.lblMensagemProdutos2)
        Me.TabRelacao.Controls.Add(Me.dgvProdutos2)
        Me.TabRelacao.Controls.Add(Me.dgNFProcessos)
        Me.TabRelacao.Controls.Add(Me.lblRegistros)
        Me.TabRelacao.Controls.Add(Me.txtCanceladas)
        Me.TabRelacao.Controls.Add(Me.Label7)
        Me.TabRelacao.Controls.Add(Me.Label8)
        Me.TabRelacao.Controls.Add(Me.txtTotalPeriodo)
        Me.TabRelacao.Controls.Add(Me.ShapeContainer3)
        Me.TabRelacao.Controls.Add(Me.SolarPanel8)
        Me.TabRelacao.Controls.Add(Me.lblMensagemProcessos)
        Me.TabRelacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabRelacao.ImageIndex = 0
        Me.TabRelacao.Location = New System.Drawing.Point(54, 4)
        Me.TabRelacao.Name = "TabRelacao"
        Me.TabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRelacao.Size = New System.Drawing.Size(1071, 690)
        Me.TabRelacao.TabIndex = 1
        Me.TabRelacao.Text = "Relação de Requisições"
        '
        'lblMensagemProdutos2
        '
        Me.lblMensagemProdutos2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemProdutos2.BackColor = System.Drawing.Color.White
        Me.lblMensagemProdutos2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemProdutos2.FlatAppearance.BorderSize = 0
        Me.lblMensagemProdutos2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemProdutos2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemProdutos2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemProdutos2.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemProdutos2.Image = CType(resources.GetObject("lblMensagemProdutos2.Image"), System.Drawing.Image)
        Me.lblMensagemProdutos2.Location = New System.Drawing.Point(119, 458)
        Me.lblMensagemProdutos2.Name = "lblMensagemProdutos2"
        Me.lblMensagemProdutos2.Size = New System.Drawing.Size(827, 115)
        Me.lblMensagemProdutos2.TabIndex = 78204
        Me.lblMensagemProdutos2.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemProdutos2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemProdutos2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemProdutos2.UseVisualStyleBackColor = False
        Me.lblMensagemProdutos2.Visible = False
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
        Me.dgvProdutos2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvProdutos2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgvProdutos2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvProdutos2.ColumnHeadersHeight = 41
        Me.dgvProdutos2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CProd2, Me.Ref2, Me.NProd2, Me.UN2, Me.qCOM2, Me.vUnCom2, Me.vProd2, Me.MI2})
        Me.dgvProdutos2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvProdutos2.EnableHeadersVisualStyles = False
        Me.dgvProdutos2.GridColor = System.Drawing.Color.White
        Me.dgvProdutos2.Location = New System.Drawing.Point(3, 361)
        Me.dgvProdutos2.MultiSelect = False
        Me.dgvProdutos2.Name = "dgvProdutos2"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos2.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dgvProdutos2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvProdutos2.Size = New System.Drawing.Size(1052, 285)
        Me.dgvProdutos2.TabIndex = 78205
        '
        'CProd2
        '
        Me.CProd2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProd2.DataPropertyName = "CProd"
        DataGridViewCellStyle24.Format = "00000"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.CProd2.DefaultCellStyle = DataGridViewCellStyle24
        Me.CProd2.HeaderText = "Código"
        Me.CProd2.Name = "CProd2"
        Me.CProd2.Width = 80
        '
        'Ref2
        '
        Me.Ref2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ref2.DataPropertyName = "Ref"
        Me.Ref2.HeaderText = "Referência"
        Me.Ref2.Name = "Ref2"
        '
        'NProd2
        '
        Me.NProd2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NProd2.DataPropertyName = "NProd"
        Me.NProd2.HeaderText = "Descrição do Produto"
        Me.NProd2.Name = "NProd2"
        '
        'UN2
        '
        Me.UN2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UN2.DataPropertyName = "UN"
        Me.UN2.HeaderText = "UN"
        Me.UN2.Name = "UN2"
        Me.UN2.ToolTipText = "Unidade de Medida"
        Me.UN2.Visible = False
        Me.UN2.Width = 40
        '
        'qCOM2
        '
        Me.qCOM2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.qCOM2.DataPropertyName = "Quant"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N4"
        DataGridViewCellStyle25.NullValue = "1,00"
        Me.qCOM2.DefaultCellStyle = DataGridViewCellStyle25
        Me.qCOM2.HeaderText = "Quantidade"
        Me.qCOM2.Name = "qCOM2"
        '
        'vUnCom2
        '
        Me.vUnCom2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vUnCom2.DataPropertyName = "vUn1"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "N10"
        DataGridViewCellStyle26.NullValue = "0,00"
        Me.vUnCom2.DefaultCellStyle = DataGridViewCellStyle26
        Me.vUnCom2.HeaderText = "Valor"
        Me.vUnCom2.Name = "vUnCom2"
        Me.vUnCom2.ToolTipText = "Informar o valor unitário de comercialização do produto"
        Me.vUnCom2.Width = 120
        '
        'vProd2
        '
        Me.vProd2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vProd2.DataPropertyName = "vTot"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.NullValue = "0,00"
        Me.vProd2.DefaultCellStyle = DataGridViewCellStyle27
        Me.vProd2.HeaderText = "Total"
        Me.vProd2.Name = "vProd2"
        Me.vProd2.ReadOnly = True
        Me.vProd2.Width = 120
        '
        'MI2
        '
        Me.MI2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MI2.DataPropertyName = "MI"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = "0,00"
        Me.MI2.DefaultCellStyle = DataGridViewCellStyle28
        Me.MI2.HeaderText = "M.I%"
        Me.MI2.Name = "MI2"
        Me.MI2.ReadOnly = True
        Me.MI2.Visible = False
        Me.MI2.Width = 60
        '
        'dgNFProcessos
        '
        Me.dgNFProcessos.AllowUserToAddRows = False
        Me.dgNFProcessos.AllowUserToDeleteRows = False
        Me.dgNFProcessos.AllowUserToResizeRows = False
        Me.dgNFProcessos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgNFProcessos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgNFProcessos.BackgroundColor = System.Drawing.Color.White
        Me.dgNFProcessos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgNFProcessos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgNFProcessos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.dgNFProcessos.ColumnHeadersHeight = 41
        Me.dgNFProcessos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StatusNFeIMG, Me.Transmitir, Me.VerSituacao, Me.Doc1, Me.DataGridViewTextBoxColumn3, Me.CClifor1, Me.NClifor1, Me.DocNFe, Me.StatusNFe, Me.CaminProt, Me.NProt, Me.VDoc1})
        Me.dgNFProcessos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgNFProcessos.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgNFProcessos.EnableHeadersVisualStyles = False
        Me.dgNFProcessos.GridColor = System.Drawing.Color.White
        Me.dgNFProcessos.Location = New System.Drawing.Point(2, 102)
        Me.dgNFProcessos.MultiSelect = False
        Me.dgNFProcessos.Name = "dgNFProcessos"
        Me.dgNFProcessos.ReadOnly = True
        Me.dgNFProcessos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgNFProcessos.RowHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.dgNFProcessos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgNFProcessos.Size = New System.Drawing.Size(1053, 253)
        Me.dgNFProcessos.TabIndex = 78200
        '
        'StatusNFeIMG
        '
        Me.StatusNFeIMG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.StatusNFeIMG.DataPropertyName = "StatusNFeIMG"
        Me.StatusNFeIMG.HeaderText = "#"
        Me.StatusNFeIMG.Image = CType(resources.GetObject("StatusNFeIMG.Image"), System.Drawing.Image)
        Me.StatusNFeIMG.Name = "StatusNFeIMG"
        Me.StatusNFeIMG.ReadOnly = True
        Me.StatusNFeIMG.ToolTipText = "Posição da NF no Sistema"
        Me.StatusNFeIMG.Visible = False
        Me.StatusNFeIMG.Width = 24
        '
        'Transmitir
        '
        Me.Transmitir.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Transmitir.DataPropertyName = "Transmitir"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.Color.Black
        Me.Transmitir.DefaultCellStyle = DataGridViewCellStyle32
        Me.Transmitir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Transmitir.HeaderText = "#"
        Me.Transmitir.Name = "Transmitir"
        Me.Transmitir.ReadOnly = True
        Me.Transmitir.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Transmitir.Text = "Transmitir"
        Me.Transmitir.ToolTipText = "Transmitir NF"
        Me.Transmitir.UseColumnTextForButtonValue = True
        Me.Transmitir.Visible = False
        Me.Transmitir.Width = 90
        '
        'VerSituacao
        '
        Me.VerSituacao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VerSituacao.DataPropertyName = "VerSituacao"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.Color.Black
        Me.VerSituacao.DefaultCellStyle = DataGridViewCellStyle33
        Me.VerSituacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.VerSituacao.HeaderText = "#"
        Me.VerSituacao.Name = "VerSituacao"
        Me.VerSituacao.ReadOnly = True
        Me.VerSituacao.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VerSituacao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.VerSituacao.Text = "Situação NF"
        Me.VerSituacao.ToolTipText = "Ver Status da NF"
        Me.VerSituacao.UseColumnTextForButtonValue = True
        Me.VerSituacao.Visible = False
        Me.VerSituacao.Width = 90
        '
        'Doc1
        '
        Me.Doc1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc1.DataPropertyName = "Doc"
        Me.Doc1.HeaderText = "Documento"
        Me.Doc1.Name = "Doc1"
        Me.Doc1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "DEmis"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Emissão"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'CClifor1
        '
        Me.CClifor1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CClifor1.DataPropertyName = "CClifor"
        Me.CClifor1.HeaderText = "Código"
        Me.CClifor1.Name = "CClifor1"
        Me.CClifor1.ReadOnly = True
        Me.CClifor1.Width = 60
        '
        'NClifor1
        '
        Me.NClifor1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NClifor1.DataPropertyName = "NClifor"
        Me.NClifor1.HeaderText = "Nome da Pessoa"
        Me.NClifor1.Name = "NClifor1"
        Me.NClifor1.ReadOnly = True
        '
        'DocNFe
        '
        Me.DocNFe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DocNFe.DataPropertyName = "CHVNFE"
        Me.DocNFe.HeaderText = "Chave"
        Me.DocNFe.Name = "DocNFe"
        Me.DocNFe.ReadOnly = True
        Me.DocNFe.Visible = False
        '
        'StatusNFe
        '
        Me.StatusNFe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.StatusNFe.DataPropertyName = "StatusNFe"
        Me.StatusNFe.HeaderText = "Situação"
        Me.StatusNFe.Name = "StatusNFe"
        Me.StatusNFe.ReadOnly = True
        Me.StatusNFe.Visible = False
        '
        'CaminProt
        '
        Me.CaminProt.DataPropertyName = "CaminProt"
        Me.CaminProt.HeaderText = "CaminProt"
        Me.CaminProt.Name = "CaminProt"
        Me.CaminProt.ReadOnly = True
        Me.CaminProt.Visible = False
        Me.CaminProt.Width = 103
        '
        'NProt
        '
        Me.NProt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NProt.DataPropertyName = "NProt"
        Me.NProt.HeaderText = "Protocolo"
        Me.NProt.Name = "NProt"
        Me.NProt.ReadOnly = True
        Me.NProt.Visible = False
        Me.NProt.Width = 110
        '
        'VDoc1
        '
        Me.VDoc1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VDoc1.DataPropertyName = "VDoc"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "N2"
        Me.VDoc1.DefaultCellStyle = DataGridViewCellStyle34
        Me.VDoc1.HeaderText = "Valor"
        Me.VDoc1.Name = "VDoc1"
        Me.VDoc1.ReadOnly = True
        Me.VDoc1.Width = 120
        '
        'lblRegistros
        '
        Me.lblRegistros.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRegistros.BackColor = System.Drawing.Color.White
        Me.lblRegistros.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblRegistros.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblRegistros.Location = New System.Drawing.Point(6, 659)
        Me.lblRegistros.Name = "lblRegistros"
        Me.lblRegistros.Size = New System.Drawing.Size(421, 23)
        Me.lblRegistros.TabIndex = 78197
        Me.lblRegistros.Text = "Registros Encontrados : 0 "
        '
        'txtCanceladas
        '
        Me.txtCanceladas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCanceladas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCanceladas.ArrowPersonalized = False
        Me.txtCanceladas.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtCanceladas.BackColor = System.Drawing.SystemColors.Window
        Me.txtCanceladas.BorderColor = System.Drawing.Color.Red
        Me.txtCanceladas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCanceladas.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCanceladas.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtCanceladas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCanceladas.Location = New System.Drawing.Point(724, 659)
        Me.txtCanceladas.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtCanceladas.MEUDecimais = 2
        Me.txtCanceladas.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCanceladas.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCanceladas.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCanceladas.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCanceladas.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCanceladas.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaInteiros
        Me.txtCanceladas.Name = "txtCanceladas"
        Me.txtCanceladas.PassaFoco = Nothing
        Me.txtCanceladas.Size = New System.Drawing.Size(113, 27)
        Me.txtCanceladas.SizeHeight = 25
        Me.txtCanceladas.TabIndex = 78199
        Me.txtCanceladas.Text = "0,00"
        Me.txtCanceladas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCanceladas, "Soma TOTAL da coluna VALOR (CANCELADAS).")
        Me.txtCanceladas.UF = Nothing
        Me.txtCanceladas.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCanceladas.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtCanceladas.WaterMarkText = "0,00"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(627, 662)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 20)
        Me.Label7.TabIndex = 78198
        Me.Label7.Text = "Canceladas :"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label8.Location = New System.Drawing.Point(843, 662)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 20)
        Me.Label8.TabIndex = 78195
        Me.Label8.Text = "Total Geral :"
        '
        'txtTotalPeriodo
        '
        Me.txtTotalPeriodo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalPeriodo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotalPeriodo.ArrowPersonalized = False
        Me.txtTotalPeriodo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtTotalPeriodo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalPeriodo.BorderColor = System.Drawing.Color.MediumSeaGreen
        Me.txtTotalPeriodo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalPeriodo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtTotalPeriodo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtTotalPeriodo.ForeColor = System.Drawing.Color.Green
        Me.txtTotalPeriodo.Location = New System.Drawing.Point(936, 659)
        Me.txtTotalPeriodo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        Me.txtTotalPeriodo.MEUDecimais = 2
        Me.txtTotalPeriodo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotalPeriodo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotalPeriodo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTotalPeriodo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtTotalPeriodo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtTotalPeriodo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaInteiros
        Me.txtTotalPeriodo.Name = "txtTotalPeriodo"
        Me.txtTotalPeriodo.PassaFoco = Nothing
        Me.txtTotalPeriodo.Size = New System.Drawing.Size(113, 27)
        Me.txtTotalPeriodo.SizeHeight = 25
        Me.txtTotalPeriodo.TabIndex = 78196
        Me.txtTotalPeriodo.Text = "0,00"
        Me.txtTotalPeriodo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalPeriodo, "Soma TOTAL da coluna VALOR.")
        Me.txtTotalPeriodo.UF = Nothing
        Me.txtTotalPeriodo.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotalPeriodo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtTotalPeriodo.WaterMarkText = "0,00"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 93)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape6, Me.LineShape4})
        Me.ShapeContainer3.Size = New System.Drawing.Size(1065, 594)
        Me.ShapeContainer3.TabIndex = 78191
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape6
        '
        Me.LineShape6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape6.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = -54
        Me.LineShape6.X2 = 1120
        Me.LineShape6.Y1 = 556
        Me.LineShape6.Y2 = 556
        '
        'LineShape4
        '
        Me.LineShape4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = -54
        Me.LineShape4.X2 = 1120
        Me.LineShape4.Y1 = 94
        Me.LineShape4.Y2 = 94
        '
        'SolarPanel8
        '
        Me.SolarPanel8.BackColor = System.Drawing.Color.White
        Me.SolarPanel8.Controls.Add(Me.Button9)
        Me.SolarPanel8.Controls.Add(Me.optCOI)
        Me.SolarPanel8.Controls.Add(Me.SolarSeparator1)
        Me.SolarPanel8.Controls.Add(Me.SolarSeparator4)
        Me.SolarPanel8.Controls.Add(Me.optNCli)
        Me.SolarPanel8.Controls.Add(Me.optCCli)
        Me.SolarPanel8.Controls.Add(Me.SolarPanel5)
        Me.SolarPanel8.Controls.Add(Me.txtNVend_)
        Me.SolarPanel8.Controls.Add(Me.txtParametro1)
        Me.SolarPanel8.Controls.Add(Me.dtFim1)
        Me.SolarPanel8.Controls.Add(Me.dtInicio1)
        Me.SolarPanel8.Controls.Add(Me.Label48)
        Me.SolarPanel8.Controls.Add(Me.PictureBox4)
        Me.SolarPanel8.Controls.Add(Me.optDoc)
        Me.SolarPanel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarPanel8.Location = New System.Drawing.Point(3, 3)
        Me.SolarPanel8.Name = "SolarPanel8"
        Me.SolarPanel8.Size = New System.Drawing.Size(1065, 90)
        Me.SolarPanel8.TabIndex = 78190
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(223, 25)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(46, 61)
        Me.Button9.TabIndex = 78298
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button9, "Atualizar Consulta")
        Me.Button9.UseVisualStyleBackColor = False
        '
        'optCOI
        '
        Me.optCOI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optCOI.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCOI.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCOI.Location = New System.Drawing.Point(423, 63)
        Me.optCOI.Name = "optCOI"
        Me.optCOI.Size = New System.Drawing.Size(120, 23)
        Me.optCOI.TabIndex = 78134
        Me.optCOI.Text = "Operação Interna"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Arial", 55.0!)
        Me.SolarSeparator1.Location = New System.Drawing.Point(547, 3)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 84)
        Me.SolarSeparator1.TabIndex = 78133
        '
        'SolarSeparator4
        '
        Me.SolarSeparator4.AutoSize = True
        Me.SolarSeparator4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator4.Font = New System.Drawing.Font("Arial", 55.0!)
        Me.SolarSeparator4.Location = New System.Drawing.Point(286, 3)
        Me.SolarSeparator4.Name = "SolarSeparator4"
        Me.SolarSeparator4.Size = New System.Drawing.Size(2, 84)
        Me.SolarSeparator4.TabIndex = 78132
        '
        'optNCli
        '
        Me.optNCli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNCli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNCli.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNCli.Location = New System.Drawing.Point(315, 3)
        Me.optNCli.Name = "optNCli"
        Me.optNCli.Size = New System.Drawing.Size(118, 23)
        Me.optNCli.TabIndex = 78130
        Me.optNCli.Text = "Valor"
        '
        'optCCli
        '
        Me.optCCli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optCCli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCCli.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCCli.Location = New System.Drawing.Point(315, 32)
        Me.optCCli.Name = "optCCli"
        Me.optCCli.Size = New System.Drawing.Size(124, 23)
        Me.optCCli.TabIndex = 78129
        Me.optCCli.Text = "Nome da Pessoa"
        '
        'SolarPanel5
        '
        Me.SolarPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel5.BackColor = System.Drawing.Color.White
        Me.SolarPanel5.Controls.Add(Me.optNVend)
        Me.SolarPanel5.Controls.Add(Me.chkCancel)
        Me.SolarPanel5.Controls.Add(Me.optNVendN)
        Me.SolarPanel5.Location = New System.Drawing.Point(709, 6)
        Me.SolarPanel5.Name = "SolarPanel5"
        Me.SolarPanel5.Size = New System.Drawing.Size(348, 31)
        Me.SolarPanel5.TabIndex = 78128
        '
        'optNVend
        '
        Me.optNVend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNVend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNVend.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNVend.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNVend.Location = New System.Drawing.Point(25, 7)
        Me.optNVend.Name = "optNVend"
        Me.optNVend.Size = New System.Drawing.Size(162, 24)
        Me.optNVend.TabIndex = 16
        Me.optNVend.Text = "Somente do Vendedor.."
        '
        'chkCancel
        '
        Me.chkCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkCancel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCancel.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkCancel.Location = New System.Drawing.Point(196, 7)
        Me.chkCancel.Name = "chkCancel"
        Me.chkCancel.Size = New System.Drawing.Size(146, 24)
        Me.chkCancel.TabIndex = 19
        Me.chkCancel.Text = "Mostrar Cancelados  ?"
        '
        'optNVendN
        '
        Me.optNVendN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNVendN.Checked = True
        Me.optNVendN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNVendN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNVendN.Location = New System.Drawing.Point(3, 7)
        Me.optNVendN.Name = "optNVendN"
        Me.optNVendN.Size = New System.Drawing.Size(18, 24)
        Me.optNVendN.TabIndex = 17
        Me.optNVendN.TabStop = True
        Me.ToolTip1.SetToolTip(Me.optNVendN, "Anula filtro de buscar apenas pelo vendedor")
        '
        'txtNVend_
        '
        Me.txtNVend_.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNVend_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNVend_.ArrowPersonalized = False
        Me.txtNVend_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtNVend_.BackColor = System.Drawing.SystemColors.Window
        Me.txtNVend_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNVend_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNVend_.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtNVend_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtNVend_.Location = New System.Drawing.Point(904, 56)
        Me.txtNVend_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtNVend_.MEUDecimais = 2
        Me.txtNVend_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNVend_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNVend_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNVend_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNVend_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtNVend_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaInteiros
        Me.txtNVend_.Name = "txtNVend_"
        Me.txtNVend_.PassaFoco = Nothing
        Me.txtNVend_.Size = New System.Drawing.Size(155, 27)
        Me.txtNVend_.SizeHeight = 25
        Me.txtNVend_.TabIndex = 78127
        Me.txtNVend_.UF = Nothing
        Me.txtNVend_.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNVend_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtNVend_.WaterMarkText = "Nome do Vendedor"
        '
        'txtParametro1
        '
        Me.txtParametro1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro1.ArrowPersonalized = False
        Me.txtParametro1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.standard
        Me.txtParametro1.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtParametro1.Location = New System.Drawing.Point(555, 56)
        Me.txtParametro1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtParametro1.MEUDecimais = 2
        Me.txtParametro1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro1.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtParametro1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextaInteiros
        Me.txtParametro1.Name = "txtParametro1"
        Me.txtParametro1.PassaFoco = Nothing
        Me.txtParametro1.Size = New System.Drawing.Size(344, 27)
        Me.txtParametro1.SizeHeight = 25
        Me.txtParametro1.TabIndex = 78002
        Me.txtParametro1.UF = Nothing
        Me.txtParametro1.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Isento
        Me.txtParametro1.WaterMarkText = "Digite o parâmetro para busca"
        '
        'dtFim1
        '
        Me.dtFim1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim1.ArrowPersonalized = False
        Me.dtFim1.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.standard
        Me.dtFim1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim1.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFim1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim1.Location = New System.Drawing.Point(104, 60)
        Me.dtFim1.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim1.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim1.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim1.Name = "dtFim1"
        Me.dtFim1.Size = New System.Drawing.Size(117, 25)
        Me.dtFim1.SizeHeight = 25
        Me.dtFim1.TabIndex = 77998
        Me.dtFim1.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim1.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim1.WaterMarkText = "Opcional"
        '
        'dtInicio1
        '
        Me.dtInicio1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio1.ArrowPersonalized = False
        Me.dtInicio1.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.standard
        Me.dtInicio1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio1.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtInicio1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio1.Location = New System.Drawing.Point(104, 25)
        Me.dtInicio1.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio1.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio1.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio1.Name = "dtInicio1"
        Me.dtInicio1.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio1.SizeHeight = 25
        Me.dtInicio1.TabIndex = 77997
        Me.dtInicio1.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio1.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio1.WaterMarkText = "Opcional"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label48.Location = New System.Drawing.Point(101, 6)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(98, 20)
        Me.Label48.TabIndex = 77999
        Me.Label48.Text = "Emitida entre"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(96, 84)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 21
        Me.PictureBox4.TabStop = False
        '
        'optDoc
        '
        Me.optDoc.Checked = True
        Me.optDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDoc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDoc.Location = New System.Drawing.Point(315, 63)
        Me.optDoc.Name = "optDoc"
        Me.optDoc.Size = New System.Drawing.Size(100, 23)
        Me.optDoc.TabIndex = 78131
        Me.optDoc.TabStop = True
        Me.optDoc.Text = "Documento"
        '
        'lblMensagemProcessos
        '
        Me.lblMensagemProcessos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemProcessos.BackColor = System.Drawing.Color.White
        Me.lblMensagemProcessos.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemProcessos.FlatAppearance.BorderSize = 0
        Me.lblMensagemProcessos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemProcessos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemProcessos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemProcessos.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemProcessos.Image = CType(resources.GetObject("lblMensagemProcessos.Image"), System.Drawing.Image)
        Me.lblMensagemProcessos.Location = New System.Drawing.Point(60, 187)
        Me.lblMensagemProcessos.Name = "lblMensagemProcessos"
        Me.lblMensagemProcessos.Size = New System.Drawing.Size(943, 117)
        Me.lblMensagemProcessos.TabIndex = 78201
        Me.lblMensagemProcessos.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemProcessos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemProcessos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemProcessos.UseVisualStyleBackColor = False
        Me.lblMensagemProcessos.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "pedidodeVendas32Azul.png")
        Me.ImageList1.Images.SetKeyName(1, "pedidodeVendas32AzulDados.png")
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(697, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 13)
        Me.Label9.TabIndex = 78109
        Me.Label9.Text = "F3-Ver Produtos"
        Me.ToolTip1.SetToolTip(Me.Label9, "Abre uma janela de pesquisa rápida de produtos.")
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 10000
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.Pb)
        Me.SolarPanel1.Controls.Add(Me.Label9)
        Me.SolarPanel1.Controls.Add(Me.Label53)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Controls.Add(Me.cboCCusto)
        Me.SolarPanel1.Controls.Add(Me.Label1)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 740)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1137, 28)
        Me.SolarPanel1.TabIndex = 78184
        '
        'Pb
        '
        Me.Pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Pb.Location = New System.Drawing.Point(284, 1)
        Me.Pb.Name = "Pb"
        Me.Pb.OverlayTextColor = System.Drawing.Color.Black
        Me.Pb.Percentage = 0R
        Me.Pb.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pb.Size = New System.Drawing.Size(394, 24)
        Me.Pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pb.TabIndex = 78110
        Me.Pb.TextColor = System.Drawing.Color.DimGray
        Me.Pb.Visible = False
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label53.ForeColor = System.Drawing.Color.Navy
        Me.Label53.Location = New System.Drawing.Point(1029, 8)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(0, 14)
        Me.Label53.TabIndex = 78108
        Me.Label53.Visible = False
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(786, 7)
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
        'cboCCusto
        '
        Me.cboCCusto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCCusto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCCusto.ArrowPersonalized = False
        Me.cboCCusto.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.standard
        Me.cboCCusto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCCusto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCCusto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCCusto.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboCCusto.FormattingEnabled = True
        Me.cboCCusto.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCCusto.ItemHeight = 17
        Me.cboCCusto.Location = New System.Drawing.Point(1048, 3)
        Me.cboCCusto.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueado
        Me.cboCCusto.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCCusto.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCCusto.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboCCusto.MEUWatermark = "Opcional"
        Me.cboCCusto.Name = "cboCCusto"
        Me.cboCCusto.PassaFoco = Nothing
        Me.cboCCusto.Size = New System.Drawing.Size(207, 25)
        Me.cboCCusto.SizeHeight = 25
        Me.cboCCusto.TabIndex = 78133
        Me.cboCCusto.Visible = False
        Me.cboCCusto.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCCusto.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Habilitado
        Me.cboCCusto.WaterMarkText = "Opcional"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(921, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 17)
        Me.Label1.TabIndex = 78135
        Me.Label1.Text = "Centro de Custos :"
        Me.Label1.Visible = False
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1137, 42)
        Me.SolarBarraMenu.TabIndex = 78183
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(460, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Requisição de Compras"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1080, 9)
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
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco1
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
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco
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
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewImageColumn1.DefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.ToolTipText = "Deletar Produto Desta Linha"
        Me.DataGridViewImageColumn1.Width = 40
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewImageColumn2.DataPropertyName = "StatusNFeIMG"
        Me.DataGridViewImageColumn2.HeaderText = "#"
        Me.DataGridViewImageColumn2.Image = CType(resources.GetObject("DataGridViewImageColumn2.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.ToolTipText = "Posição da NF no Sistema"
        Me.DataGridViewImageColumn2.Visible = False
        '
        'FrmRequisicao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1137, 768)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1124, 718)
        Me.Name = "FrmRequisicao"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Requisição"
        Me.TabControl1.ResumeLayout(False)
        Me.TabDados.ResumeLayout(False)
        Me.TabDados.PerformLayout()
        Me.pnDados.ResumeLayout(False)
        Me.pnDados.PerformLayout()
        Me.nsGropuConfig.ResumeLayout(False)
        Me.nsGropuConfig.PerformLayout()
        Me.nsGroupPessoa.ResumeLayout(False)
        Me.nsGroupPessoa.PerformLayout()
        CType(Me.picInfoCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFaturarAcima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVIp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picObsdoCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFazendaCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnderecoCobranca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ngGroupCOI.ResumeLayout(False)
        Me.ngGroupCOI.PerformLayout()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabRelacao.ResumeLayout(False)
        Me.TabRelacao.PerformLayout()
        CType(Me.dgvProdutos2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgNFProcessos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel8.ResumeLayout(False)
        Me.SolarPanel8.PerformLayout()
        Me.SolarPanel5.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
