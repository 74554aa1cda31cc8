<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNCM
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
    'Pode ser modificado usando-se o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNCM))
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.tabNCM = New System.Windows.Forms.TabControl()
        Me.tabRelacao = New System.Windows.Forms.TabPage()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.MetroLabel2 = New Solar.Core.SolarLabel()
        Me.cboCofins_ = New Solar.Core.SolarComboBox_()
        Me.MetroLabel146 = New Solar.Core.SolarLabel()
        Me.cboPIS_ = New Solar.Core.SolarComboBox_()
        Me.optNNCM = New System.Windows.Forms.RadioButton()
        Me.optNCM = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.TabCadastro = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.cboCOFINS = New Solar.Core.SolarComboBox_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.cboPIS = New Solar.Core.SolarComboBox_()
        Me.cboUN = New Solar.Core.SolarComboBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.txtNNCM = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.txtNCM = New Solar.Core.SolarTextBox_()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.txtNCM_ = New Solar.Core.SolarTextBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabNCM.SuspendLayout()
        Me.tabRelacao.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCadastro.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.btnLimpar.Location = New System.Drawing.Point(742, 511)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 77952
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
        Me.btnPesquisar.Location = New System.Drawing.Point(385, 512)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 77951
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
        Me.btnExcluir.Location = New System.Drawing.Point(259, 512)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 77950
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
        Me.btnEditar.Location = New System.Drawing.Point(133, 512)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 77949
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
        Me.btnNovo.Location = New System.Drawing.Point(7, 512)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 77948
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'tabNCM
        '
        Me.tabNCM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabNCM.Controls.Add(Me.tabRelacao)
        Me.tabNCM.Controls.Add(Me.TabCadastro)
        Me.tabNCM.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabNCM.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabNCM.Location = New System.Drawing.Point(0, 43)
        Me.tabNCM.Name = "tabNCM"
        Me.tabNCM.Padding = New System.Drawing.Point(24, 5)
        Me.tabNCM.SelectedIndex = 0
        Me.tabNCM.Size = New System.Drawing.Size(872, 462)
        Me.tabNCM.TabIndex = 77953
        '
        'tabRelacao
        '
        Me.tabRelacao.Controls.Add(Me.pnBusca)
        Me.tabRelacao.Controls.Add(Me.lblMensagem)
        Me.tabRelacao.Controls.Add(Me.lstResultado)
        Me.tabRelacao.Location = New System.Drawing.Point(4, 32)
        Me.tabRelacao.Name = "tabRelacao"
        Me.tabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelacao.Size = New System.Drawing.Size(864, 426)
        Me.tabRelacao.TabIndex = 0
        Me.tabRelacao.Text = "Relação dos NCM's"
        Me.tabRelacao.UseVisualStyleBackColor = True
        '
        'pnBusca
        '
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.lblResult)
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.MetroLabel2)
        Me.pnBusca.Controls.Add(Me.cboCofins_)
        Me.pnBusca.Controls.Add(Me.MetroLabel146)
        Me.pnBusca.Controls.Add(Me.cboPIS_)
        Me.pnBusca.Controls.Add(Me.optNNCM)
        Me.pnBusca.Controls.Add(Me.optNCM)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnBusca.Location = New System.Drawing.Point(3, 3)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(858, 88)
        Me.pnBusca.TabIndex = 77951
        '
        'lblResult
        '
        Me.lblResult.BackColor = System.Drawing.Color.White
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblResult.Location = New System.Drawing.Point(555, 60)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(289, 23)
        Me.lblResult.TabIndex = 77975
        Me.lblResult.Text = "Aguarde Carregando !!!"
        Me.lblResult.Visible = False
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(547, 19)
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
        Me.MetroLabel2.Size = New System.Drawing.Size(54, 19)
        Me.MetroLabel2.TabIndex = 77972
        Me.MetroLabel2.Text = "Cofins :"
        '
        'cboCofins_
        '
        Me.cboCofins_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCofins_.ArrowPersonalized = False
        Me.cboCofins_.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Metro
        Me.cboCofins_.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCofins_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCofins_.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCofins_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCofins_.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboCofins_.FormattingEnabled = True
        Me.cboCofins_.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCofins_.ItemHeight = 17
        Me.cboCofins_.Items.AddRange(New Object() {"", "01 Operação Tributável com Alíquota Básica", "02 Operação Tributável com Alíquota Diferenciada", "03 Operação Tributável com Alíquota por Unidade de Medida de Produto", "04 Operação Tributável Monofásica - Revenda a Alíquota Zero", "05 Operação Tributável por Substituição Tributária", "06 Operação Tributável a Alíquota Zero", "07 Operação Isenta da Contribuição", "08 Operação sem Incidência da Contribuição", "09 Operação com Suspensão da Contribuição", "49 Outras Operações de Saída", "50 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "51 Operação com Direito a Crédito – Vinculada Exclusivamente a Receita Não Tributada no Mercado Interno", "52 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita de Exportação", "53 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "54 Operação com Direito a Crédito - Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "55 Operação com Direito a Crédito - Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "56 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "60 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "61 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Não-Tributada no Mercado Interno", "62 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita de Exportação", "63 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "64 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "65 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "66 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "67 Crédito Presumido - Outras Operações", "70 Operação de Aquisição sem Direito a Crédito", "71 Operação de Aquisição com Isenção", "72 Operação de Aquisição com Suspensão", "73 Operação de Aquisição a Alíquota Zero", "74 Operação de Aquisição sem Incidência da Contribuição", "75 Operação de Aquisição por Substituição Tributária", "98 Outras Operações de Entrada", "99 Outras Operações"})
        Me.cboCofins_.Location = New System.Drawing.Point(169, 58)
        Me.cboCofins_.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboCofins_.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCofins_.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCofins_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboCofins_.MEUWatermark = "Opcional"
        Me.cboCofins_.Name = "cboCofins_"
        Me.cboCofins_.PassaFoco = Nothing
        Me.cboCofins_.Size = New System.Drawing.Size(372, 25)
        Me.cboCofins_.SizeHeight = 25
        Me.cboCofins_.TabIndex = 77971
        Me.cboCofins_.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCofins_.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Habilitado
        Me.cboCofins_.WaterMarkText = "Opcional"
        '
        'MetroLabel146
        '
        Me.MetroLabel146.AutoSize = True
        Me.MetroLabel146.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel146.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel146.ForeColor = System.Drawing.Color.SteelBlue
        Me.MetroLabel146.Location = New System.Drawing.Point(114, 32)
        Me.MetroLabel146.Name = "MetroLabel146"
        Me.MetroLabel146.Size = New System.Drawing.Size(29, 19)
        Me.MetroLabel146.TabIndex = 77970
        Me.MetroLabel146.Text = "Pis:"
        '
        'cboPIS_
        '
        Me.cboPIS_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboPIS_.ArrowPersonalized = False
        Me.cboPIS_.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Metro
        Me.cboPIS_.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboPIS_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboPIS_.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPIS_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboPIS_.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboPIS_.FormattingEnabled = True
        Me.cboPIS_.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboPIS_.ItemHeight = 17
        Me.cboPIS_.Items.AddRange(New Object() {"", "01 Operação Tributável com Alíquota Básica", "02 Operação Tributável com Alíquota Diferenciada", "03 Operação Tributável com Alíquota por Unidade de Medida de Produto", "04 Operação Tributável Monofásica - Revenda a Alíquota Zero", "05 Operação Tributável por Substituição Tributária", "06 Operação Tributável a Alíquota Zero", "07 Operação Isenta da Contribuição", "08 Operação sem Incidência da Contribuição", "09 Operação com Suspensão da Contribuição", "49 Outras Operações de Saída", "50 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "51 Operação com Direito a Crédito – Vinculada Exclusivamente a Receita Não Tributada no Mercado Interno", "52 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita de Exportação", "53 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "54 Operação com Direito a Crédito - Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "55 Operação com Direito a Crédito - Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "56 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "60 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "61 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Não-Tributada no Mercado Interno", "62 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita de Exportação", "63 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "64 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "65 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "66 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "67 Crédito Presumido - Outras Operações", "70 Operação de Aquisição sem Direito a Crédito", "71 Operação de Aquisição com Isenção", "72 Operação de Aquisição com Suspensão", "73 Operação de Aquisição a Alíquota Zero", "74 Operação de Aquisição sem Incidência da Contribuição", "75 Operação de Aquisição por Substituição Tributária", "98 Outras Operações de Entrada", "99 Outras Operações"})
        Me.cboPIS_.Location = New System.Drawing.Point(169, 28)
        Me.cboPIS_.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboPIS_.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboPIS_.MEULostFocusColor = System.Drawing.Color.White
        Me.cboPIS_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboPIS_.MEUWatermark = "Opcional"
        Me.cboPIS_.Name = "cboPIS_"
        Me.cboPIS_.PassaFoco = Nothing
        Me.cboPIS_.Size = New System.Drawing.Size(372, 25)
        Me.cboPIS_.SizeHeight = 25
        Me.cboPIS_.TabIndex = 77969
        Me.cboPIS_.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboPIS_.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Habilitado
        Me.cboPIS_.WaterMarkText = "Opcional"
        '
        'optNNCM
        '
        Me.optNNCM.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNNCM.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNNCM.Location = New System.Drawing.Point(224, 6)
        Me.optNNCM.Name = "optNNCM"
        Me.optNNCM.Size = New System.Drawing.Size(155, 19)
        Me.optNNCM.TabIndex = 24
        Me.optNNCM.Text = "Descrição"
        '
        'optNCM
        '
        Me.optNCM.Checked = True
        Me.optNCM.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNCM.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNCM.Location = New System.Drawing.Point(117, 6)
        Me.optNCM.Name = "optNCM"
        Me.optNCM.Size = New System.Drawing.Size(101, 19)
        Me.optNCM.TabIndex = 22
        Me.optNCM.TabStop = True
        Me.optNCM.Text = "NCM Código"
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
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Metro
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtParametro.Location = New System.Drawing.Point(555, 32)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.t_normal
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(289, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Habilitado
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'lblMensagem
        '
        Me.lblMensagem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem.BackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderSize = 0
        Me.lblMensagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem.Image = CType(resources.GetObject("lblMensagem.Image"), System.Drawing.Image)
        Me.lblMensagem.Location = New System.Drawing.Point(45, 182)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(765, 122)
        Me.lblMensagem.TabIndex = 77950
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'lstResultado
        '
        Me.lstResultado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstResultado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstResultado.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultado.FormattingEnabled = True
        Me.lstResultado.ItemHeight = 18
        Me.lstResultado.Location = New System.Drawing.Point(3, 93)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(855, 324)
        Me.lstResultado.TabIndex = 77949
        '
        'TabCadastro
        '
        Me.TabCadastro.Controls.Add(Me.pnCadastros)
        Me.TabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.TabCadastro.Name = "TabCadastro"
        Me.TabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastro.Size = New System.Drawing.Size(864, 426)
        Me.TabCadastro.TabIndex = 1
        Me.TabCadastro.Text = "Dados do Cadastro"
        Me.TabCadastro.UseVisualStyleBackColor = True
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.SolarLabel6)
        Me.pnCadastros.Controls.Add(Me.SolarLabel4)
        Me.pnCadastros.Controls.Add(Me.cboCOFINS)
        Me.pnCadastros.Controls.Add(Me.SolarLabel5)
        Me.pnCadastros.Controls.Add(Me.cboPIS)
        Me.pnCadastros.Controls.Add(Me.cboUN)
        Me.pnCadastros.Controls.Add(Me.SolarLabel3)
        Me.pnCadastros.Controls.Add(Me.SolarLabel2)
        Me.pnCadastros.Controls.Add(Me.txtNNCM)
        Me.pnCadastros.Controls.Add(Me.SolarLabel1)
        Me.pnCadastros.Controls.Add(Me.txtNCM)
        Me.pnCadastros.Controls.Add(Me.MetroLabel7)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(858, 420)
        Me.pnCadastros.TabIndex = 0
        '
        'SolarLabel6
        '
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.SolarLabel6.Location = New System.Drawing.Point(22, 217)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(130, 19)
        Me.SolarLabel6.TabIndex = 77977
        Me.SolarLabel6.Text = "Outras Informações"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(109, 309)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(54, 19)
        Me.SolarLabel4.TabIndex = 77976
        Me.SolarLabel4.Text = "Cofins :"
        '
        'cboCOFINS
        '
        Me.cboCOFINS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCOFINS.ArrowPersonalized = False
        Me.cboCOFINS.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Metro
        Me.cboCOFINS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCOFINS.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCOFINS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCOFINS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCOFINS.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboCOFINS.FormattingEnabled = True
        Me.cboCOFINS.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCOFINS.ItemHeight = 17
        Me.cboCOFINS.Items.AddRange(New Object() {"", "01 Operação Tributável com Alíquota Básica", "02 Operação Tributável com Alíquota Diferenciada", "03 Operação Tributável com Alíquota por Unidade de Medida de Produto", "04 Operação Tributável Monofásica - Revenda a Alíquota Zero", "05 Operação Tributável por Substituição Tributária", "06 Operação Tributável a Alíquota Zero", "07 Operação Isenta da Contribuição", "08 Operação sem Incidência da Contribuição", "09 Operação com Suspensão da Contribuição", "49 Outras Operações de Saída", "50 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "51 Operação com Direito a Crédito – Vinculada Exclusivamente a Receita Não Tributada no Mercado Interno", "52 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita de Exportação", "53 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "54 Operação com Direito a Crédito - Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "55 Operação com Direito a Crédito - Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "56 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "60 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "61 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Não-Tributada no Mercado Interno", "62 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita de Exportação", "63 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "64 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "65 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "66 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "67 Crédito Presumido - Outras Operações", "70 Operação de Aquisição sem Direito a Crédito", "71 Operação de Aquisição com Isenção", "72 Operação de Aquisição com Suspensão", "73 Operação de Aquisição a Alíquota Zero", "74 Operação de Aquisição sem Incidência da Contribuição", "75 Operação de Aquisição por Substituição Tributária", "98 Outras Operações de Entrada", "99 Outras Operações"})
        Me.cboCOFINS.Location = New System.Drawing.Point(164, 309)
        Me.cboCOFINS.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboCOFINS.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCOFINS.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCOFINS.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboCOFINS.MEUWatermark = "Opcional"
        Me.cboCOFINS.Name = "cboCOFINS"
        Me.cboCOFINS.PassaFoco = Nothing
        Me.cboCOFINS.Size = New System.Drawing.Size(671, 25)
        Me.cboCOFINS.SizeHeight = 25
        Me.cboCOFINS.TabIndex = 4
        Me.cboCOFINS.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCOFINS.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Habilitado
        Me.cboCOFINS.WaterMarkText = "Opcional"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel5.Location = New System.Drawing.Point(109, 283)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(53, 19)
        Me.SolarLabel5.TabIndex = 77974
        Me.SolarLabel5.Text = "Pis      :"
        '
        'cboPIS
        '
        Me.cboPIS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboPIS.ArrowPersonalized = False
        Me.cboPIS.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Metro
        Me.cboPIS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboPIS.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboPIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPIS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboPIS.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboPIS.FormattingEnabled = True
        Me.cboPIS.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboPIS.ItemHeight = 17
        Me.cboPIS.Items.AddRange(New Object() {"", "01 Operação Tributável com Alíquota Básica", "02 Operação Tributável com Alíquota Diferenciada", "03 Operação Tributável com Alíquota por Unidade de Medida de Produto", "04 Operação Tributável Monofásica - Revenda a Alíquota Zero", "05 Operação Tributável por Substituição Tributária", "06 Operação Tributável a Alíquota Zero", "07 Operação Isenta da Contribuição", "08 Operação sem Incidência da Contribuição", "09 Operação com Suspensão da Contribuição", "49 Outras Operações de Saída", "50 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "51 Operação com Direito a Crédito – Vinculada Exclusivamente a Receita Não Tributada no Mercado Interno", "52 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita de Exportação", "53 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "54 Operação com Direito a Crédito - Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "55 Operação com Direito a Crédito - Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "56 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "60 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "61 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Não-Tributada no Mercado Interno", "62 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita de Exportação", "63 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "64 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "65 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "66 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "67 Crédito Presumido - Outras Operações", "70 Operação de Aquisição sem Direito a Crédito", "71 Operação de Aquisição com Isenção", "72 Operação de Aquisição com Suspensão", "73 Operação de Aquisição a Alíquota Zero", "74 Operação de Aquisição sem Incidência da Contribuição", "75 Operação de Aquisição por Substituição Tributária", "98 Outras Operações de Entrada", "99 Outras Operações"})
        Me.cboPIS.Location = New System.Drawing.Point(164, 279)
        Me.cboPIS.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboPIS.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboPIS.MEULostFocusColor = System.Drawing.Color.White
        Me.cboPIS.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboPIS.MEUWatermark = "Opcional"
        Me.cboPIS.Name = "cboPIS"
        Me.cboPIS.PassaFoco = Me.cboCOFINS
        Me.cboPIS.Size = New System.Drawing.Size(671, 25)
        Me.cboPIS.SizeHeight = 25
        Me.cboPIS.TabIndex = 3
        Me.cboPIS.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboPIS.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Habilitado
        Me.cboPIS.WaterMarkText = "Opcional"
        '
        'cboUN
        '
        Me.cboUN.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboUN.ArrowPersonalized = False
        Me.cboUN.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Metro
        Me.cboUN.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboUN.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboUN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUN.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboUN.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboUN.FormattingEnabled = True
        Me.cboUN.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboUN.ItemHeight = 17
        Me.cboUN.Items.AddRange(New Object() {"PC", "UN", "CX", "KG", "MT", "SC", "BD", "CT", "EL", "FD", "GL", "JG", "KM", "LT", "BR", "TB", "CJ", "CE", "TN", "ML", "GR", "M3", "PT", "CM", "M2", "FR", "DS", "MIL", "BO", "ST", "HR"})
        Me.cboUN.Location = New System.Drawing.Point(164, 249)
        Me.cboUN.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboUN.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboUN.MEULostFocusColor = System.Drawing.Color.White
        Me.cboUN.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboUN.MEUWatermark = "Opcional"
        Me.cboUN.Name = "cboUN"
        Me.cboUN.PassaFoco = Me.cboPIS
        Me.cboUN.Size = New System.Drawing.Size(55, 25)
        Me.cboUN.SizeHeight = 25
        Me.cboUN.TabIndex = 2
        Me.cboUN.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboUN.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Habilitado
        Me.cboUN.WaterMarkText = "Opcional"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(22, 249)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(136, 19)
        Me.SolarLabel3.TabIndex = 77873
        Me.SolarLabel3.Text = "Unidade de Medida :"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(22, 88)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(74, 19)
        Me.SolarLabel2.TabIndex = 77871
        Me.SolarLabel2.Text = "Descrição :"
        '
        'txtNNCM
        '
        Me.txtNNCM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNNCM.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNNCM.ArrowPersonalized = False
        Me.txtNNCM.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Metro
        Me.txtNNCM.BackColor = System.Drawing.Color.Snow
        Me.txtNNCM.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNNCM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNNCM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNNCM.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNNCM.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNNCM.Location = New System.Drawing.Point(102, 88)
        Me.txtNNCM.MaxLength = 88888
        Me.txtNNCM.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNNCM.MEUDecimais = 2
        Me.txtNNCM.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNNCM.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNNCM.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNNCM.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNNCM.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNNCM.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.t_normal
        Me.txtNNCM.Multiline = True
        Me.txtNNCM.Name = "txtNNCM"
        Me.txtNNCM.PassaFoco = Me.cboUN
        Me.txtNNCM.Size = New System.Drawing.Size(733, 103)
        Me.txtNNCM.SizeHeight = 25
        Me.txtNNCM.TabIndex = 1
        Me.txtNNCM.UF = Nothing
        Me.txtNNCM.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNNCM.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Habilitado
        Me.txtNNCM.WaterMarkText = "Obrigatório"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(22, 57)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(60, 19)
        Me.SolarLabel1.TabIndex = 77869
        Me.SolarLabel1.Text = "Código :"
        '
        'txtNCM
        '
        Me.txtNCM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNCM.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNCM.ArrowPersonalized = False
        Me.txtNCM.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Metro
        Me.txtNCM.BackColor = System.Drawing.Color.Snow
        Me.txtNCM.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNCM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNCM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNCM.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNCM.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNCM.Location = New System.Drawing.Point(88, 57)
        Me.txtNCM.MaxLength = 8
        Me.txtNCM.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNCM.MEUDecimais = 2
        Me.txtNCM.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNCM.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNCM.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNCM.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNCM.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNCM.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.t_Inteiro
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.PassaFoco = Me.txtNCM
        Me.txtNCM.Size = New System.Drawing.Size(85, 25)
        Me.txtNCM.SizeHeight = 25
        Me.txtNCM.TabIndex = 0
        Me.txtNCM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNCM.UF = Nothing
        Me.txtNCM.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNCM.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Habilitado
        Me.txtNCM.WaterMarkText = "Obrigatório"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(22, 33)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(104, 19)
        Me.MetroLabel7.TabIndex = 77868
        Me.MetroLabel7.Text = "Dados do NCM"
        '
        'SolarLabel7
        '
        Me.SolarLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(578, 516)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(60, 19)
        Me.SolarLabel7.TabIndex = 77955
        Me.SolarLabel7.Text = "Código :"
        '
        'txtNCM_
        '
        Me.txtNCM_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNCM_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNCM_.ArrowPersonalized = False
        Me.txtNCM_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Metro
        Me.txtNCM_.BackColor = System.Drawing.SystemColors.Window
        Me.txtNCM_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNCM_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNCM_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNCM_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNCM_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNCM_.Location = New System.Drawing.Point(644, 516)
        Me.txtNCM_.MaxLength = 8
        Me.txtNCM_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtNCM_.MEUDecimais = 2
        Me.txtNCM_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNCM_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNCM_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNCM_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNCM_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNCM_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.t_normal
        Me.txtNCM_.Name = "txtNCM_"
        Me.txtNCM_.PassaFoco = Nothing
        Me.txtNCM_.Size = New System.Drawing.Size(92, 25)
        Me.txtNCM_.SizeHeight = 25
        Me.txtNCM_.TabIndex = 77954
        Me.txtNCM_.UF = Nothing
        Me.txtNCM_.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNCM_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Habilitado
        Me.txtNCM_.WaterMarkText = "Código NCM"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 547)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(872, 28)
        Me.SolarPanel1.TabIndex = 77947
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(521, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(872, 42)
        Me.SolarBarraMenu.TabIndex = 77946
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(526, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Nomeclarura Comum do Mercosul (NCM)"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(815, 9)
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
        Me.NsControlButton2.TabIndex = 78135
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
        Me.NsControlButton1.TabIndex = 78134
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.NCMBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 505)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(868, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 505)
        Me.Label1.TabIndex = 78179
        '
        'frmNCM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(872, 575)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarLabel7)
        Me.Controls.Add(Me.txtNCM_)
        Me.Controls.Add(Me.tabNCM)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmNCM"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nomeclarura Comum do Mercosul"
        Me.tabNCM.ResumeLayout(False)
        Me.tabRelacao.ResumeLayout(False)
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCadastro.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Private WithEvents btnLimpar As System.Windows.Forms.Button
    Private WithEvents btnPesquisar As System.Windows.Forms.Button
    Private WithEvents btnExcluir As System.Windows.Forms.Button
    Private WithEvents btnEditar As System.Windows.Forms.Button
    Private WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents tabNCM As System.Windows.Forms.TabControl
    Friend WithEvents tabRelacao As System.Windows.Forms.TabPage
    Friend WithEvents TabCadastro As System.Windows.Forms.TabPage
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents lstResultado As System.Windows.Forms.ListBox
    Friend WithEvents pnBusca As Solar.Core.SolarPanel
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Private WithEvents MetroLabel2 As Solar.Core.SolarLabel
    Public WithEvents cboCofins_ As Solar.Core.SolarComboBox_
    Private WithEvents MetroLabel146 As Solar.Core.SolarLabel
    Public WithEvents cboPIS_ As Solar.Core.SolarComboBox_
    Friend WithEvents optNNCM As System.Windows.Forms.RadioButton
    Friend WithEvents optNCM As System.Windows.Forms.RadioButton
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtParametro As Solar.Core.SolarTextBox_
    Friend WithEvents pnCadastros As Solar.Core.SolarPanel
    Private WithEvents SolarLabel6 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Public WithEvents cboCOFINS As Solar.Core.SolarComboBox_
    Private WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Public WithEvents cboPIS As Solar.Core.SolarComboBox_
    Public WithEvents cboUN As Solar.Core.SolarComboBox_
    Private WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Public WithEvents txtNNCM As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Public WithEvents txtNCM As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel7 As Solar.Core.SolarLabel
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Public WithEvents txtNCM_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel7 As Solar.Core.SolarLabel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
