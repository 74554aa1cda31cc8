Imports Solar.FISCAL
Imports GENERIC.BLL
Imports Key.Entidades
Imports Key.BLL
Imports Extencoes_Solar
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports Key.LOG
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports CrystalDecisions.CrystalReports.Engine
Imports Solar.Core

Partial Public Class frmCOI

    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCOI))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tabDados = New System.Windows.Forms.TabControl()
        Me.TabRelacao = New System.Windows.Forms.TabPage()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.MetroLabel2 = New Solar.Core.SolarLabel()
        Me.cboTipo = New Solar.Core.SolarComboBox_()
        Me.MetroLabel146 = New Solar.Core.SolarLabel()
        Me.cboClass = New Solar.Core.SolarComboBox_()
        Me.optNCoi = New System.Windows.Forms.RadioButton()
        Me.optCCoi = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.TabCadastro = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.cboTipo_ = New Solar.Core.SolarComboBox_()
        Me.txtOBSCOI = New Solar.Core.SolarTextBox_()
        Me.txtCCONTA = New Solar.Core.SolarTextBox_()
        Me.cboCCusto = New Solar.Core.SolarComboBox_()
        Me.chkDesab = New System.Windows.Forms.CheckBox()
        Me.chkCXV = New System.Windows.Forms.CheckBox()
        Me.chkDiverso = New System.Windows.Forms.CheckBox()
        Me.chkDevol = New System.Windows.Forms.CheckBox()
        Me.chkTransf = New System.Windows.Forms.CheckBox()
        Me.chkConv = New System.Windows.Forms.CheckBox()
        Me.chkComis = New System.Windows.Forms.CheckBox()
        Me.chkAPrazo = New System.Windows.Forms.CheckBox()
        Me.chkAVista = New System.Windows.Forms.CheckBox()
        Me.chkAPagar = New System.Windows.Forms.CheckBox()
        Me.chkAReceber = New System.Windows.Forms.CheckBox()
        Me.chkFiscal = New System.Windows.Forms.CheckBox()
        Me.MetroButton4 = New Solar.Core.SolarUIButtonRodape()
        Me.btnNovoCentroDeCustos = New Solar.Core.SolarUIButtonRodape()
        Me.MetroLabel14 = New Solar.Core.SolarLabel()
        Me.txtBase = New Solar.Core.SolarTextBox_()
        Me.MetroLabel21 = New Solar.Core.SolarLabel()
        Me.chkFisico = New System.Windows.Forms.CheckBox()
        Me.chNfe = New System.Windows.Forms.CheckBox()
        Me.chNFSe = New System.Windows.Forms.CheckBox()
        Me.MetroLabel13 = New Solar.Core.SolarLabel()
        Me.MetroLabel12 = New Solar.Core.SolarLabel()
        Me.MetroLabel11 = New Solar.Core.SolarLabel()
        Me.MetroLabel5 = New Solar.Core.SolarLabel()
        Me.MetroLabel10 = New Solar.Core.SolarLabel()
        Me.cboClass_ = New Solar.Core.SolarComboBox_()
        Me.txtCSTTP = New Solar.Core.SolarTextBox_()
        Me.txtNatOPP = New Solar.Core.SolarTextBox_()
        Me.MetroLabel9 = New Solar.Core.SolarLabel()
        Me.MetroLabel19 = New Solar.Core.SolarLabel()
        Me.MetroLabel4 = New Solar.Core.SolarLabel()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.txtNCoi = New Solar.Core.SolarTextBox_()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.lblCCoi = New Solar.Core.SolarLabel()
        Me.TabCoiCFOP = New System.Windows.Forms.TabPage()
        Me.lblMensagem2 = New System.Windows.Forms.Button()
        Me.lblmensagem1 = New System.Windows.Forms.Button()
        Me.dgCST = New System.Windows.Forms.DataGridView()
        Me.CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SelecionarCST = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblOCOi = New System.Windows.Forms.Label()
        Me.dgVinculos = New System.Windows.Forms.DataGridView()
        Me.CSTV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCFOPDE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCFOPFE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Remover = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OCCOI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.txtCFOPFE = New Solar.Core.SolarTextBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.txtCFOPDE = New Solar.Core.SolarTextBox_()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabDados.SuspendLayout()
        Me.TabRelacao.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCadastro.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.TabCoiCFOP.SuspendLayout()
        CType(Me.dgCST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgVinculos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.btnPesquisar.Location = New System.Drawing.Point(385, 530)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 18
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
        Me.btnExcluir.Location = New System.Drawing.Point(259, 530)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 17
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
        Me.btnEditar.Location = New System.Drawing.Point(133, 530)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 16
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
        Me.btnNovo.Location = New System.Drawing.Point(7, 530)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 15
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
        Me.btnLimpar.Location = New System.Drawing.Point(871, 530)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 19
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'tabDados
        '
        Me.tabDados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabDados.Controls.Add(Me.TabRelacao)
        Me.tabDados.Controls.Add(Me.TabCadastro)
        Me.tabDados.Controls.Add(Me.TabCoiCFOP)
        Me.tabDados.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabDados.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabDados.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabDados.Location = New System.Drawing.Point(0, 43)
        Me.tabDados.Name = "tabDados"
        Me.tabDados.Padding = New System.Drawing.Point(24, 5)
        Me.tabDados.SelectedIndex = 0
        Me.tabDados.Size = New System.Drawing.Size(999, 481)
        Me.tabDados.TabIndex = 77946
        '
        'TabRelacao
        '
        Me.TabRelacao.BackColor = System.Drawing.Color.White
        Me.TabRelacao.Controls.Add(Me.pnBusca)
        Me.TabRelacao.Controls.Add(Me.lblMensagem)
        Me.TabRelacao.Controls.Add(Me.lstResultado)
        Me.TabRelacao.Location = New System.Drawing.Point(4, 32)
        Me.TabRelacao.Name = "TabRelacao"
        Me.TabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRelacao.Size = New System.Drawing.Size(991, 445)
        Me.TabRelacao.TabIndex = 0
        Me.TabRelacao.Text = "Relação das Operações Internas"
        '
        'pnBusca
        '
        Me.pnBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.MetroLabel2)
        Me.pnBusca.Controls.Add(Me.cboTipo)
        Me.pnBusca.Controls.Add(Me.MetroLabel146)
        Me.pnBusca.Controls.Add(Me.cboClass)
        Me.pnBusca.Controls.Add(Me.optNCoi)
        Me.pnBusca.Controls.Add(Me.optCCoi)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Location = New System.Drawing.Point(3, 3)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(988, 88)
        Me.pnBusca.TabIndex = 77949
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(347, 17)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator1.TabIndex = 77974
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
        Me.cboTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipo.ArrowPersonalized = False
        Me.cboTipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cboTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo.ItemHeight = 17
        Me.cboTipo.Items.AddRange(New Object() {"", "TODOS", "ENTRADAS", "SAIDAS"})
        Me.cboTipo.Location = New System.Drawing.Point(211, 58)
        Me.cboTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboTipo.MEUWatermark = "Opcional"
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.PassaFoco = Nothing
        Me.cboTipo.Size = New System.Drawing.Size(128, 25)
        Me.cboTipo.SizeHeight = 25
        Me.cboTipo.TabIndex = 77971
        Me.cboTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Padrao
        Me.cboTipo.WaterMarkText = "Opcional"
        '
        'MetroLabel146
        '
        Me.MetroLabel146.AutoSize = True
        Me.MetroLabel146.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel146.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel146.ForeColor = System.Drawing.Color.SteelBlue
        Me.MetroLabel146.Location = New System.Drawing.Point(114, 32)
        Me.MetroLabel146.Name = "MetroLabel146"
        Me.MetroLabel146.Size = New System.Drawing.Size(91, 19)
        Me.MetroLabel146.TabIndex = 77970
        Me.MetroLabel146.Text = "Classificação :"
        '
        'cboClass
        '
        Me.cboClass.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboClass.ArrowPersonalized = False
        Me.cboClass.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cboClass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboClass.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboClass.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboClass.ItemHeight = 17
        Me.cboClass.Items.AddRange(New Object() {"", "TODAS", "PEDIDO", "OS", "NF", "COMPRA", "PROPOSTA", "REQUISIÇÃO", "P.COMPRA"})
        Me.cboClass.Location = New System.Drawing.Point(211, 28)
        Me.cboClass.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboClass.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboClass.MEULostFocusColor = System.Drawing.Color.White
        Me.cboClass.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboClass.MEUWatermark = "Opcional"
        Me.cboClass.Name = "cboClass"
        Me.cboClass.PassaFoco = Nothing
        Me.cboClass.Size = New System.Drawing.Size(128, 25)
        Me.cboClass.SizeHeight = 25
        Me.cboClass.TabIndex = 77969
        Me.cboClass.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboClass.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Padrao
        Me.cboClass.WaterMarkText = "Opcional"
        '
        'optNCoi
        '
        Me.optNCoi.Checked = True
        Me.optNCoi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNCoi.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNCoi.Location = New System.Drawing.Point(193, 6)
        Me.optNCoi.Name = "optNCoi"
        Me.optNCoi.Size = New System.Drawing.Size(168, 19)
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
        Me.optCCoi.Size = New System.Drawing.Size(71, 19)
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
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtParametro.BackColor = System.Drawing.Color.White
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.ExtraTall
        Me.txtParametro.Location = New System.Drawing.Point(356, 28)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(619, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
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
        Me.lblMensagem.Location = New System.Drawing.Point(45, 208)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(895, 94)
        Me.lblMensagem.TabIndex = 77948
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'lstResultado
        '
        Me.lstResultado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstResultado.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultado.FormattingEnabled = True
        Me.lstResultado.ItemHeight = 18
        Me.lstResultado.Location = New System.Drawing.Point(3, 94)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(985, 342)
        Me.lstResultado.TabIndex = 77947
        '
        'TabCadastro
        '
        Me.TabCadastro.BackColor = System.Drawing.Color.White
        Me.TabCadastro.Controls.Add(Me.pnCadastros)
        Me.TabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.TabCadastro.Name = "TabCadastro"
        Me.TabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastro.Size = New System.Drawing.Size(991, 445)
        Me.TabCadastro.TabIndex = 1
        Me.TabCadastro.Text = "Dados do Cadastro"
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.SolarUIButtonRodape2)
        Me.pnCadastros.Controls.Add(Me.SolarLabel2)
        Me.pnCadastros.Controls.Add(Me.cboTipo_)
        Me.pnCadastros.Controls.Add(Me.chkDesab)
        Me.pnCadastros.Controls.Add(Me.chkCXV)
        Me.pnCadastros.Controls.Add(Me.chkDiverso)
        Me.pnCadastros.Controls.Add(Me.chkDevol)
        Me.pnCadastros.Controls.Add(Me.chkTransf)
        Me.pnCadastros.Controls.Add(Me.chkConv)
        Me.pnCadastros.Controls.Add(Me.chkComis)
        Me.pnCadastros.Controls.Add(Me.chkAPrazo)
        Me.pnCadastros.Controls.Add(Me.chkAVista)
        Me.pnCadastros.Controls.Add(Me.chkAPagar)
        Me.pnCadastros.Controls.Add(Me.chkAReceber)
        Me.pnCadastros.Controls.Add(Me.chkFiscal)
        Me.pnCadastros.Controls.Add(Me.MetroButton4)
        Me.pnCadastros.Controls.Add(Me.btnNovoCentroDeCustos)
        Me.pnCadastros.Controls.Add(Me.cboCCusto)
        Me.pnCadastros.Controls.Add(Me.MetroLabel14)
        Me.pnCadastros.Controls.Add(Me.txtBase)
        Me.pnCadastros.Controls.Add(Me.MetroLabel21)
        Me.pnCadastros.Controls.Add(Me.chkFisico)
        Me.pnCadastros.Controls.Add(Me.chNfe)
        Me.pnCadastros.Controls.Add(Me.chNFSe)
        Me.pnCadastros.Controls.Add(Me.MetroLabel13)
        Me.pnCadastros.Controls.Add(Me.txtCCONTA)
        Me.pnCadastros.Controls.Add(Me.MetroLabel12)
        Me.pnCadastros.Controls.Add(Me.MetroLabel11)
        Me.pnCadastros.Controls.Add(Me.MetroLabel5)
        Me.pnCadastros.Controls.Add(Me.txtOBSCOI)
        Me.pnCadastros.Controls.Add(Me.MetroLabel10)
        Me.pnCadastros.Controls.Add(Me.cboClass_)
        Me.pnCadastros.Controls.Add(Me.txtCSTTP)
        Me.pnCadastros.Controls.Add(Me.MetroLabel9)
        Me.pnCadastros.Controls.Add(Me.MetroLabel19)
        Me.pnCadastros.Controls.Add(Me.MetroLabel4)
        Me.pnCadastros.Controls.Add(Me.txtNatOPP)
        Me.pnCadastros.Controls.Add(Me.SolarLabel1)
        Me.pnCadastros.Controls.Add(Me.txtNCoi)
        Me.pnCadastros.Controls.Add(Me.MetroLabel7)
        Me.pnCadastros.Controls.Add(Me.lblCCoi)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(985, 439)
        Me.pnCadastros.TabIndex = 3
        '
        'SolarUIButtonRodape2
        '
        Me.SolarUIButtonRodape2.AutoSize = True
        Me.SolarUIButtonRodape2.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape2.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape2.Image = My.Resources.Resources.add_to_queue_button_16
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(511, 324)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 77994
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(259, 129)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(46, 19)
        Me.SolarLabel2.TabIndex = 77993
        Me.SolarLabel2.Text = "Tipo : "
        Me.SolarLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTipo_
        '
        Me.cboTipo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipo_.ArrowPersonalized = False
        Me.cboTipo_.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cboTipo_.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo_.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo_.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipo_.FormattingEnabled = True
        Me.cboTipo_.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo_.ItemHeight = 17
        Me.cboTipo_.Items.AddRange(New Object() {"ENTRADA", "SAÍDA"})
        Me.cboTipo_.Location = New System.Drawing.Point(312, 126)
        Me.cboTipo_.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboTipo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo_.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboTipo_.MEUWatermark = "Obrigatório"
        Me.cboTipo_.Name = "cboTipo_"
        Me.cboTipo_.PassaFoco = Me.txtOBSCOI
        Me.cboTipo_.Size = New System.Drawing.Size(102, 25)
        Me.cboTipo_.SizeHeight = 25
        Me.cboTipo_.TabIndex = 77992
        Me.cboTipo_.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo_.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Padrao
        Me.cboTipo_.WaterMarkText = "Obrigatório"
        '
        'txtOBSCOI
        '
        Me.txtOBSCOI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOBSCOI.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOBSCOI.ArrowPersonalized = False
        Me.txtOBSCOI.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtOBSCOI.BackColor = System.Drawing.Color.White
        Me.txtOBSCOI.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOBSCOI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOBSCOI.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOBSCOI.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtOBSCOI.Location = New System.Drawing.Point(120, 174)
        Me.txtOBSCOI.MaxLength = 88888
        Me.txtOBSCOI.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtOBSCOI.MEUDecimais = 2
        Me.txtOBSCOI.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOBSCOI.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOBSCOI.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtOBSCOI.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtOBSCOI.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtOBSCOI.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtOBSCOI.Multiline = True
        Me.txtOBSCOI.Name = "txtOBSCOI"
        Me.txtOBSCOI.PassaFoco = Me.txtCCONTA
        Me.txtOBSCOI.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOBSCOI.Size = New System.Drawing.Size(842, 111)
        Me.txtOBSCOI.SizeHeight = 25
        Me.txtOBSCOI.TabIndex = 5
        Me.txtOBSCOI.UF = Nothing
        Me.txtOBSCOI.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtOBSCOI.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtOBSCOI.WaterMarkText = "Opcional"
        '
        'txtCCONTA
        '
        Me.txtCCONTA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCCONTA.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCONTA.ArrowPersonalized = False
        Me.txtCCONTA.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCCONTA.BackColor = System.Drawing.Color.White
        Me.txtCCONTA.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCONTA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCONTA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCONTA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCONTA.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCCONTA.Location = New System.Drawing.Point(135, 324)
        Me.txtCCONTA.MaxLength = 88888
        Me.txtCCONTA.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCCONTA.MEUDecimais = 2
        Me.txtCCONTA.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCONTA.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCONTA.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCCONTA.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCCONTA.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCONTA.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtCCONTA.Name = "txtCCONTA"
        Me.txtCCONTA.PassaFoco = Me.cboCCusto
        Me.txtCCONTA.Size = New System.Drawing.Size(370, 25)
        Me.txtCCONTA.SizeHeight = 25
        Me.txtCCONTA.TabIndex = 6
        Me.txtCCONTA.UF = Nothing
        Me.txtCCONTA.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCCONTA.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtCCONTA.WaterMarkText = "Opcional"
        '
        'cboCCusto
        '
        Me.cboCCusto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCCusto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCCusto.ArrowPersonalized = False
        Me.cboCCusto.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cboCCusto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCCusto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCCusto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCCusto.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboCCusto.FormattingEnabled = True
        Me.cboCCusto.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCCusto.ItemHeight = 17
        Me.cboCCusto.Location = New System.Drawing.Point(667, 324)
        Me.cboCCusto.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboCCusto.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCCusto.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCCusto.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboCCusto.MEUWatermark = "Opcional"
        Me.cboCCusto.Name = "cboCCusto"
        Me.cboCCusto.PassaFoco = Nothing
        Me.cboCCusto.Size = New System.Drawing.Size(231, 25)
        Me.cboCCusto.SizeHeight = 25
        Me.cboCCusto.TabIndex = 7
        Me.cboCCusto.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCCusto.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Padrao
        Me.cboCCusto.WaterMarkText = "Opcional"
        '
        'chkDesab
        '
        Me.chkDesab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDesab.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkDesab.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkDesab.Location = New System.Drawing.Point(869, 384)
        Me.chkDesab.Name = "chkDesab"
        Me.chkDesab.Size = New System.Drawing.Size(111, 21)
        Me.chkDesab.TabIndex = 77991
        Me.chkDesab.Text = "Desabilitado"
        '
        'chkCXV
        '
        Me.chkCXV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkCXV.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCXV.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkCXV.Location = New System.Drawing.Point(694, 408)
        Me.chkCXV.Name = "chkCXV"
        Me.chkCXV.Size = New System.Drawing.Size(96, 29)
        Me.chkCXV.TabIndex = 77990
        Me.chkCXV.Text = "Caixa Venda"
        '
        'chkDiverso
        '
        Me.chkDiverso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDiverso.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkDiverso.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkDiverso.Location = New System.Drawing.Point(598, 384)
        Me.chkDiverso.Name = "chkDiverso"
        Me.chkDiverso.Size = New System.Drawing.Size(96, 21)
        Me.chkDiverso.TabIndex = 77989
        Me.chkDiverso.Text = "Diversos"
        '
        'chkDevol
        '
        Me.chkDevol.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDevol.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkDevol.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkDevol.Location = New System.Drawing.Point(598, 408)
        Me.chkDevol.Name = "chkDevol"
        Me.chkDevol.Size = New System.Drawing.Size(96, 29)
        Me.chkDevol.TabIndex = 77988
        Me.chkDevol.Text = "Devolução"
        '
        'chkTransf
        '
        Me.chkTransf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkTransf.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkTransf.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkTransf.Location = New System.Drawing.Point(487, 384)
        Me.chkTransf.Name = "chkTransf"
        Me.chkTransf.Size = New System.Drawing.Size(111, 23)
        Me.chkTransf.TabIndex = 77987
        Me.chkTransf.Text = "Transferência"
        '
        'chkConv
        '
        Me.chkConv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkConv.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkConv.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkConv.Location = New System.Drawing.Point(487, 408)
        Me.chkConv.Name = "chkConv"
        Me.chkConv.Size = New System.Drawing.Size(83, 29)
        Me.chkConv.TabIndex = 77986
        Me.chkConv.Text = "Conversão"
        '
        'chkComis
        '
        Me.chkComis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkComis.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkComis.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkComis.Location = New System.Drawing.Point(404, 384)
        Me.chkComis.Name = "chkComis"
        Me.chkComis.Size = New System.Drawing.Size(93, 21)
        Me.chkComis.TabIndex = 77985
        Me.chkComis.Text = "Comissão"
        '
        'chkAPrazo
        '
        Me.chkAPrazo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAPrazo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkAPrazo.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkAPrazo.Location = New System.Drawing.Point(280, 384)
        Me.chkAPrazo.Name = "chkAPrazo"
        Me.chkAPrazo.Size = New System.Drawing.Size(83, 21)
        Me.chkAPrazo.TabIndex = 77984
        Me.chkAPrazo.Text = "A Prazo"
        '
        'chkAVista
        '
        Me.chkAVista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAVista.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkAVista.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkAVista.Location = New System.Drawing.Point(404, 408)
        Me.chkAVista.Name = "chkAVista"
        Me.chkAVista.Size = New System.Drawing.Size(83, 29)
        Me.chkAVista.TabIndex = 14
        Me.chkAVista.Text = "A Vista"
        '
        'chkAPagar
        '
        Me.chkAPagar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAPagar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkAPagar.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkAPagar.Location = New System.Drawing.Point(280, 408)
        Me.chkAPagar.Name = "chkAPagar"
        Me.chkAPagar.Size = New System.Drawing.Size(124, 29)
        Me.chkAPagar.TabIndex = 13
        Me.chkAPagar.Text = "Contas a Pagar"
        '
        'chkAReceber
        '
        Me.chkAReceber.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAReceber.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkAReceber.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkAReceber.Location = New System.Drawing.Point(146, 408)
        Me.chkAReceber.Name = "chkAReceber"
        Me.chkAReceber.Size = New System.Drawing.Size(134, 29)
        Me.chkAReceber.TabIndex = 12
        Me.chkAReceber.Text = "Contas a Receber"
        '
        'chkFiscal
        '
        Me.chkFiscal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFiscal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkFiscal.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkFiscal.Location = New System.Drawing.Point(83, 408)
        Me.chkFiscal.Name = "chkFiscal"
        Me.chkFiscal.Size = New System.Drawing.Size(63, 29)
        Me.chkFiscal.TabIndex = 11
        Me.chkFiscal.Text = "Fiscal"
        '
        'MetroButton4
        '
        Me.MetroButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroButton4.AutoSize = True
        Me.MetroButton4.BackColor = System.Drawing.Color.LightGray
        Me.MetroButton4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MetroButton4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MetroButton4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.MetroButton4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.MetroButton4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroButton4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroButton4.ForeColor = System.Drawing.Color.Black
        Me.MetroButton4.Image = My.Resources.Resources.atualizar16Verde
        Me.MetroButton4.Location = New System.Drawing.Point(937, 324)
        Me.MetroButton4.Name = "MetroButton4"
        Me.MetroButton4.Size = New System.Drawing.Size(25, 25)
        Me.MetroButton4.TabIndex = 77983
        Me.MetroButton4.UseVisualStyleBackColor = False
        '
        'btnNovoCentroDeCustos
        '
        Me.btnNovoCentroDeCustos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNovoCentroDeCustos.AutoSize = True
        Me.btnNovoCentroDeCustos.BackColor = System.Drawing.Color.LightGray
        Me.btnNovoCentroDeCustos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNovoCentroDeCustos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNovoCentroDeCustos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnNovoCentroDeCustos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnNovoCentroDeCustos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNovoCentroDeCustos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovoCentroDeCustos.ForeColor = System.Drawing.Color.Black
        Me.btnNovoCentroDeCustos.Image = My.Resources.Resources.add_to_queue_button_16
        Me.btnNovoCentroDeCustos.Location = New System.Drawing.Point(904, 324)
        Me.btnNovoCentroDeCustos.Name = "btnNovoCentroDeCustos"
        Me.btnNovoCentroDeCustos.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoCentroDeCustos.TabIndex = 77982
        Me.btnNovoCentroDeCustos.UseVisualStyleBackColor = False
        '
        'MetroLabel14
        '
        Me.MetroLabel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel14.AutoSize = True
        Me.MetroLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel14.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel14.Location = New System.Drawing.Point(542, 326)
        Me.MetroLabel14.Name = "MetroLabel14"
        Me.MetroLabel14.Size = New System.Drawing.Size(119, 19)
        Me.MetroLabel14.TabIndex = 77981
        Me.MetroLabel14.Text = "Centro de Custos:"
        '
        'txtBase
        '
        Me.txtBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBase.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBase.ArrowPersonalized = False
        Me.txtBase.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtBase.BackColor = System.Drawing.Color.White
        Me.txtBase.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBase.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBase.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBase.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtBase.Location = New System.Drawing.Point(882, 126)
        Me.txtBase.MaxLength = 8
        Me.txtBase.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtBase.MEUDecimais = 2
        Me.txtBase.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBase.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBase.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtBase.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtBase.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBase.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor
        Me.txtBase.Name = "txtBase"
        Me.txtBase.PassaFoco = Me.txtOBSCOI
        Me.txtBase.Size = New System.Drawing.Size(80, 25)
        Me.txtBase.SizeHeight = 25
        Me.txtBase.TabIndex = 4
        Me.txtBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBase.UF = Nothing
        Me.txtBase.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtBase.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtBase.WaterMarkText = "Opcional"
        '
        'MetroLabel21
        '
        Me.MetroLabel21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel21.AutoSize = True
        Me.MetroLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel21.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel21.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel21.Location = New System.Drawing.Point(707, 129)
        Me.MetroLabel21.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel21.Name = "MetroLabel21"
        Me.MetroLabel21.Size = New System.Drawing.Size(169, 19)
        Me.MetroLabel21.TabIndex = 77979
        Me.MetroLabel21.Text = "% Base de Cálculo padrão:"
        '
        'chkFisico
        '
        Me.chkFisico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFisico.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkFisico.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkFisico.Location = New System.Drawing.Point(19, 408)
        Me.chkFisico.Name = "chkFisico"
        Me.chkFisico.Size = New System.Drawing.Size(73, 29)
        Me.chkFisico.TabIndex = 10
        Me.chkFisico.Text = "Físico"
        '
        'chNfe
        '
        Me.chNfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chNfe.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chNfe.ForeColor = System.Drawing.Color.SteelBlue
        Me.chNfe.Location = New System.Drawing.Point(146, 384)
        Me.chNfe.Name = "chNfe"
        Me.chNfe.Size = New System.Drawing.Size(113, 21)
        Me.chNfe.TabIndex = 9
        Me.chNfe.Text = "Fiscal / Outros"
        '
        'chNFSe
        '
        Me.chNFSe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chNFSe.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chNFSe.ForeColor = System.Drawing.Color.SteelBlue
        Me.chNFSe.Location = New System.Drawing.Point(19, 384)
        Me.chNFSe.Name = "chNFSe"
        Me.chNFSe.Size = New System.Drawing.Size(127, 21)
        Me.chNFSe.TabIndex = 8
        Me.chNFSe.Text = "Fiscal / Serviços"
        '
        'MetroLabel13
        '
        Me.MetroLabel13.AutoSize = True
        Me.MetroLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel13.Location = New System.Drawing.Point(16, 353)
        Me.MetroLabel13.Name = "MetroLabel13"
        Me.MetroLabel13.Size = New System.Drawing.Size(196, 19)
        Me.MetroLabel13.TabIndex = 77974
        Me.MetroLabel13.Text = "Gatilhos da Operação Interna: "
        '
        'MetroLabel12
        '
        Me.MetroLabel12.AutoSize = True
        Me.MetroLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel12.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel12.Location = New System.Drawing.Point(16, 326)
        Me.MetroLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel12.Name = "MetroLabel12"
        Me.MetroLabel12.Size = New System.Drawing.Size(113, 19)
        Me.MetroLabel12.TabIndex = 77973
        Me.MetroLabel12.Text = "Conta Gerêncial :"
        '
        'MetroLabel11
        '
        Me.MetroLabel11.AutoSize = True
        Me.MetroLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel11.Location = New System.Drawing.Point(16, 298)
        Me.MetroLabel11.Name = "MetroLabel11"
        Me.MetroLabel11.Size = New System.Drawing.Size(168, 19)
        Me.MetroLabel11.TabIndex = 77971
        Me.MetroLabel11.Text = "Dados da Conta Gerêncial"
        '
        'MetroLabel5
        '
        Me.MetroLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel5.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel5.Location = New System.Drawing.Point(16, 178)
        Me.MetroLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(94, 19)
        Me.MetroLabel5.TabIndex = 77970
        Me.MetroLabel5.Text = "Observações :"
        '
        'MetroLabel10
        '
        Me.MetroLabel10.AutoSize = True
        Me.MetroLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel10.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel10.Location = New System.Drawing.Point(16, 129)
        Me.MetroLabel10.Name = "MetroLabel10"
        Me.MetroLabel10.Size = New System.Drawing.Size(91, 19)
        Me.MetroLabel10.TabIndex = 77968
        Me.MetroLabel10.Text = "Classificação :"
        '
        'cboClass_
        '
        Me.cboClass_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboClass_.ArrowPersonalized = False
        Me.cboClass_.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cboClass_.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboClass_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboClass_.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboClass_.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboClass_.FormattingEnabled = True
        Me.cboClass_.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboClass_.ItemHeight = 17
        Me.cboClass_.Items.AddRange(New Object() {"TODAS", "PEDIDO", "OS", "NF", "COMPRA", "PROPOSTA", "REQUISIÇÃO", "P.COMPRA"})
        Me.cboClass_.Location = New System.Drawing.Point(113, 126)
        Me.cboClass_.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboClass_.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboClass_.MEULostFocusColor = System.Drawing.Color.White
        Me.cboClass_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboClass_.MEUWatermark = "Obrigatório"
        Me.cboClass_.Name = "cboClass_"
        Me.cboClass_.PassaFoco = Me.cboTipo_
        Me.cboClass_.Size = New System.Drawing.Size(140, 25)
        Me.cboClass_.SizeHeight = 25
        Me.cboClass_.TabIndex = 3
        Me.cboClass_.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboClass_.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Padrao
        Me.cboClass_.WaterMarkText = "Obrigatório"
        '
        'txtCSTTP
        '
        Me.txtCSTTP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCSTTP.ArrowPersonalized = False
        Me.txtCSTTP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCSTTP.BackColor = System.Drawing.Color.Snow
        Me.txtCSTTP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCSTTP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSTTP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCSTTP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCSTTP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCSTTP.Location = New System.Drawing.Point(155, 84)
        Me.txtCSTTP.MaxLength = 7
        Me.txtCSTTP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCSTTP.MEUDecimais = 2
        Me.txtCSTTP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCSTTP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCSTTP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCSTTP.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCSTTP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCSTTP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtCSTTP.Name = "txtCSTTP"
        Me.txtCSTTP.PassaFoco = Me.txtNatOPP
        Me.txtCSTTP.Size = New System.Drawing.Size(57, 25)
        Me.txtCSTTP.SizeHeight = 25
        Me.txtCSTTP.TabIndex = 1
        Me.txtCSTTP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCSTTP.UF = Nothing
        Me.txtCSTTP.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCSTTP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtCSTTP.WaterMarkText = "Obrigatório"
        '
        'txtNatOPP
        '
        Me.txtNatOPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNatOPP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNatOPP.ArrowPersonalized = False
        Me.txtNatOPP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtNatOPP.BackColor = System.Drawing.Color.Snow
        Me.txtNatOPP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNatOPP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNatOPP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNatOPP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNatOPP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNatOPP.Location = New System.Drawing.Point(420, 84)
        Me.txtNatOPP.MaxLength = 88888
        Me.txtNatOPP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNatOPP.MEUDecimais = 2
        Me.txtNatOPP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNatOPP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNatOPP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNatOPP.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNatOPP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNatOPP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtNatOPP.Name = "txtNatOPP"
        Me.txtNatOPP.PassaFoco = Me.cboClass_
        Me.txtNatOPP.Size = New System.Drawing.Size(542, 25)
        Me.txtNatOPP.SizeHeight = 25
        Me.txtNatOPP.TabIndex = 2
        Me.txtNatOPP.UF = Nothing
        Me.txtNatOPP.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNatOPP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtNatOPP.WaterMarkText = "Obrigatório"
        '
        'MetroLabel9
        '
        Me.MetroLabel9.AutoSize = True
        Me.MetroLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel9.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel9.Location = New System.Drawing.Point(16, 86)
        Me.MetroLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel9.Name = "MetroLabel9"
        Me.MetroLabel9.Size = New System.Drawing.Size(131, 19)
        Me.MetroLabel9.TabIndex = 77898
        Me.MetroLabel9.Text = "CST/CSOSN Padrão:"
        '
        'MetroLabel19
        '
        Me.MetroLabel19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel19.AutoSize = True
        Me.MetroLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel19.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel19.Location = New System.Drawing.Point(-54, 110)
        Me.MetroLabel19.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel19.Name = "MetroLabel19"
        Me.MetroLabel19.Size = New System.Drawing.Size(44, 19)
        Me.MetroLabel19.TabIndex = 3
        Me.MetroLabel19.Text = "Ativo:"
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel4.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel4.Location = New System.Drawing.Point(218, 86)
        Me.MetroLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(196, 19)
        Me.MetroLabel4.TabIndex = 77868
        Me.MetroLabel4.Text = "Natureza da Operação Padrão:"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(16, 42)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(70, 19)
        Me.SolarLabel1.TabIndex = 77866
        Me.SolarLabel1.Text = "Descrição:"
        '
        'txtNCoi
        '
        Me.txtNCoi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNCoi.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNCoi.ArrowPersonalized = False
        Me.txtNCoi.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtNCoi.BackColor = System.Drawing.Color.Snow
        Me.txtNCoi.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNCoi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNCoi.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNCoi.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNCoi.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNCoi.Location = New System.Drawing.Point(90, 42)
        Me.txtNCoi.MaxLength = 88888
        Me.txtNCoi.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNCoi.MEUDecimais = 2
        Me.txtNCoi.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNCoi.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNCoi.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNCoi.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNCoi.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNCoi.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtNCoi.Name = "txtNCoi"
        Me.txtNCoi.PassaFoco = Me.txtCSTTP
        Me.txtNCoi.Size = New System.Drawing.Size(871, 25)
        Me.txtNCoi.SizeHeight = 25
        Me.txtNCoi.TabIndex = 0
        Me.txtNCoi.UF = Nothing
        Me.txtNCoi.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNCoi.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtNCoi.WaterMarkText = "Obrigatório"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(16, 18)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(178, 19)
        Me.MetroLabel7.TabIndex = 77863
        Me.MetroLabel7.Text = "Dados da Operação Interna"
        '
        'lblCCoi
        '
        Me.lblCCoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCCoi.AutoSize = True
        Me.lblCCoi.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCCoi.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblCCoi.ForeColor = System.Drawing.Color.Red
        Me.lblCCoi.Location = New System.Drawing.Point(750, 18)
        Me.lblCCoi.Name = "lblCCoi"
        Me.lblCCoi.Size = New System.Drawing.Size(211, 19)
        Me.lblCCoi.TabIndex = 77862
        Me.lblCCoi.Text = "Operação Interna Código :00000"
        '
        'TabCoiCFOP
        '
        Me.TabCoiCFOP.Controls.Add(Me.lblMensagem2)
        Me.TabCoiCFOP.Controls.Add(Me.lblmensagem1)
        Me.TabCoiCFOP.Controls.Add(Me.dgCST)
        Me.TabCoiCFOP.Controls.Add(Me.lblOCOi)
        Me.TabCoiCFOP.Controls.Add(Me.dgVinculos)
        Me.TabCoiCFOP.Controls.Add(Me.SolarLabel4)
        Me.TabCoiCFOP.Controls.Add(Me.txtCFOPFE)
        Me.TabCoiCFOP.Controls.Add(Me.SolarLabel3)
        Me.TabCoiCFOP.Controls.Add(Me.txtCFOPDE)
        Me.TabCoiCFOP.Location = New System.Drawing.Point(4, 32)
        Me.TabCoiCFOP.Name = "TabCoiCFOP"
        Me.TabCoiCFOP.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCoiCFOP.Size = New System.Drawing.Size(991, 445)
        Me.TabCoiCFOP.TabIndex = 2
        Me.TabCoiCFOP.Text = "COI/ST/CFOP"
        Me.TabCoiCFOP.UseVisualStyleBackColor = True
        '
        'lblMensagem2
        '
        Me.lblMensagem2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem2.BackColor = System.Drawing.Color.White
        Me.lblMensagem2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem2.FlatAppearance.BorderSize = 0
        Me.lblMensagem2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem2.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem2.Image = CType(resources.GetObject("lblMensagem2.Image"), System.Drawing.Image)
        Me.lblMensagem2.Location = New System.Drawing.Point(205, 303)
        Me.lblMensagem2.Name = "lblMensagem2"
        Me.lblMensagem2.Size = New System.Drawing.Size(580, 91)
        Me.lblMensagem2.TabIndex = 78233
        Me.lblMensagem2.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem2.UseVisualStyleBackColor = False
        Me.lblMensagem2.Visible = False
        '
        'lblmensagem1
        '
        Me.lblmensagem1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblmensagem1.BackColor = System.Drawing.Color.White
        Me.lblmensagem1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblmensagem1.FlatAppearance.BorderSize = 0
        Me.lblmensagem1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblmensagem1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblmensagem1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblmensagem1.ForeColor = System.Drawing.Color.Gray
        Me.lblmensagem1.Image = CType(resources.GetObject("lblmensagem1.Image"), System.Drawing.Image)
        Me.lblmensagem1.Location = New System.Drawing.Point(205, 105)
        Me.lblmensagem1.Name = "lblmensagem1"
        Me.lblmensagem1.Size = New System.Drawing.Size(580, 91)
        Me.lblmensagem1.TabIndex = 78232
        Me.lblmensagem1.Text = "Não foi encontrado nenhum registro!"
        Me.lblmensagem1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblmensagem1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblmensagem1.UseVisualStyleBackColor = False
        Me.lblmensagem1.Visible = False
        '
        'dgCST
        '
        Me.dgCST.AllowUserToAddRows = False
        Me.dgCST.AllowUserToDeleteRows = False
        Me.dgCST.AllowUserToResizeRows = False
        Me.dgCST.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgCST.BackgroundColor = System.Drawing.Color.White
        Me.dgCST.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgCST.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgCST.ColumnHeadersHeight = 40
        Me.dgCST.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CST, Me.NST, Me.SelecionarCST})
        Me.dgCST.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgCST.EnableHeadersVisualStyles = False
        Me.dgCST.GridColor = System.Drawing.Color.White
        Me.dgCST.Location = New System.Drawing.Point(8, 62)
        Me.dgCST.Name = "dgCST"
        Me.dgCST.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgCST.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgCST.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgCST.Size = New System.Drawing.Size(975, 142)
        Me.dgCST.TabIndex = 78231
        '
        'CST
        '
        Me.CST.DataPropertyName = "CST"
        Me.CST.HeaderText = "CST"
        Me.CST.Name = "CST"
        Me.CST.ReadOnly = True
        Me.CST.Width = 64
        '
        'NST
        '
        Me.NST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NST.DataPropertyName = "NST"
        Me.NST.HeaderText = "NST"
        Me.NST.Name = "NST"
        Me.NST.ReadOnly = True
        '
        'SelecionarCST
        '
        Me.SelecionarCST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SelecionarCST.DataPropertyName = "SelecionarCST"
        Me.SelecionarCST.HeaderText = "Selecionar"
        Me.SelecionarCST.Name = "SelecionarCST"
        Me.SelecionarCST.ReadOnly = True
        Me.SelecionarCST.Width = 88
        '
        'lblOCOi
        '
        Me.lblOCOi.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.lblOCOi.Font = New System.Drawing.Font("Segoe UI", 14.75!, System.Drawing.FontStyle.Bold)
        Me.lblOCOi.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblOCOi.Location = New System.Drawing.Point(8, 207)
        Me.lblOCOi.Name = "lblOCOi"
        Me.lblOCOi.Size = New System.Drawing.Size(975, 29)
        Me.lblOCOi.TabIndex = 78230
        Me.lblOCOi.Text = "VÍNCULOS PRONTOS PARA UTILIZAR PARA A OPERAÇÃO INTERNA SELECIONADA"
        Me.lblOCOi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgVinculos
        '
        Me.dgVinculos.AllowUserToAddRows = False
        Me.dgVinculos.AllowUserToDeleteRows = False
        Me.dgVinculos.AllowUserToResizeRows = False
        Me.dgVinculos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgVinculos.BackgroundColor = System.Drawing.Color.White
        Me.dgVinculos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgVinculos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgVinculos.ColumnHeadersHeight = 40
        Me.dgVinculos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CSTV, Me.CCFOPDE, Me.CCFOPFE, Me.NCFOP, Me.Remover, Me.ID, Me.OCCOI})
        Me.dgVinculos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgVinculos.EnableHeadersVisualStyles = False
        Me.dgVinculos.GridColor = System.Drawing.Color.White
        Me.dgVinculos.Location = New System.Drawing.Point(8, 239)
        Me.dgVinculos.Name = "dgVinculos"
        Me.dgVinculos.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgVinculos.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgVinculos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgVinculos.Size = New System.Drawing.Size(975, 200)
        Me.dgVinculos.TabIndex = 78014
        '
        'CSTV
        '
        Me.CSTV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CSTV.DataPropertyName = "CST"
        Me.CSTV.HeaderText = "CST"
        Me.CSTV.Name = "CSTV"
        Me.CSTV.ReadOnly = True
        '
        'CCFOPDE
        '
        Me.CCFOPDE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CCFOPDE.DataPropertyName = "CCFOPDE"
        Me.CCFOPDE.HeaderText = "CFOP D.E"
        Me.CCFOPDE.Name = "CCFOPDE"
        Me.CCFOPDE.ReadOnly = True
        Me.CCFOPDE.ToolTipText = "CFOP Dentro do Estado"
        '
        'CCFOPFE
        '
        Me.CCFOPFE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CCFOPFE.DataPropertyName = "CCFOPFE"
        Me.CCFOPFE.HeaderText = "CFOP F.E"
        Me.CCFOPFE.Name = "CCFOPFE"
        Me.CCFOPFE.ReadOnly = True
        Me.CCFOPFE.ToolTipText = "CFOP Fora do Estado"
        '
        'NCFOP
        '
        Me.NCFOP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NCFOP.DataPropertyName = "NCFOP"
        Me.NCFOP.HeaderText = "Descrição CFOP *"
        Me.NCFOP.Name = "NCFOP"
        Me.NCFOP.ReadOnly = True
        '
        'Remover
        '
        Me.Remover.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Remover.DataPropertyName = "Remover"
        Me.Remover.HeaderText = "Remover"
        Me.Remover.Image = My.Resources.Resources.lixeira16Preto
        Me.Remover.Name = "Remover"
        Me.Remover.ReadOnly = True
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 48
        '
        'OCCOI
        '
        Me.OCCOI.DataPropertyName = "CCOI"
        Me.OCCOI.HeaderText = "CCOI"
        Me.OCCOI.Name = "OCCOI"
        Me.OCCOI.ReadOnly = True
        Me.OCCOI.Visible = False
        Me.OCCOI.Width = 72
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SolarLabel4.Location = New System.Drawing.Point(496, 6)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(140, 19)
        Me.SolarLabel4.TabIndex = 77870
        Me.SolarLabel4.Text = "CFOP Fora do Estado"
        '
        'txtCFOPFE
        '
        Me.txtCFOPFE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCFOPFE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCFOPFE.ArrowPersonalized = False
        Me.txtCFOPFE.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCFOPFE.BackColor = System.Drawing.Color.White
        Me.txtCFOPFE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCFOPFE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCFOPFE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCFOPFE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCFOPFE.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCFOPFE.Location = New System.Drawing.Point(500, 31)
        Me.txtCFOPFE.MaxLength = 88888
        Me.txtCFOPFE.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCFOPFE.MEUDecimais = 2
        Me.txtCFOPFE.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCFOPFE.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCFOPFE.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCFOPFE.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCFOPFE.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCFOPFE.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtCFOPFE.Name = "txtCFOPFE"
        Me.txtCFOPFE.PassaFoco = Nothing
        Me.txtCFOPFE.Size = New System.Drawing.Size(483, 25)
        Me.txtCFOPFE.SizeHeight = 25
        Me.txtCFOPFE.TabIndex = 77869
        Me.txtCFOPFE.UF = Nothing
        Me.txtCFOPFE.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCFOPFE.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtCFOPFE.WaterMarkText = "INFORME O CFOP NAS OPERAÇÔES PARA FORA DO ESTADO"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Green
        Me.SolarLabel3.Location = New System.Drawing.Point(18, 6)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(156, 19)
        Me.SolarLabel3.TabIndex = 77868
        Me.SolarLabel3.Text = "CFOP Dentro do Estado"
        '
        'txtCFOPDE
        '
        Me.txtCFOPDE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCFOPDE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCFOPDE.ArrowPersonalized = False
        Me.txtCFOPDE.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCFOPDE.BackColor = System.Drawing.Color.White
        Me.txtCFOPDE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCFOPDE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCFOPDE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCFOPDE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCFOPDE.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCFOPDE.Location = New System.Drawing.Point(8, 31)
        Me.txtCFOPDE.MaxLength = 88888
        Me.txtCFOPDE.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCFOPDE.MEUDecimais = 2
        Me.txtCFOPDE.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCFOPDE.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCFOPDE.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCFOPDE.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCFOPDE.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCFOPDE.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtCFOPDE.Name = "txtCFOPDE"
        Me.txtCFOPDE.PassaFoco = Me.txtCFOPFE
        Me.txtCFOPDE.Size = New System.Drawing.Size(486, 25)
        Me.txtCFOPDE.SizeHeight = 25
        Me.txtCFOPDE.TabIndex = 77867
        Me.txtCFOPDE.UF = Nothing
        Me.txtCFOPDE.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCFOPDE.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Personalizado
        Me.txtCFOPDE.WaterMarkText = "INFORME O CFOP NAS OPERAÇÔES PARA DENTRO DO ESTADO"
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(999, 42)
        Me.SolarBarraMenu.TabIndex = 77945
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(404, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Operações Internas"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(942, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.coi128b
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
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 566)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(999, 28)
        Me.SolarPanel1.TabIndex = 77944
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(648, 7)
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
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 524)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(995, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 524)
        Me.Label1.TabIndex = 78179
        '
        'frmCOI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(999, 594)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.tabDados)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.SolarPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmCOI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Operações Internas"
        Me.tabDados.ResumeLayout(False)
        Me.TabRelacao.ResumeLayout(False)
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCadastro.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.TabCoiCFOP.ResumeLayout(False)
        Me.TabCoiCFOP.PerformLayout()
        CType(Me.dgCST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgVinculos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
