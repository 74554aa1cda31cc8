<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGrupoSubGrupoSecao
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGrupoSubGrupoSecao))
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.tabGSS = New System.Windows.Forms.TabControl()
        Me.TabRelacao = New System.Windows.Forms.TabPage()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.lblMensagemP = New System.Windows.Forms.Button()
        Me.NsLabel2 = New System.Windows.Forms.Label()
        Me.lstProdutos = New System.Windows.Forms.ListBox()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblSecao = New System.Windows.Forms.Label()
        Me.lblSubGrupo = New System.Windows.Forms.Label()
        Me.SolarSeparator3 = New Solar.Core.SolarSeparator()
        Me.SolarSeparator2 = New Solar.Core.SolarSeparator()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.lblGrupo = New System.Windows.Forms.Label()
        Me.chkSecao = New System.Windows.Forms.CheckBox()
        Me.chkSubGrupo = New System.Windows.Forms.CheckBox()
        Me.chkGrupo = New System.Windows.Forms.CheckBox()
        Me.MetroLabel2 = New Solar.Core.SolarLabel()
        Me.cboTipo = New Solar.Core.SolarComboBox_()
        Me.optNCoi = New System.Windows.Forms.RadioButton()
        Me.optCCoi = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabCadastro = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.cboTipo2 = New Solar.Core.SolarComboBox_()
        Me.txtNome = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.lblRotulo = New Solar.Core.SolarLabel()
        Me.lblCGSS = New Solar.Core.SolarLabel()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.backProdutos = New System.ComponentModel.BackgroundWorker()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.tabGSS.SuspendLayout()
        Me.TabRelacao.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCadastro.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.SuspendLayout()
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1085, 42)
        Me.SolarBarraMenu.TabIndex = 77946
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(404, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Grupo / SubGrupo e Seção"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1028, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.gssBranco128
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
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 604)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1085, 28)
        Me.SolarPanel1.TabIndex = 77947
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(734, 7)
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
        'tabGSS
        '
        Me.tabGSS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabGSS.Controls.Add(Me.TabRelacao)
        Me.tabGSS.Controls.Add(Me.TabCadastro)
        Me.tabGSS.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabGSS.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabGSS.Location = New System.Drawing.Point(0, 43)
        Me.tabGSS.Name = "tabGSS"
        Me.tabGSS.Padding = New System.Drawing.Point(24, 5)
        Me.tabGSS.SelectedIndex = 0
        Me.tabGSS.Size = New System.Drawing.Size(1085, 521)
        Me.tabGSS.TabIndex = 77948
        '
        'TabRelacao
        '
        Me.TabRelacao.Controls.Add(Me.lblResult)
        Me.TabRelacao.Controls.Add(Me.lblMensagemP)
        Me.TabRelacao.Controls.Add(Me.NsLabel2)
        Me.TabRelacao.Controls.Add(Me.lstProdutos)
        Me.TabRelacao.Controls.Add(Me.lblMensagem)
        Me.TabRelacao.Controls.Add(Me.lstResultado)
        Me.TabRelacao.Controls.Add(Me.pnBusca)
        Me.TabRelacao.Controls.Add(Me.ShapeContainer1)
        Me.TabRelacao.Location = New System.Drawing.Point(4, 32)
        Me.TabRelacao.Name = "TabRelacao"
        Me.TabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRelacao.Size = New System.Drawing.Size(1077, 485)
        Me.TabRelacao.TabIndex = 0
        Me.TabRelacao.Text = "Relação"
        Me.TabRelacao.UseVisualStyleBackColor = True
        '
        'lblResult
        '
        Me.lblResult.BackColor = System.Drawing.Color.White
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblResult.Location = New System.Drawing.Point(601, 252)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(468, 23)
        Me.lblResult.TabIndex = 77958
        Me.lblResult.Text = "Aguarde Carregando !!!"
        Me.lblResult.Visible = False
        '
        'lblMensagemP
        '
        Me.lblMensagemP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemP.BackColor = System.Drawing.Color.White
        Me.lblMensagemP.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemP.FlatAppearance.BorderSize = 0
        Me.lblMensagemP.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemP.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemP.Image = CType(resources.GetObject("lblMensagemP.Image"), System.Drawing.Image)
        Me.lblMensagemP.Location = New System.Drawing.Point(90, 331)
        Me.lblMensagemP.Name = "lblMensagemP"
        Me.lblMensagemP.Size = New System.Drawing.Size(895, 94)
        Me.lblMensagemP.TabIndex = 77957
        Me.lblMensagemP.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemP.UseVisualStyleBackColor = False
        Me.lblMensagemP.Visible = False
        '
        'NsLabel2
        '
        Me.NsLabel2.BackColor = System.Drawing.Color.White
        Me.NsLabel2.Font = New System.Drawing.Font("Segoe UI", 17.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsLabel2.Location = New System.Drawing.Point(6, 249)
        Me.NsLabel2.Name = "NsLabel2"
        Me.NsLabel2.Size = New System.Drawing.Size(301, 26)
        Me.NsLabel2.TabIndex = 77956
        Me.NsLabel2.Text = "Produtos do Filtro"
        '
        'lstProdutos
        '
        Me.lstProdutos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstProdutos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstProdutos.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstProdutos.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstProdutos.FormattingEnabled = True
        Me.lstProdutos.ItemHeight = 18
        Me.lstProdutos.Location = New System.Drawing.Point(3, 284)
        Me.lstProdutos.Name = "lstProdutos"
        Me.lstProdutos.Size = New System.Drawing.Size(1071, 198)
        Me.lstProdutos.TabIndex = 77954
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
        Me.lblMensagem.Location = New System.Drawing.Point(90, 120)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(895, 94)
        Me.lblMensagem.TabIndex = 77953
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'lstResultado
        '
        Me.lstResultado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstResultado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstResultado.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultado.FormattingEnabled = True
        Me.lstResultado.ItemHeight = 18
        Me.lstResultado.Location = New System.Drawing.Point(3, 95)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(1071, 144)
        Me.lstResultado.TabIndex = 77951
        '
        'pnBusca
        '
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.NsGroupBox1)
        Me.pnBusca.Controls.Add(Me.MetroLabel2)
        Me.pnBusca.Controls.Add(Me.cboTipo)
        Me.pnBusca.Controls.Add(Me.optNCoi)
        Me.pnBusca.Controls.Add(Me.optCCoi)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnBusca.Location = New System.Drawing.Point(3, 3)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(1071, 88)
        Me.pnBusca.TabIndex = 77950
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.lblSecao)
        Me.NsGroupBox1.Controls.Add(Me.lblSubGrupo)
        Me.NsGroupBox1.Controls.Add(Me.SolarSeparator3)
        Me.NsGroupBox1.Controls.Add(Me.SolarSeparator2)
        Me.NsGroupBox1.Controls.Add(Me.SolarSeparator1)
        Me.NsGroupBox1.Controls.Add(Me.lblGrupo)
        Me.NsGroupBox1.Controls.Add(Me.chkSecao)
        Me.NsGroupBox1.Controls.Add(Me.chkSubGrupo)
        Me.NsGroupBox1.Controls.Add(Me.chkGrupo)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(306, -1)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(391, 86)
        Me.NsGroupBox1.TabIndex = 77974
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Manter"
        '
        'lblSecao
        '
        Me.lblSecao.AutoSize = True
        Me.lblSecao.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblSecao.Location = New System.Drawing.Point(92, 60)
        Me.lblSecao.Name = "lblSecao"
        Me.lblSecao.Size = New System.Drawing.Size(0, 14)
        Me.lblSecao.TabIndex = 77981
        '
        'lblSubGrupo
        '
        Me.lblSubGrupo.AutoSize = True
        Me.lblSubGrupo.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblSubGrupo.Location = New System.Drawing.Point(92, 35)
        Me.lblSubGrupo.Name = "lblSubGrupo"
        Me.lblSubGrupo.Size = New System.Drawing.Size(0, 14)
        Me.lblSubGrupo.TabIndex = 77980
        '
        'SolarSeparator3
        '
        Me.SolarSeparator3.AutoSize = True
        Me.SolarSeparator3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator3.Location = New System.Drawing.Point(84, 11)
        Me.SolarSeparator3.Name = "SolarSeparator3"
        Me.SolarSeparator3.Size = New System.Drawing.Size(2, 20)
        Me.SolarSeparator3.TabIndex = 77979
        '
        'SolarSeparator2
        '
        Me.SolarSeparator2.AutoSize = True
        Me.SolarSeparator2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator2.Location = New System.Drawing.Point(84, 36)
        Me.SolarSeparator2.Name = "SolarSeparator2"
        Me.SolarSeparator2.Size = New System.Drawing.Size(2, 20)
        Me.SolarSeparator2.TabIndex = 77978
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Location = New System.Drawing.Point(84, 60)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 20)
        Me.SolarSeparator1.TabIndex = 77977
        '
        'lblGrupo
        '
        Me.lblGrupo.AutoSize = True
        Me.lblGrupo.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblGrupo.Location = New System.Drawing.Point(92, 7)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(0, 14)
        Me.lblGrupo.TabIndex = 77976
        '
        'chkSecao
        '
        Me.chkSecao.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkSecao.Location = New System.Drawing.Point(6, 57)
        Me.chkSecao.Name = "chkSecao"
        Me.chkSecao.Size = New System.Drawing.Size(72, 17)
        Me.chkSecao.TabIndex = 77975
        Me.chkSecao.Text = "Seção"
        '
        'chkSubGrupo
        '
        Me.chkSubGrupo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkSubGrupo.Location = New System.Drawing.Point(6, 41)
        Me.chkSubGrupo.Name = "chkSubGrupo"
        Me.chkSubGrupo.Size = New System.Drawing.Size(80, 17)
        Me.chkSubGrupo.TabIndex = 77974
        Me.chkSubGrupo.Text = "SubGrupo"
        '
        'chkGrupo
        '
        Me.chkGrupo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkGrupo.Location = New System.Drawing.Point(6, 25)
        Me.chkGrupo.Name = "chkGrupo"
        Me.chkGrupo.Size = New System.Drawing.Size(80, 17)
        Me.chkGrupo.TabIndex = 77973
        Me.chkGrupo.Text = "Grupo"
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel2.ForeColor = System.Drawing.Color.SteelBlue
        Me.MetroLabel2.Location = New System.Drawing.Point(114, 58)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(42, 19)
        Me.MetroLabel2.TabIndex = 77972
        Me.MetroLabel2.Text = "Tipo :"
        '
        'cboTipo
        '
        Me.cboTipo.ArrowColor = System.Drawing.Color.FromArgb(CInt(CByte(74)), CInt(CByte(97)), CInt(CByte(132)))
        Me.cboTipo.ArrowPersonalized = False
        Me.cboTipo.ArrowStyle = CType(0, Solar.Core.SolarComboBox_.enumArrowStyle)
        Me.cboTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo.ItemHeight = 17
        Me.cboTipo.Items.AddRange(New Object() {"GRUPO", "SUBGRUPO", "SEÇÃO"})
        Me.cboTipo.Location = New System.Drawing.Point(162, 55)
        Me.cboTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboTipo.MEUWatermark = "Opcional"
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.PassaFoco = Nothing
        Me.cboTipo.Size = New System.Drawing.Size(128, 25)
        Me.cboTipo.SizeHeight = 25
        Me.cboTipo.TabIndex = 77971
        Me.cboTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Watermark
        Me.cboTipo.WaterMarkText = "Opcional"
        '
        'optNCoi
        '
        Me.optNCoi.Checked = True
        Me.optNCoi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNCoi.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNCoi.Location = New System.Drawing.Point(117, 28)
        Me.optNCoi.Name = "optNCoi"
        Me.optNCoi.Size = New System.Drawing.Size(88, 20)
        Me.optNCoi.TabIndex = 24
        Me.optNCoi.TabStop = True
        Me.optNCoi.Text = "Descrição"
        '
        'optCCoi
        '
        Me.optCCoi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCCoi.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCCoi.Location = New System.Drawing.Point(117, 6)
        Me.optCCoi.Name = "optCCoi"
        Me.optCCoi.Size = New System.Drawing.Size(64, 20)
        Me.optCCoi.TabIndex = 22
        Me.optCCoi.Text = "Código"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 84)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CInt(CByte(74)), CInt(CByte(97)), CInt(CByte(132)))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtParametro.BackColor = System.Drawing.Color.White
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtParametro.Location = New System.Drawing.Point(703, 28)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoSemMascara
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(355, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.WatermarkAndLabel
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1071, 479)
        Me.ShapeContainer1.TabIndex = 77959
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -8
        Me.LineShape2.X2 = 1078
        Me.LineShape2.Y1 = 279
        Me.LineShape2.Y2 = 279
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -12
        Me.LineShape1.X2 = 1074
        Me.LineShape1.Y1 = 242
        Me.LineShape1.Y2 = 242
        '
        'TabCadastro
        '
        Me.TabCadastro.Controls.Add(Me.pnCadastros)
        Me.TabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.TabCadastro.Name = "TabCadastro"
        Me.TabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastro.Size = New System.Drawing.Size(1077, 485)
        Me.TabCadastro.TabIndex = 1
        Me.TabCadastro.Text = "Dados do Cadastro"
        Me.TabCadastro.UseVisualStyleBackColor = True
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.SolarLabel2)
        Me.pnCadastros.Controls.Add(Me.cboTipo2)
        Me.pnCadastros.Controls.Add(Me.SolarLabel1)
        Me.pnCadastros.Controls.Add(Me.txtNome)
        Me.pnCadastros.Controls.Add(Me.lblRotulo)
        Me.pnCadastros.Controls.Add(Me.lblCGSS)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(1071, 479)
        Me.pnCadastros.TabIndex = 0
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(46, 176)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(42, 19)
        Me.SolarLabel2.TabIndex = 77974
        Me.SolarLabel2.Text = "Tipo :"
        '
        'cboTipo2
        '
        Me.cboTipo2.ArrowColor = System.Drawing.Color.FromArgb(CInt(CByte(74)), CInt(CByte(97)), CInt(CByte(132)))
        Me.cboTipo2.ArrowPersonalized = False
        Me.cboTipo2.ArrowStyle = CType(0, Solar.Core.SolarComboBox_.enumArrowStyle)
        Me.cboTipo2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo2.Enabled = False
        Me.cboTipo2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo2.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipo2.FormattingEnabled = True
        Me.cboTipo2.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo2.ItemHeight = 17
        Me.cboTipo2.Items.AddRange(New Object() {"GRUPO", "SUBGRUPO", "SEÇÃO"})
        Me.cboTipo2.Location = New System.Drawing.Point(101, 173)
        Me.cboTipo2.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboTipo2.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo2.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo2.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboTipo2.MEUWatermark = "Opcional"
        Me.cboTipo2.Name = "cboTipo2"
        Me.cboTipo2.PassaFoco = Me.txtNome
        Me.cboTipo2.Size = New System.Drawing.Size(128, 25)
        Me.cboTipo2.SizeHeight = 25
        Me.cboTipo2.TabIndex = 0
        Me.cboTipo2.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo2.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Watermark
        Me.cboTipo2.WaterMarkText = "Opcional"
        '
        'txtNome
        '
        Me.txtNome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNome.ArrowColor = System.Drawing.Color.FromArgb(CInt(CByte(74)), CInt(CByte(97)), CInt(CByte(132)))
        Me.txtNome.ArrowPersonalized = False
        Me.txtNome.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtNome.BackColor = System.Drawing.Color.Snow
        Me.txtNome.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNome.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtNome.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtNome.Location = New System.Drawing.Point(119, 204)
        Me.txtNome.MaxLength = 88888
        Me.txtNome.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtNome.MEUDecimais = 2
        Me.txtNome.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNome.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNome.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtNome.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNome.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtNome.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoSemMascara
        Me.txtNome.Name = "txtNome"
        Me.txtNome.PassaFoco = Nothing
        Me.txtNome.Size = New System.Drawing.Size(884, 34)
        Me.txtNome.SizeHeight = 25
        Me.txtNome.TabIndex = 1
        Me.txtNome.UF = Nothing
        Me.txtNome.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNome.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.WatermarkAndLabel
        Me.txtNome.WaterMarkText = "Obrigatório"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(45, 213)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(70, 19)
        Me.SolarLabel1.TabIndex = 77869
        Me.SolarLabel1.Text = "Descrição:"
        '
        'lblRotulo
        '
        Me.lblRotulo.AutoSize = True
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblRotulo.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblRotulo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRotulo.Location = New System.Drawing.Point(47, 135)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(68, 19)
        Me.lblRotulo.TabIndex = 77868
        Me.lblRotulo.Text = "Dados do"
        '
        'lblCGSS
        '
        Me.lblCGSS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCGSS.AutoSize = True
        Me.lblCGSS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCGSS.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblCGSS.ForeColor = System.Drawing.Color.Red
        Me.lblCGSS.Location = New System.Drawing.Point(884, 18)
        Me.lblCGSS.Name = "lblCGSS"
        Me.lblCGSS.Size = New System.Drawing.Size(143, 19)
        Me.lblCGSS.TabIndex = 77863
        Me.lblCGSS.Text = "Grupo Código :00000"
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
        Me.btnLimpar.Location = New System.Drawing.Point(953, 570)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 77953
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
        Me.btnPesquisar.Location = New System.Drawing.Point(388, 570)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 77952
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
        Me.btnExcluir.Location = New System.Drawing.Point(262, 570)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 77951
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
        Me.btnEditar.Location = New System.Drawing.Point(136, 570)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 77950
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
        Me.btnNovo.Location = New System.Drawing.Point(10, 570)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 77949
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'tm2
        '
        '
        'tm1
        '
        '
        'backProdutos
        '
        Me.backProdutos.WorkerReportsProgress = True
        Me.backProdutos.WorkerSupportsCancellation = True
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 562)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(1081, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 562)
        Me.Label1.TabIndex = 78179
        '
        'frmGrupoSubGrupoSecao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1085, 632)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.tabGSS)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmGrupoSubGrupoSecao"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grupo / SubGrupo / Seção"
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.tabGSS.ResumeLayout(False)
        Me.TabRelacao.ResumeLayout(False)
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCadastro.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents tabGSS As System.Windows.Forms.TabControl
    Friend WithEvents TabRelacao As System.Windows.Forms.TabPage
    Friend WithEvents TabCadastro As System.Windows.Forms.TabPage
    Private WithEvents btnLimpar As System.Windows.Forms.Button
    Private WithEvents btnPesquisar As System.Windows.Forms.Button
    Private WithEvents btnExcluir As System.Windows.Forms.Button
    Private WithEvents btnEditar As System.Windows.Forms.Button
    Private WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents pnBusca As Solar.Core.SolarPanel
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSecao As System.Windows.Forms.Label
    Friend WithEvents lblSubGrupo As System.Windows.Forms.Label
    Friend WithEvents SolarSeparator3 As Solar.Core.SolarSeparator
    Friend WithEvents SolarSeparator2 As Solar.Core.SolarSeparator
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents lblGrupo As System.Windows.Forms.Label
    Friend WithEvents chkSecao As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubGrupo As System.Windows.Forms.CheckBox
    Friend WithEvents chkGrupo As System.Windows.Forms.CheckBox
    Private WithEvents MetroLabel2 As Solar.Core.SolarLabel
    Public WithEvents cboTipo As Solar.Core.SolarComboBox_
    Friend WithEvents optNCoi As System.Windows.Forms.RadioButton
    Friend WithEvents optCCoi As System.Windows.Forms.RadioButton
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtParametro As Solar.Core.SolarTextBox_
    Friend WithEvents lstResultado As System.Windows.Forms.ListBox
    Friend WithEvents lblMensagemP As System.Windows.Forms.Button
    Friend WithEvents lstProdutos As System.Windows.Forms.ListBox
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents pnCadastros As Solar.Core.SolarPanel
    Private WithEvents lblCGSS As Solar.Core.SolarLabel
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Public WithEvents txtNome As Solar.Core.SolarTextBox_
    Private WithEvents lblRotulo As Solar.Core.SolarLabel
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents backProdutos As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Public WithEvents cboTipo2 As Solar.Core.SolarComboBox_
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents NsLabel2 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
