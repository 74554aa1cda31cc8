Partial Class frmPermiss
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPermiss))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tabPermissoes = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkUsuario = New System.Windows.Forms.CheckedListBox()
        Me.txtParametroUsuario = New Solar.Core.SolarTextBox_()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkModulo = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtParametroModulo = New Solar.Core.SolarTextBox_()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkPermiss = New System.Windows.Forms.CheckedListBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.btrEditarPermiss = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tabConteudo = New System.Windows.Forms.TabControl()
        Me.TabUsuarios = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.dgEntradas = New System.Windows.Forms.DataGridView()
        Me.Cusuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DSenha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Admin = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Depart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Senha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BANCO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.picFoto = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnRemoveImagem = New Solar.Core.SolarUIButtonRodape()
        Me.txtFoto = New Solar.Core.SolarTextBox_()
        Me.btnBuscarFoto = New Solar.Core.SolarUIButtonRodape()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboDepart = New Solar.Core.SolarComboBox_()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.cboAdm = New Solar.Core.SolarComboBox_()
        Me.txtDVenc = New Solar.Core.SolarTextBox_()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDias = New Solar.Core.SolarTextBox_()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SolarUIButtonRodape3 = New Solar.Core.SolarUIButtonRodape()
        Me.txtSenha = New Solar.Core.SolarTextBox_()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNUsuario = New Solar.Core.SolarTextBox_()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCUsuario = New Solar.Core.SolarTextBox_()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.TabLog = New System.Windows.Forms.TabPage()
        Me.lblMensagemSolicit = New System.Windows.Forms.Button()
        Me.dgvSolicit = New System.Windows.Forms.DataGridView()
        Me.acao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UsuarioSistema = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UsuarioWindows = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.txtCriterio = New Solar.Core.SolarTextBox_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblIncluir = New System.Windows.Forms.Label()
        Me.lblAlterar = New System.Windows.Forms.Label()
        Me.lblExcluir = New System.Windows.Forms.Label()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblRight = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.pbG = New Solar.Core.ProgressbarWithPercentage()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.tabPermissoes.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.tabConteudo.SuspendLayout()
        Me.TabUsuarios.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        CType(Me.dgEntradas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLog.SuspendLayout()
        CType(Me.dgvSolicit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabPermissoes
        '
        Me.tabPermissoes.Controls.Add(Me.TableLayoutPanel1)
        Me.tabPermissoes.Location = New System.Drawing.Point(4, 32)
        Me.tabPermissoes.Name = "tabPermissoes"
        Me.tabPermissoes.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPermissoes.Size = New System.Drawing.Size(1094, 618)
        Me.tabPermissoes.TabIndex = 0
        Me.tabPermissoes.Text = "Permissões"
        Me.tabPermissoes.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 330.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 330.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtParametroUsuario, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtParametroModulo, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer1, 2, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 525.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1088, 612)
        Me.TableLayoutPanel1.TabIndex = 78271
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Brown
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(663, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(422, 28)
        Me.Label2.TabIndex = 78271
        Me.Label2.Text = "DEFINA AS PERMISSÕES"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(324, 28)
        Me.Label11.TabIndex = 78262
        Me.Label11.Text = "SELECIONE O MÓDULO"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkUsuario)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(333, 64)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(324, 545)
        Me.Panel2.TabIndex = 78269
        '
        'chkUsuario
        '
        Me.chkUsuario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkUsuario.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUsuario.ForeColor = System.Drawing.Color.OrangeRed
        Me.chkUsuario.FormattingEnabled = True
        Me.chkUsuario.Location = New System.Drawing.Point(0, 0)
        Me.chkUsuario.Name = "chkUsuario"
        Me.chkUsuario.Size = New System.Drawing.Size(324, 545)
        Me.chkUsuario.Sorted = True
        Me.chkUsuario.TabIndex = 78264
        '
        'txtParametroUsuario
        '
        Me.txtParametroUsuario.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametroUsuario.ArrowPersonalized = False
        Me.txtParametroUsuario.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArredondarPontilhada
        Me.txtParametroUsuario.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametroUsuario.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametroUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametroUsuario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtParametroUsuario.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametroUsuario.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.GRANDE
        Me.txtParametroUsuario.Location = New System.Drawing.Point(333, 31)
        Me.txtParametroUsuario.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloquear
        Me.txtParametroUsuario.MEUDecimais = 2
        Me.txtParametroUsuario.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametroUsuario.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametroUsuario.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtParametroUsuario.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtParametroUsuario.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametroUsuario.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NORMAL_Maiusculo
        Me.txtParametroUsuario.Name = "txtParametroUsuario"
        Me.txtParametroUsuario.PassaFoco = Nothing
        Me.txtParametroUsuario.Size = New System.Drawing.Size(324, 27)
        Me.txtParametroUsuario.SizeHeight = 25
        Me.txtParametroUsuario.TabIndex = 78270
        Me.txtParametroUsuario.UF = Nothing
        Me.txtParametroUsuario.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametroUsuario.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Simples
        Me.txtParametroUsuario.WaterMarkText = "Informe o nome do Módulo"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkModulo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(324, 545)
        Me.Panel1.TabIndex = 78265
        '
        'chkModulo
        '
        Me.chkModulo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkModulo.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkModulo.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.chkModulo.FormattingEnabled = True
        Me.chkModulo.Location = New System.Drawing.Point(0, 0)
        Me.chkModulo.Name = "chkModulo"
        Me.chkModulo.Size = New System.Drawing.Size(324, 545)
        Me.chkModulo.Sorted = True
        Me.chkModulo.TabIndex = 78264
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Chocolate
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(333, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(324, 28)
        Me.Label1.TabIndex = 78266
        Me.Label1.Text = "SELECIONE O USUÁRIO"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtParametroModulo
        '
        Me.txtParametroModulo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametroModulo.ArrowPersonalized = False
        Me.txtParametroModulo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArredondarPontilhada
        Me.txtParametroModulo.BackColor = System.Drawing.Color.White
        Me.txtParametroModulo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametroModulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametroModulo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtParametroModulo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametroModulo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.GRANDE
        Me.txtParametroModulo.Location = New System.Drawing.Point(3, 31)
        Me.txtParametroModulo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloquear
        Me.txtParametroModulo.MEUDecimais = 2
        Me.txtParametroModulo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametroModulo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametroModulo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtParametroModulo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtParametroModulo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametroModulo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NORMAL_Maiusculo
        Me.txtParametroModulo.Name = "txtParametroModulo"
        Me.txtParametroModulo.PassaFoco = Nothing
        Me.txtParametroModulo.Size = New System.Drawing.Size(324, 27)
        Me.txtParametroModulo.SizeHeight = 25
        Me.txtParametroModulo.TabIndex = 78268
        Me.txtParametroModulo.UF = Nothing
        Me.txtParametroModulo.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametroModulo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Simples
        Me.txtParametroModulo.WaterMarkText = "Informe o nome do Módulo"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chkPermiss)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(663, 64)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(422, 545)
        Me.Panel3.TabIndex = 78272
        '
        'chkPermiss
        '
        Me.chkPermiss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkPermiss.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPermiss.ForeColor = System.Drawing.Color.Maroon
        Me.chkPermiss.FormattingEnabled = True
        Me.chkPermiss.Location = New System.Drawing.Point(0, 0)
        Me.chkPermiss.Name = "chkPermiss"
        Me.chkPermiss.Size = New System.Drawing.Size(422, 545)
        Me.chkPermiss.Sorted = True
        Me.chkPermiss.TabIndex = 78265
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(663, 31)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.btrEditarPermiss)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button1)
        Me.SplitContainer1.Size = New System.Drawing.Size(422, 27)
        Me.SplitContainer1.SplitterDistance = 201
        Me.SplitContainer1.TabIndex = 78273
        '
        'btrEditarPermiss
        '
        Me.btrEditarPermiss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btrEditarPermiss.Location = New System.Drawing.Point(0, 0)
        Me.btrEditarPermiss.Name = "btrEditarPermiss"
        Me.btrEditarPermiss.Size = New System.Drawing.Size(201, 27)
        Me.btrEditarPermiss.TabIndex = 78273
        Me.btrEditarPermiss.Tag = "nao"
        Me.btrEditarPermiss.Text = "&Dar permissão completa"
        Me.ToolTip1.SetToolTip(Me.btrEditarPermiss, "Permitir acesso completo ao sisterma para o usuário selecionado")
        Me.btrEditarPermiss.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(217, 27)
        Me.Button1.TabIndex = 78274
        Me.Button1.Tag = "nao"
        Me.Button1.Text = "&Revogar todas Permissões"
        Me.ToolTip1.SetToolTip(Me.Button1, "Tirar todas as Permissões do usuário selecionado")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'tabConteudo
        '
        Me.tabConteudo.Controls.Add(Me.tabPermissoes)
        Me.tabConteudo.Controls.Add(Me.TabUsuarios)
        Me.tabConteudo.Controls.Add(Me.TabLog)
        Me.tabConteudo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabConteudo.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabConteudo.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabConteudo.Location = New System.Drawing.Point(4, 42)
        Me.tabConteudo.Name = "tabConteudo"
        Me.tabConteudo.Padding = New System.Drawing.Point(24, 5)
        Me.tabConteudo.SelectedIndex = 0
        Me.tabConteudo.Size = New System.Drawing.Size(1102, 654)
        Me.tabConteudo.TabIndex = 78191
        '
        'TabUsuarios
        '
        Me.TabUsuarios.Controls.Add(Me.pnCadastros)
        Me.TabUsuarios.Location = New System.Drawing.Point(4, 32)
        Me.TabUsuarios.Name = "TabUsuarios"
        Me.TabUsuarios.Padding = New System.Windows.Forms.Padding(3)
        Me.TabUsuarios.Size = New System.Drawing.Size(1094, 618)
        Me.TabUsuarios.TabIndex = 1
        Me.TabUsuarios.Text = "Usuários"
        Me.TabUsuarios.UseVisualStyleBackColor = True
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.lblMensagem)
        Me.pnCadastros.Controls.Add(Me.dgEntradas)
        Me.pnCadastros.Controls.Add(Me.GroupBox1)
        Me.pnCadastros.Controls.Add(Me.Label3)
        Me.pnCadastros.Controls.Add(Me.btnNovo)
        Me.pnCadastros.Controls.Add(Me.btnEditar)
        Me.pnCadastros.Controls.Add(Me.btnExcluir)
        Me.pnCadastros.Controls.Add(Me.btnLimpar)
        Me.pnCadastros.Controls.Add(Me.btnPesquisar)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(1088, 612)
        Me.pnCadastros.TabIndex = 0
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
        Me.lblMensagem.Location = New System.Drawing.Point(122, 197)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(871, 132)
        Me.lblMensagem.TabIndex = 78023
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'dgEntradas
        '
        Me.dgEntradas.AllowDrop = True
        Me.dgEntradas.AllowUserToAddRows = False
        Me.dgEntradas.AllowUserToDeleteRows = False
        Me.dgEntradas.AllowUserToOrderColumns = True
        Me.dgEntradas.AllowUserToResizeRows = False
        Me.dgEntradas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgEntradas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgEntradas.BackgroundColor = System.Drawing.Color.White
        Me.dgEntradas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgEntradas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEntradas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgEntradas.ColumnHeadersHeight = 40
        Me.dgEntradas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cusuario, Me.NUsuario, Me.CClifor, Me.NClifor, Me.Dias, Me.DSenha, Me.Admin, Me.Depart, Me.Senha, Me.BANCO})
        Me.dgEntradas.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgEntradas.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgEntradas.EnableHeadersVisualStyles = False
        Me.dgEntradas.GridColor = System.Drawing.Color.White
        Me.dgEntradas.Location = New System.Drawing.Point(1, 31)
        Me.dgEntradas.Name = "dgEntradas"
        Me.dgEntradas.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEntradas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgEntradas.RowHeadersWidth = 30
        Me.dgEntradas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgEntradas.Size = New System.Drawing.Size(1082, 400)
        Me.dgEntradas.TabIndex = 78269
        Me.ToolTip1.SetToolTip(Me.dgEntradas, "DUPLO clique na linha também marcará ela VISUALMENTE como CONCILIADA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Não se preocupe... O Resultado de" & _
        "sta operação é apenas VISUAL.")
        '
        'Cusuario
        '
        Me.Cusuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cusuario.DataPropertyName = "Cusuario"
        Me.Cusuario.HeaderText = "Código"
        Me.Cusuario.Name = "Cusuario"
        Me.Cusuario.ReadOnly = True
        Me.Cusuario.Width = 70
        '
        'NUsuario
        '
        Me.NUsuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NUsuario.DataPropertyName = "NUsuario"
        Me.NUsuario.HeaderText = "Nome"
        Me.NUsuario.Name = "NUsuario"
        Me.NUsuario.ReadOnly = True
        '
        'CClifor
        '
        Me.CClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CClifor.DataPropertyName = "CClifor"
        Me.CClifor.HeaderText = "Codigo Cadastro"
        Me.CClifor.Name = "CClifor"
        Me.CClifor.ReadOnly = True
        Me.CClifor.Width = 70
        '
        'NClifor
        '
        Me.NClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NClifor.DataPropertyName = "NClifor"
        Me.NClifor.HeaderText = "Nome Cadastro"
        Me.NClifor.Name = "NClifor"
        Me.NClifor.ReadOnly = True
        '
        'Dias
        '
        Me.Dias.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Dias.DataPropertyName = "Dias"
        Me.Dias.HeaderText = "Dias"
        Me.Dias.Name = "Dias"
        Me.Dias.ReadOnly = True
        Me.Dias.Width = 50
        '
        'DSenha
        '
        Me.DSenha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DSenha.DataPropertyName = "DSenha"
        Me.DSenha.HeaderText = "Expira"
        Me.DSenha.Name = "DSenha"
        Me.DSenha.ReadOnly = True
        '
        'Admin
        '
        Me.Admin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Admin.DataPropertyName = "Admin"
        Me.Admin.HeaderText = "Admin"
        Me.Admin.Name = "Admin"
        Me.Admin.ReadOnly = True
        Me.Admin.Width = 70
        '
        'Depart
        '
        Me.Depart.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Depart.DataPropertyName = "Depart"
        Me.Depart.HeaderText = "Departamento"
        Me.Depart.Name = "Depart"
        Me.Depart.ReadOnly = True
        '
        'Senha
        '
        Me.Senha.DataPropertyName = "Senha"
        Me.Senha.HeaderText = "Senha"
        Me.Senha.Name = "Senha"
        Me.Senha.ReadOnly = True
        Me.Senha.Visible = False
        Me.Senha.Width = 78
        '
        'BANCO
        '
        Me.BANCO.DataPropertyName = "BANCO"
        Me.BANCO.HeaderText = "BANCO"
        Me.BANCO.Name = "BANCO"
        Me.BANCO.ReadOnly = True
        Me.BANCO.Visible = False
        Me.BANCO.Width = 90
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.picFoto)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.btnRemoveImagem)
        Me.GroupBox1.Controls.Add(Me.txtFoto)
        Me.GroupBox1.Controls.Add(Me.btnBuscarFoto)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cboDepart)
        Me.GroupBox1.Controls.Add(Me.Label65)
        Me.GroupBox1.Controls.Add(Me.cboAdm)
        Me.GroupBox1.Controls.Add(Me.txtDVenc)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtDias)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.SolarUIButtonRodape3)
        Me.GroupBox1.Controls.Add(Me.txtSenha)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtNUsuario)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtCUsuario)
        Me.GroupBox1.Controls.Add(Me.Label75)
        Me.GroupBox1.Controls.Add(Me.txtCClifor)
        Me.GroupBox1.Controls.Add(Me.Label72)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.CadetBlue
        Me.GroupBox1.Location = New System.Drawing.Point(1, 437)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1082, 140)
        Me.GroupBox1.TabIndex = 78268
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados do Usuário"
        '
        'picFoto
        '
        Me.picFoto.BackColor = System.Drawing.Color.White
        Me.picFoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFoto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFoto.Image = CType(resources.GetObject("picFoto.Image"), System.Drawing.Image)
        Me.picFoto.Location = New System.Drawing.Point(566, 74)
        Me.picFoto.Name = "picFoto"
        Me.picFoto.Size = New System.Drawing.Size(79, 62)
        Me.picFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFoto.TabIndex = 78424
        Me.picFoto.TabStop = False
        Me.picFoto.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label9.Location = New System.Drawing.Point(198, 81)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 16)
        Me.Label9.TabIndex = 78423
        Me.Label9.Text = "Departamento"
        Me.Label9.Visible = False
        '
        'btnRemoveImagem
        '
        Me.btnRemoveImagem.AutoSize = True
        Me.btnRemoveImagem.BackColor = System.Drawing.Color.LightGray
        Me.btnRemoveImagem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRemoveImagem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemoveImagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnRemoveImagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnRemoveImagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveImagem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveImagem.ForeColor = System.Drawing.Color.Black
        Me.btnRemoveImagem.Image = CType(resources.GetObject("btnRemoveImagem.Image"), System.Drawing.Image)
        Me.btnRemoveImagem.Location = New System.Drawing.Point(535, 100)
        Me.btnRemoveImagem.Name = "btnRemoveImagem"
        Me.btnRemoveImagem.Size = New System.Drawing.Size(25, 25)
        Me.btnRemoveImagem.TabIndex = 78422
        Me.btnRemoveImagem.UseVisualStyleBackColor = False
        Me.btnRemoveImagem.Visible = False
        '
        'txtFoto
        '
        Me.txtFoto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFoto.ArrowPersonalized = False
        Me.txtFoto.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArredondarPontilhada
        Me.txtFoto.BackColor = System.Drawing.Color.Snow
        Me.txtFoto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFoto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFoto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFoto.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Padrao
        Me.txtFoto.Location = New System.Drawing.Point(201, 100)
        Me.txtFoto.MaxLength = 888888
        Me.txtFoto.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloquear
        Me.txtFoto.MEUDecimais = 2
        Me.txtFoto.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFoto.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFoto.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFoto.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFoto.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFoto.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NORMAL_Maiusculo
        Me.txtFoto.Name = "txtFoto"
        Me.txtFoto.PassaFoco = Nothing
        Me.txtFoto.Size = New System.Drawing.Size(297, 25)
        Me.txtFoto.SizeHeight = 25
        Me.txtFoto.TabIndex = 6
        Me.txtFoto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFoto, "Caminho da Foto do Usuário")
        Me.txtFoto.UF = Nothing
        Me.txtFoto.Visible = False
        Me.txtFoto.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFoto.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Simples
        Me.txtFoto.WaterMarkText = "Caminho da Foto do Usuário"
        '
        'btnBuscarFoto
        '
        Me.btnBuscarFoto.AutoSize = True
        Me.btnBuscarFoto.BackColor = System.Drawing.Color.LightGray
        Me.btnBuscarFoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarFoto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBuscarFoto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnBuscarFoto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnBuscarFoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscarFoto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscarFoto.ForeColor = System.Drawing.Color.Black
        Me.btnBuscarFoto.Image = CType(resources.GetObject("btnBuscarFoto.Image"), System.Drawing.Image)
        Me.btnBuscarFoto.Location = New System.Drawing.Point(504, 100)
        Me.btnBuscarFoto.Name = "btnBuscarFoto"
        Me.btnBuscarFoto.Size = New System.Drawing.Size(25, 25)
        Me.btnBuscarFoto.TabIndex = 78420
        Me.btnBuscarFoto.UseVisualStyleBackColor = False
        Me.btnBuscarFoto.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label8.Location = New System.Drawing.Point(6, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 16)
        Me.Label8.TabIndex = 78419
        Me.Label8.Text = "Departamento"
        '
        'cboDepart
        '
        Me.cboDepart.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboDepart.ArrowPersonalized = False
        Me.cboDepart.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.ArredondarPontilhada
        Me.cboDepart.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboDepart.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboDepart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDepart.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboDepart.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Padrao
        Me.cboDepart.FormattingEnabled = True
        Me.cboDepart.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboDepart.ItemHeight = 17
        Me.cboDepart.Items.AddRange(New Object() {"ADMINISTRATIVO", "GERENCIA", "COMPRAS", "VENDAS", "FINANCEIRO", "ALMOXARIFADO"})
        Me.cboDepart.Location = New System.Drawing.Point(8, 100)
        Me.cboDepart.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.NaoBloquear
        Me.cboDepart.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboDepart.MEULostFocusColor = System.Drawing.Color.White
        Me.cboDepart.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboDepart.MEUWatermark = "Opcional"
        Me.cboDepart.Name = "cboDepart"
        Me.cboDepart.PassaFoco = Nothing
        Me.cboDepart.Size = New System.Drawing.Size(187, 25)
        Me.cboDepart.SizeHeight = 25
        Me.cboDepart.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cboDepart, "Nível de Administrador na Empresa.")
        Me.cboDepart.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboDepart.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nao
        Me.cboDepart.WaterMarkText = "Opcional"
        '
        'Label65
        '
        Me.Label65.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Red
        Me.Label65.Location = New System.Drawing.Point(1018, 25)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(41, 17)
        Me.Label65.TabIndex = 78417
        Me.Label65.Text = "Adm."
        '
        'cboAdm
        '
        Me.cboAdm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAdm.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboAdm.ArrowPersonalized = False
        Me.cboAdm.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.ArredondarPontilhada
        Me.cboAdm.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboAdm.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboAdm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdm.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboAdm.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Padrao
        Me.cboAdm.FormattingEnabled = True
        Me.cboAdm.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboAdm.ItemHeight = 17
        Me.cboAdm.Items.AddRange(New Object() {"NÃO", "SIM"})
        Me.cboAdm.Location = New System.Drawing.Point(1022, 44)
        Me.cboAdm.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.NaoBloquear
        Me.cboAdm.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboAdm.MEULostFocusColor = System.Drawing.Color.White
        Me.cboAdm.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboAdm.MEUWatermark = "Opcional"
        Me.cboAdm.Name = "cboAdm"
        Me.cboAdm.PassaFoco = Me.cboDepart
        Me.cboAdm.Size = New System.Drawing.Size(54, 25)
        Me.cboAdm.SizeHeight = 25
        Me.cboAdm.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cboAdm, "Nível de Administrador na Empresa.")
        Me.cboAdm.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboAdm.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nao
        Me.cboAdm.WaterMarkText = "Opcional"
        '
        'txtDVenc
        '
        Me.txtDVenc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDVenc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDVenc.ArrowPersonalized = False
        Me.txtDVenc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArredondarPontilhada
        Me.txtDVenc.BackColor = System.Drawing.Color.Snow
        Me.txtDVenc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDVenc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDVenc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDVenc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDVenc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Padrao
        Me.txtDVenc.Location = New System.Drawing.Point(911, 44)
        Me.txtDVenc.MaxLength = 888888
        Me.txtDVenc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloquear
        Me.txtDVenc.MEUDecimais = 2
        Me.txtDVenc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDVenc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDVenc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtDVenc.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtDVenc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDVenc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DATA
        Me.txtDVenc.Name = "txtDVenc"
        Me.txtDVenc.PassaFoco = Nothing
        Me.txtDVenc.Size = New System.Drawing.Size(105, 25)
        Me.txtDVenc.SizeHeight = 25
        Me.txtDVenc.TabIndex = 78326
        Me.txtDVenc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDVenc, "Vencimento da Senha")
        Me.txtDVenc.UF = Nothing
        Me.txtDVenc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDVenc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Simples
        Me.txtDVenc.WaterMarkText = "Validade"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(908, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 16)
        Me.Label7.TabIndex = 78327
        Me.Label7.Text = "Validade"
        '
        'txtDias
        '
        Me.txtDias.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDias.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDias.ArrowPersonalized = False
        Me.txtDias.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArredondarPontilhada
        Me.txtDias.BackColor = System.Drawing.Color.Snow
        Me.txtDias.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDias.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDias.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDias.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Padrao
        Me.txtDias.Location = New System.Drawing.Point(850, 44)
        Me.txtDias.MaxLength = 888888
        Me.txtDias.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloquear
        Me.txtDias.MEUDecimais = 2
        Me.txtDias.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDias.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDias.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtDias.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtDias.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDias.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DATA
        Me.txtDias.Name = "txtDias"
        Me.txtDias.PassaFoco = Me.cboAdm
        Me.txtDias.Size = New System.Drawing.Size(55, 25)
        Me.txtDias.SizeHeight = 25
        Me.txtDias.TabIndex = 3
        Me.txtDias.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDias, "Dias")
        Me.txtDias.UF = Nothing
        Me.txtDias.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDias.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Simples
        Me.txtDias.WaterMarkText = "0"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label6.Location = New System.Drawing.Point(847, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 78325
        Me.Label6.Text = "Dias"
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
        Me.SolarUIButtonRodape3.Image = My.Resources.Resources.olho16Preto
        Me.SolarUIButtonRodape3.Location = New System.Drawing.Point(516, 43)
        Me.SolarUIButtonRodape3.Name = "SolarUIButtonRodape3"
        Me.SolarUIButtonRodape3.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape3.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape3, "Ver a Senha")
        Me.SolarUIButtonRodape3.UseVisualStyleBackColor = False
        Me.SolarUIButtonRodape3.Visible = False
        '
        'txtSenha
        '
        Me.txtSenha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSenha.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSenha.ArrowPersonalized = False
        Me.txtSenha.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArredondarPontilhada
        Me.txtSenha.BackColor = System.Drawing.Color.Snow
        Me.txtSenha.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSenha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSenha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSenha.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSenha.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Padrao
        Me.txtSenha.Location = New System.Drawing.Point(383, 43)
        Me.txtSenha.MaxLength = 888888
        Me.txtSenha.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloquear
        Me.txtSenha.MEUDecimais = 2
        Me.txtSenha.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSenha.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSenha.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSenha.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtSenha.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSenha.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NORMAL_Maiusculo
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.PassaFoco = Me.txtCClifor
        Me.txtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenha.Size = New System.Drawing.Size(127, 25)
        Me.txtSenha.SizeHeight = 25
        Me.txtSenha.TabIndex = 1
        Me.txtSenha.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSenha, "Senha de Acesso")
        Me.txtSenha.UF = Nothing
        Me.txtSenha.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSenha.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Simples
        Me.txtSenha.WaterMarkText = "Senha de Acesso"
        '
        'txtCClifor
        '
        Me.txtCClifor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArredondarPontilhada
        Me.txtCClifor.BackColor = System.Drawing.Color.Snow
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Padrao
        Me.txtCClifor.Location = New System.Drawing.Point(547, 43)
        Me.txtCClifor.MaxLength = 888888
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloquear
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NORMAL_Maiusculo
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(297, 25)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 78301
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Funcionário vinculado ao Usuário do Sistema")
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Simples
        Me.txtCClifor.WaterMarkText = "Cadastro do Funcionário vinculado"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(380, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 16)
        Me.Label4.TabIndex = 78322
        Me.Label4.Text = "Senha de Acesso"
        '
        'txtNUsuario
        '
        Me.txtNUsuario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNUsuario.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNUsuario.ArrowPersonalized = False
        Me.txtNUsuario.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArredondarPontilhada
        Me.txtNUsuario.BackColor = System.Drawing.Color.Snow
        Me.txtNUsuario.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNUsuario.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNUsuario.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Padrao
        Me.txtNUsuario.Location = New System.Drawing.Point(69, 43)
        Me.txtNUsuario.MaxLength = 888888
        Me.txtNUsuario.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloquear
        Me.txtNUsuario.MEUDecimais = 2
        Me.txtNUsuario.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNUsuario.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNUsuario.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNUsuario.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNUsuario.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNUsuario.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NORMAL_Maiusculo
        Me.txtNUsuario.Name = "txtNUsuario"
        Me.txtNUsuario.PassaFoco = Me.txtSenha
        Me.txtNUsuario.Size = New System.Drawing.Size(308, 25)
        Me.txtNUsuario.SizeHeight = 25
        Me.txtNUsuario.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtNUsuario, "Nome do Usuário")
        Me.txtNUsuario.UF = Nothing
        Me.txtNUsuario.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNUsuario.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Simples
        Me.txtNUsuario.WaterMarkText = "Nome do Usuário"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label5.Location = New System.Drawing.Point(66, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(129, 16)
        Me.Label5.TabIndex = 78320
        Me.Label5.Text = "Nome do Usuário"
        '
        'txtCUsuario
        '
        Me.txtCUsuario.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCUsuario.ArrowPersonalized = False
        Me.txtCUsuario.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArredondarPontilhada
        Me.txtCUsuario.BackColor = System.Drawing.Color.Snow
        Me.txtCUsuario.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCUsuario.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCUsuario.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Padrao
        Me.txtCUsuario.Location = New System.Drawing.Point(8, 43)
        Me.txtCUsuario.MaxLength = 888888
        Me.txtCUsuario.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloquear
        Me.txtCUsuario.MEUDecimais = 2
        Me.txtCUsuario.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCUsuario.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCUsuario.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCUsuario.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCUsuario.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCUsuario.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DATA
        Me.txtCUsuario.Name = "txtCUsuario"
        Me.txtCUsuario.PassaFoco = Nothing
        Me.txtCUsuario.Size = New System.Drawing.Size(55, 25)
        Me.txtCUsuario.SizeHeight = 25
        Me.txtCUsuario.TabIndex = 78317
        Me.txtCUsuario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCUsuario, "Código do Usuário")
        Me.txtCUsuario.UF = Nothing
        Me.txtCUsuario.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCUsuario.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Simples
        Me.txtCUsuario.WaterMarkText = "Código"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Red
        Me.Label75.Location = New System.Drawing.Point(5, 24)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(58, 16)
        Me.Label75.TabIndex = 78318
        Me.Label75.Text = "Código"
        '
        'Label72
        '
        Me.Label72.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label72.Location = New System.Drawing.Point(544, 24)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(178, 16)
        Me.Label72.TabIndex = 78302
        Me.Label72.Text = "Cadastro do Funcionário"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Chocolate
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1088, 28)
        Me.Label3.TabIndex = 78267
        Me.Label3.Text = "USUÁRIOS DO SISTEMA"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.btnNovo.Location = New System.Drawing.Point(10, 579)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 7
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
        Me.btnEditar.Location = New System.Drawing.Point(136, 579)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 8
        Me.btnEditar.Tag = "nao"
        Me.btnEditar.Text = "&Editar"
        Me.btnEditar.UseVisualStyleBackColor = False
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
        Me.btnExcluir.Location = New System.Drawing.Point(262, 579)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 9
        Me.btnExcluir.Tag = "nao"
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = False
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
        Me.btnLimpar.Location = New System.Drawing.Point(960, 579)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 11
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
        Me.btnPesquisar.Location = New System.Drawing.Point(388, 579)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 10
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'TabLog
        '
        Me.TabLog.Controls.Add(Me.lblMensagemSolicit)
        Me.TabLog.Controls.Add(Me.dgvSolicit)
        Me.TabLog.Controls.Add(Me.Panel4)
        Me.TabLog.Controls.Add(Me.Label10)
        Me.TabLog.Location = New System.Drawing.Point(4, 32)
        Me.TabLog.Name = "TabLog"
        Me.TabLog.Size = New System.Drawing.Size(1094, 618)
        Me.TabLog.TabIndex = 2
        Me.TabLog.Text = "Log's do Sistema"
        Me.TabLog.UseVisualStyleBackColor = True
        '
        'lblMensagemSolicit
        '
        Me.lblMensagemSolicit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemSolicit.BackColor = System.Drawing.Color.White
        Me.lblMensagemSolicit.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemSolicit.FlatAppearance.BorderSize = 0
        Me.lblMensagemSolicit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemSolicit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemSolicit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemSolicit.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemSolicit.Image = CType(resources.GetObject("lblMensagemSolicit.Image"), System.Drawing.Image)
        Me.lblMensagemSolicit.Location = New System.Drawing.Point(39, 286)
        Me.lblMensagemSolicit.Name = "lblMensagemSolicit"
        Me.lblMensagemSolicit.Size = New System.Drawing.Size(1015, 159)
        Me.lblMensagemSolicit.TabIndex = 78271
        Me.lblMensagemSolicit.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemSolicit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemSolicit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemSolicit.UseVisualStyleBackColor = False
        Me.lblMensagemSolicit.Visible = False
        '
        'dgvSolicit
        '
        Me.dgvSolicit.AllowDrop = True
        Me.dgvSolicit.AllowUserToAddRows = False
        Me.dgvSolicit.AllowUserToDeleteRows = False
        Me.dgvSolicit.AllowUserToResizeRows = False
        Me.dgvSolicit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvSolicit.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvSolicit.BackgroundColor = System.Drawing.Color.White
        Me.dgvSolicit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSolicit.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSolicit.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvSolicit.ColumnHeadersHeight = 43
        Me.dgvSolicit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.acao, Me.UsuarioSistema, Me.UsuarioWindows, Me.Data, Me.Hora})
        Me.dgvSolicit.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSolicit.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvSolicit.EnableHeadersVisualStyles = False
        Me.dgvSolicit.GridColor = System.Drawing.Color.White
        Me.dgvSolicit.Location = New System.Drawing.Point(0, 111)
        Me.dgvSolicit.Name = "dgvSolicit"
        Me.dgvSolicit.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSolicit.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvSolicit.RowHeadersWidth = 45
        Me.dgvSolicit.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvSolicit.Size = New System.Drawing.Size(1092, 504)
        Me.dgvSolicit.TabIndex = 78270
        '
        'acao
        '
        Me.acao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.acao.DataPropertyName = "acao"
        Me.acao.HeaderText = "Ação"
        Me.acao.Name = "acao"
        Me.acao.ReadOnly = True
        '
        'UsuarioSistema
        '
        Me.UsuarioSistema.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UsuarioSistema.DataPropertyName = "UsuarioSistema"
        Me.UsuarioSistema.HeaderText = "Usuário Sistema"
        Me.UsuarioSistema.Name = "UsuarioSistema"
        Me.UsuarioSistema.ReadOnly = True
        Me.UsuarioSistema.Width = 150
        '
        'UsuarioWindows
        '
        Me.UsuarioWindows.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UsuarioWindows.DataPropertyName = "UsuarioWindows"
        Me.UsuarioWindows.HeaderText = "Usuário Windows"
        Me.UsuarioWindows.Name = "UsuarioWindows"
        Me.UsuarioWindows.ReadOnly = True
        '
        'Data
        '
        Me.Data.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Data.DataPropertyName = "Data"
        Me.Data.HeaderText = "Data"
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        '
        'Hora
        '
        Me.Hora.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Hora.DataPropertyName = "Hora"
        Me.Hora.HeaderText = "Hora"
        Me.Hora.Name = "Hora"
        Me.Hora.ReadOnly = True
        Me.Hora.Width = 90
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.Button9)
        Me.Panel4.Controls.Add(Me.txtCriterio)
        Me.Panel4.Controls.Add(Me.Label22)
        Me.Panel4.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel4.Controls.Add(Me.dtFim)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.PictureBox2)
        Me.Panel4.Controls.Add(Me.dtInicio)
        Me.Panel4.Controls.Add(Me.ShapeContainer1)
        Me.Panel4.Location = New System.Drawing.Point(2, 31)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1090, 77)
        Me.Panel4.TabIndex = 78269
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Image = My.Resources.Resources.refresh32branco
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(964, 37)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(120, 37)
        Me.Button9.TabIndex = 78298
        Me.Button9.Text = "Atualizar"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button9, "Atualizar Consulta")
        Me.Button9.UseVisualStyleBackColor = False
        '
        'txtCriterio
        '
        Me.txtCriterio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCriterio.ArrowPersonalized = False
        Me.txtCriterio.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ArredondarPontilhada
        Me.txtCriterio.BackColor = System.Drawing.Color.White
        Me.txtCriterio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCriterio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCriterio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCriterio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCriterio.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Padrao
        Me.txtCriterio.Location = New System.Drawing.Point(395, 46)
        Me.txtCriterio.MaxLength = 888888
        Me.txtCriterio.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloquear
        Me.txtCriterio.MEUDecimais = 2
        Me.txtCriterio.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCriterio.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCriterio.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCriterio.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCriterio.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCriterio.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NORMAL_Maiusculo
        Me.txtCriterio.Name = "txtCriterio"
        Me.txtCriterio.PassaFoco = Me.dtInicio
        Me.txtCriterio.Size = New System.Drawing.Size(284, 25)
        Me.txtCriterio.SizeHeight = 25
        Me.txtCriterio.TabIndex = 78270
        Me.txtCriterio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCriterio.UF = Nothing
        Me.txtCriterio.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCriterio.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Simples
        Me.txtCriterio.WaterMarkText = "Digite aqui o que procura."
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.ArredondarPontilhada
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(88, 23)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 78270
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(221, 49)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(168, 16)
        Me.Label22.TabIndex = 78271
        Me.Label22.Text = "Informe o Critério da Busca"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblTotal, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblIncluir, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblAlterar, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblExcluir, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(216, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(871, 31)
        Me.TableLayoutPanel2.TabIndex = 78275
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.75!, System.Drawing.FontStyle.Bold)
        Me.lblTotal.ForeColor = System.Drawing.Color.White
        Me.lblTotal.Location = New System.Drawing.Point(654, 0)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(214, 31)
        Me.lblTotal.TabIndex = 78276
        Me.lblTotal.Text = "TOTAL"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIncluir
        '
        Me.lblIncluir.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblIncluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIncluir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIncluir.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.75!, System.Drawing.FontStyle.Bold)
        Me.lblIncluir.ForeColor = System.Drawing.Color.White
        Me.lblIncluir.Location = New System.Drawing.Point(3, 0)
        Me.lblIncluir.Name = "lblIncluir"
        Me.lblIncluir.Size = New System.Drawing.Size(211, 31)
        Me.lblIncluir.TabIndex = 78272
        Me.lblIncluir.Text = "INCLUIR"
        Me.lblIncluir.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblIncluir, "Clique sobre mim e verá apenas LOG's de minha categoria")
        '
        'lblAlterar
        '
        Me.lblAlterar.BackColor = System.Drawing.Color.Olive
        Me.lblAlterar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAlterar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlterar.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.75!, System.Drawing.FontStyle.Bold)
        Me.lblAlterar.ForeColor = System.Drawing.Color.White
        Me.lblAlterar.Location = New System.Drawing.Point(220, 0)
        Me.lblAlterar.Name = "lblAlterar"
        Me.lblAlterar.Size = New System.Drawing.Size(211, 31)
        Me.lblAlterar.TabIndex = 78273
        Me.lblAlterar.Text = "ALTEROU"
        Me.lblAlterar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblAlterar, "Clique sobre mim e verá apenas LOG's de minha categoria")
        '
        'lblExcluir
        '
        Me.lblExcluir.BackColor = System.Drawing.Color.Brown
        Me.lblExcluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExcluir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblExcluir.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.75!, System.Drawing.FontStyle.Bold)
        Me.lblExcluir.ForeColor = System.Drawing.Color.White
        Me.lblExcluir.Location = New System.Drawing.Point(437, 0)
        Me.lblExcluir.Name = "lblExcluir"
        Me.lblExcluir.Size = New System.Drawing.Size(211, 31)
        Me.lblExcluir.TabIndex = 78274
        Me.lblExcluir.Text = "EXCLUIU"
        Me.lblExcluir.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblExcluir, "Clique sobre mim e verá apenas LOG's de minha categoria")
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.ArredondarPontilhada
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(88, 49)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 78271
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.Label19.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label19.Location = New System.Drawing.Point(85, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(123, 16)
        Me.Label19.TabIndex = 78272
        Me.Label19.Text = "Que estejam entre.."
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(2, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(80, 71)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape8})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1090, 77)
        Me.ShapeContainer1.TabIndex = 78273
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape8
        '
        Me.LineShape8.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 213
        Me.LineShape8.X2 = 215
        Me.LineShape8.Y1 = -9
        Me.LineShape8.Y2 = 103
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.75!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1094, 28)
        Me.Label10.TabIndex = 78268
        Me.Label10.Text = "LOG's DO SISTEMA"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 0)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 724)
        Me.lblLeft.TabIndex = 78196
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1106, 0)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 724)
        Me.lblRight.TabIndex = 78197
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.pbG)
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(4, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1102, 42)
        Me.SolarBarraMenu.TabIndex = 78189
        '
        'pbG
        '
        Me.pbG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbG.Location = New System.Drawing.Point(373, 3)
        Me.pbG.Name = "pbG"
        Me.pbG.OverlayTextColor = System.Drawing.Color.Black
        Me.pbG.Percentage = 0R
        Me.pbG.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pbG.Size = New System.Drawing.Size(664, 37)
        Me.pbG.Step = 1
        Me.pbG.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbG.TabIndex = 78304
        Me.pbG.TextColor = System.Drawing.Color.DimGray
        Me.pbG.Visible = False
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(499, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Permissões e Usuários"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1045, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.permissao128branco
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
        Me.SolarPanel1.Location = New System.Drawing.Point(4, 696)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1102, 28)
        Me.SolarPanel1.TabIndex = 78190
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(806, 7)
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
        'frmPermiss
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1110, 724)
        Me.Controls.Add(Me.tabConteudo)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPermiss"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Permissões de Usuários"
        Me.tabPermissoes.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.tabConteudo.ResumeLayout(False)
        Me.TabUsuarios.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        CType(Me.dgEntradas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLog.ResumeLayout(False)
        CType(Me.dgvSolicit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
