<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParametros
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametros))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckedListOpcao = New System.Windows.Forms.CheckedListBox()
        Me.CheckedListFiltro = New System.Windows.Forms.CheckedListBox()
        Me.txtFavorecido = New Solar.Core.SolarTextBox_()
        Me.cboAgrupar = New Solar.Core.SolarComboBox_()
        Me.cboFiltrar = New Solar.Core.SolarComboBox_()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtFin = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.dtIni = New Solar.Core.SolarDataPicker_()
        Me.KachClazz1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optVerN = New System.Windows.Forms.RadioButton()
        Me.optVerS = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboApenas = New Solar.Core.SolarComboBox_()
        Me.btnDesistir = New Solar.Core.SolarUIButton()
        Me.btnImprimir = New Solar.Core.SolarUIButton()
        Me.cboOrdenar = New Solar.Core.SolarComboBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.Pb = New Solar.Core.ProgressbarWithPercentage()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NsGroupBox1.SuspendLayout()
        Me.NsGroupBox2.SuspendLayout()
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
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(877, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 374)
        Me.Label1.TabIndex = 78193
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 374)
        Me.lblLeft.TabIndex = 78192
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'CheckedListOpcao
        '
        Me.CheckedListOpcao.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CheckedListOpcao.CheckOnClick = True
        Me.CheckedListOpcao.ColumnWidth = 280
        Me.CheckedListOpcao.ForeColor = System.Drawing.Color.SteelBlue
        Me.CheckedListOpcao.FormattingEnabled = True
        Me.CheckedListOpcao.Items.AddRange(New Object() {"Relatório Padrão", "........", "Clientes que Mais Compram / Período", "Vendedores que Mais Vendem / Período", "Produtos que Mais Vendem / Período", "Produtos que Menos Vendem / Período", ".......", "Notas Fiscais Canceladas / Período", ".......", "Vendas no Período / CFOP", "Vendas no Período / Clientes", "Vendas no Período / Operação Internas", "Vendas no Período / Produtos", "Vendas no Período / Serviços", "Vendas no Período / Produtos-Clientes", "Vendas no Período / Produtos Monifáricos", "Vendas no Período / Serviços-Clientes", "Vendas no Período / Situação Tributária", ".......", "Vendas no Período GRUPO/SUBGRUPO e SEÇÃO", "Produtos em Estoque NÃO VENDIDOS nos ultimos (X)...", "....Meses - GRUPO/SUBGRUPO e SEÇÃO"})
        Me.CheckedListOpcao.Location = New System.Drawing.Point(12, 208)
        Me.CheckedListOpcao.MultiColumn = True
        Me.CheckedListOpcao.Name = "CheckedListOpcao"
        Me.CheckedListOpcao.Size = New System.Drawing.Size(574, 195)
        Me.CheckedListOpcao.TabIndex = 78228
        Me.CheckedListOpcao.ThreeDCheckBoxes = True
        Me.ToolTip1.SetToolTip(Me.CheckedListOpcao, "Alguns Filtros poderão não ter efeito dependento as opções de Relatórios Escolhid" & _
        "as.")
        '
        'CheckedListFiltro
        '
        Me.CheckedListFiltro.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CheckedListFiltro.CheckOnClick = True
        Me.CheckedListFiltro.ColumnWidth = 170
        Me.CheckedListFiltro.ForeColor = System.Drawing.Color.SteelBlue
        Me.CheckedListFiltro.FormattingEnabled = True
        Me.CheckedListFiltro.Items.AddRange(New Object() {"Não quero Filtros", "........", "Código da Operação Interna", "Código do Cliente", "Código do Produto", "Código do Vendedor", "Código do CFOP", "Código da CST/CSOSN", "Descrição do Produto", "Descrição do CFOP Contenha...", "Documento", "Nome da Operação Interna", "Nome do Cliente", "Nome do Vendedor", "Observação da Venda", "Por Valor da Venda", "Por Valor do Produto", "Referência do Produto"})
        Me.CheckedListFiltro.Location = New System.Drawing.Point(12, 48)
        Me.CheckedListFiltro.MultiColumn = True
        Me.CheckedListFiltro.Name = "CheckedListFiltro"
        Me.CheckedListFiltro.Size = New System.Drawing.Size(528, 120)
        Me.CheckedListFiltro.TabIndex = 78229
        Me.CheckedListFiltro.ThreeDCheckBoxes = True
        Me.ToolTip1.SetToolTip(Me.CheckedListFiltro, "Quando o Filtro usado for relacionado à Produto(s), neste caso você pode também u" & _
        "sar o filtro para pesquisar um serviço.")
        '
        'txtFavorecido
        '
        Me.txtFavorecido.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFavorecido.ArrowPersonalized = False
        Me.txtFavorecido.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Blue
        Me.txtFavorecido.BackColor = System.Drawing.Color.Snow
        Me.txtFavorecido.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFavorecido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFavorecido.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFavorecido.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFavorecido.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.[Small]
        Me.txtFavorecido.Location = New System.Drawing.Point(546, 71)
        Me.txtFavorecido.MaxLength = 888888
        Me.txtFavorecido.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NAO
        Me.txtFavorecido.MEUDecimais = 2
        Me.txtFavorecido.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFavorecido.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFavorecido.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtFavorecido.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFavorecido.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFavorecido.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtFavorecido.Name = "txtFavorecido"
        Me.txtFavorecido.PassaFoco = Nothing
        Me.txtFavorecido.Size = New System.Drawing.Size(328, 25)
        Me.txtFavorecido.SizeHeight = 25
        Me.txtFavorecido.TabIndex = 78226
        Me.txtFavorecido.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFavorecido, resources.GetString("txtFavorecido.ToolTip"))
        Me.txtFavorecido.UF = Nothing
        Me.txtFavorecido.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFavorecido.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ForeColor
        Me.txtFavorecido.WaterMarkText = "DIGITE O CRITÉRIO DA BUSCA"
        '
        'cboAgrupar
        '
        Me.cboAgrupar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboAgrupar.ArrowPersonalized = False
        Me.cboAgrupar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Blue
        Me.cboAgrupar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboAgrupar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgrupar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboAgrupar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.[Small]
        Me.cboAgrupar.FormattingEnabled = True
        Me.cboAgrupar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboAgrupar.Items.AddRange(New Object() {"Listagem", "Emissão", "Cliente", "Vendedor", "Operação Interna", "Tipo", "À Vista / À Prazo", "Produto", "Resumo do Dia", "CFOP", "CST/CSOSN"})
        Me.cboAgrupar.Location = New System.Drawing.Point(592, 208)
        Me.cboAgrupar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.NAO
        Me.cboAgrupar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboAgrupar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboAgrupar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboAgrupar.MEUWatermark = "Opcional"
        Me.cboAgrupar.Name = "cboAgrupar"
        Me.cboAgrupar.PassaFoco = Nothing
        Me.cboAgrupar.Size = New System.Drawing.Size(133, 25)
        Me.cboAgrupar.SizeHeight = 27
        Me.cboAgrupar.TabIndex = 78224
        Me.ToolTip1.SetToolTip(Me.cboAgrupar, "Alguns Filtros poderão não ter efeito dependento as opções de Relatórios Escolhid" & _
        "as.")
        Me.cboAgrupar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboAgrupar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.ForeColor
        Me.cboAgrupar.WaterMarkText = "Opcional"
        '
        'cboFiltrar
        '
        Me.cboFiltrar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltrar.ArrowPersonalized = False
        Me.cboFiltrar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Blue
        Me.cboFiltrar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltrar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltrar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.[Small]
        Me.cboFiltrar.FormattingEnabled = True
        Me.cboFiltrar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltrar.Items.AddRange(New Object() {"Faturadas", "Pedidos/O.S", "Orçamentos", "O.S Abertas", "NF-e", "NFC-e", "NFS-e", "Qualquer", "Requisição", "Pedido de Compras"})
        Me.cboFiltrar.Location = New System.Drawing.Point(731, 208)
        Me.cboFiltrar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.NAO
        Me.cboFiltrar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboFiltrar.MEUWatermark = "Opcional"
        Me.cboFiltrar.Name = "cboFiltrar"
        Me.cboFiltrar.PassaFoco = Nothing
        Me.cboFiltrar.Size = New System.Drawing.Size(133, 25)
        Me.cboFiltrar.SizeHeight = 27
        Me.cboFiltrar.TabIndex = 78195
        Me.ToolTip1.SetToolTip(Me.cboFiltrar, "Alguns Filtros poderão não ter efeito dependento as opções de Relatórios Escolhid" & _
        "as.")
        Me.cboFiltrar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.ForeColor
        Me.cboFiltrar.WaterMarkText = "Opcional"
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.dtFin)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel5)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel4)
        Me.NsGroupBox1.Controls.Add(Me.dtIni)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(546, 102)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(328, 61)
        Me.NsGroupBox1.TabIndex = 78194
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Que estejam entre o período informado"
        '
        'dtFin
        '
        Me.dtFin.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFin.ArrowPersonalized = False
        Me.dtFin.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Blue
        Me.dtFin.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFin.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFin.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.[Small]
        Me.dtFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFin.Location = New System.Drawing.Point(214, 21)
        Me.dtFin.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFin.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFin.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFin.Name = "dtFin"
        Me.dtFin.Size = New System.Drawing.Size(107, 25)
        Me.dtFin.SizeHeight = 25
        Me.dtFin.TabIndex = 1
        Me.dtFin.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtFin.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFin.WaterMarkText = "Opcional"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SolarLabel5.Location = New System.Drawing.Point(170, 25)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(38, 19)
        Me.SolarLabel5.TabIndex = 13
        Me.SolarLabel5.Text = "Fim :"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SolarLabel4.Location = New System.Drawing.Point(5, 27)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(48, 19)
        Me.SolarLabel4.TabIndex = 12
        Me.SolarLabel4.Text = "Início :"
        '
        'dtIni
        '
        Me.dtIni.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtIni.ArrowPersonalized = False
        Me.dtIni.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Blue
        Me.dtIni.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtIni.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtIni.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.[Small]
        Me.dtIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIni.Location = New System.Drawing.Point(59, 23)
        Me.dtIni.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtIni.MEULostFocusColor = System.Drawing.Color.White
        Me.dtIni.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtIni.Name = "dtIni"
        Me.dtIni.Size = New System.Drawing.Size(106, 25)
        Me.dtIni.SizeHeight = 25
        Me.dtIni.TabIndex = 0
        Me.dtIni.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtIni.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtIni.WaterMarkText = "Opcional"
        '
        'KachClazz1
        '
        Me.KachClazz1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz1.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KachClazz1.Location = New System.Drawing.Point(726, 182)
        Me.KachClazz1.Name = "KachClazz1"
        Me.KachClazz1.Size = New System.Drawing.Size(108, 23)
        Me.KachClazz1.TabIndex = 78196
        Me.KachClazz1.Text = "Tipo"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(727, 243)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 23)
        Me.Label3.TabIndex = 78202
        Me.Label3.Text = "Na Ordem de.."
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(588, 183)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(133, 23)
        Me.Label13.TabIndex = 78225
        Me.Label13.Text = "Agrupar"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(543, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(204, 16)
        Me.Label2.TabIndex = 78227
        Me.Label2.Text = "Informe um critério de Busca"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(-1, 166)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(968, 16)
        Me.Label5.TabIndex = 78231
        Me.Label5.Text = "------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(10, 182)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(281, 23)
        Me.Label6.TabIndex = 78232
        Me.Label6.Text = "Opções de Relatório"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.optVerN)
        Me.NsGroupBox2.Controls.Add(Me.optVerS)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(619, 302)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(245, 54)
        Me.NsGroupBox2.TabIndex = 78235
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Visualizar Antes de imprimir"
        '
        'optVerN
        '
        Me.optVerN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVerN.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optVerN.Location = New System.Drawing.Point(158, 28)
        Me.optVerN.Name = "optVerN"
        Me.optVerN.Size = New System.Drawing.Size(58, 16)
        Me.optVerN.TabIndex = 1
        Me.optVerN.Text = "Não"
        '
        'optVerS
        '
        Me.optVerS.Checked = True
        Me.optVerS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVerS.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optVerS.Location = New System.Drawing.Point(96, 28)
        Me.optVerS.Name = "optVerS"
        Me.optVerS.Size = New System.Drawing.Size(58, 16)
        Me.optVerS.TabIndex = 0
        Me.optVerS.TabStop = True
        Me.optVerS.Text = "Sim"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(588, 243)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 23)
        Me.Label4.TabIndex = 78237
        Me.Label4.Text = "Apenas..."
        '
        'cboApenas
        '
        Me.cboApenas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboApenas.ArrowPersonalized = False
        Me.cboApenas.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Blue
        Me.cboApenas.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboApenas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboApenas.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboApenas.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.[Small]
        Me.cboApenas.FormattingEnabled = True
        Me.cboApenas.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboApenas.Items.AddRange(New Object() {"Vendas", "Diversos", "Transferências", "Devoluções", "Qualquer"})
        Me.cboApenas.Location = New System.Drawing.Point(592, 268)
        Me.cboApenas.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.NAO
        Me.cboApenas.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboApenas.MEULostFocusColor = System.Drawing.Color.White
        Me.cboApenas.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboApenas.MEUWatermark = "Opcional"
        Me.cboApenas.Name = "cboApenas"
        Me.cboApenas.PassaFoco = Nothing
        Me.cboApenas.Size = New System.Drawing.Size(133, 25)
        Me.cboApenas.SizeHeight = 27
        Me.cboApenas.TabIndex = 78236
        Me.cboApenas.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboApenas.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.ForeColor
        Me.cboApenas.WaterMarkText = "Opcional"
        '
        'btnDesistir
        '
        Me.btnDesistir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDesistir.BackColor = System.Drawing.Color.SteelBlue
        Me.btnDesistir.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDesistir.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDesistir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDesistir.FlatAppearance.BorderSize = 0
        Me.btnDesistir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDesistir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDesistir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesistir.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnDesistir.ForeColor = System.Drawing.Color.White
        Me.btnDesistir.Image = My.Resources.Resources.sair32branco
        Me.btnDesistir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDesistir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDesistir.Location = New System.Drawing.Point(619, 362)
        Me.btnDesistir.Name = "btnDesistir"
        Me.btnDesistir.Size = New System.Drawing.Size(122, 48)
        Me.btnDesistir.TabIndex = 78234
        Me.btnDesistir.Text = "Desistir"
        Me.btnDesistir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnDesistir.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.BackColor = System.Drawing.Color.SteelBlue
        Me.btnImprimir.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnImprimir.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.FlatAppearance.BorderSize = 0
        Me.btnImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnImprimir.ForeColor = System.Drawing.Color.White
        Me.btnImprimir.Image = My.Resources.Resources.okBranco32
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnImprimir.Location = New System.Drawing.Point(742, 362)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(122, 48)
        Me.btnImprimir.TabIndex = 78233
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'cboOrdenar
        '
        Me.cboOrdenar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboOrdenar.ArrowPersonalized = False
        Me.cboOrdenar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Blue
        Me.cboOrdenar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboOrdenar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrdenar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboOrdenar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.[Small]
        Me.cboOrdenar.FormattingEnabled = True
        Me.cboOrdenar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboOrdenar.Items.AddRange(New Object() {"Emissão", "Cliente", "Vendedor", "Operação Interna", "Tipo", "Valor", "Código do Produto", "Referência", "CST/CSOSN", "CFOP", "Nome do Produto", "Valor do Produto", "Documento"})
        Me.cboOrdenar.Location = New System.Drawing.Point(731, 268)
        Me.cboOrdenar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.NAO
        Me.cboOrdenar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboOrdenar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboOrdenar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboOrdenar.MEUWatermark = "Opcional"
        Me.cboOrdenar.Name = "cboOrdenar"
        Me.cboOrdenar.PassaFoco = Nothing
        Me.cboOrdenar.Size = New System.Drawing.Size(133, 25)
        Me.cboOrdenar.SizeHeight = 27
        Me.cboOrdenar.TabIndex = 78201
        Me.cboOrdenar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboOrdenar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.ForeColor
        Me.cboOrdenar.WaterMarkText = "Opcional"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 416)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(881, 28)
        Me.SolarPanel1.TabIndex = 78191
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUsuario.Location = New System.Drawing.Point(530, 7)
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
        Me.lblVersao.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVersao.Location = New System.Drawing.Point(12, 3)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(0, 20)
        Me.lblVersao.TabIndex = 28
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.Pb)
        Me.SolarBarraMenu.Controls.Add(Me.lblRotulo)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(881, 42)
        Me.SolarBarraMenu.TabIndex = 78190
        '
        'Pb
        '
        Me.Pb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pb.Location = New System.Drawing.Point(427, 7)
        Me.Pb.Name = "Pb"
        Me.Pb.OverlayTextColor = System.Drawing.Color.Black
        Me.Pb.Percentage = 0R
        Me.Pb.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pb.Size = New System.Drawing.Size(393, 30)
        Me.Pb.Step = 1
        Me.Pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pb.TabIndex = 78393
        Me.Pb.TextColor = System.Drawing.Color.DimGray
        Me.Pb.Visible = False
        '
        'lblRotulo
        '
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRotulo.Location = New System.Drawing.Point(50, 0)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(551, 37)
        Me.lblRotulo.TabIndex = 18
        Me.lblRotulo.Text = "Relatórios de Saídas (Vendas)"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(824, 9)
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
        Me.NsControlButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Image = CType(resources.GetObject("NsControlButton2.Image"), System.Drawing.Image)
        Me.NsControlButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78141
        Me.NsControlButton2.UseVisualStyleBackColor = False
        '
        'NsControlButton1
        '
        Me.NsControlButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.NsControlButton1.ForeColor = System.Drawing.Color.White
        Me.NsControlButton1.Image = CType(resources.GetObject("NsControlButton1.Image"), System.Drawing.Image)
        Me.NsControlButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78140
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.printerBranco128
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmParametros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(881, 444)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboApenas)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.btnDesistir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CheckedListFiltro)
        Me.Controls.Add(Me.CheckedListOpcao)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFavorecido)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboAgrupar)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboOrdenar)
        Me.Controls.Add(Me.KachClazz1)
        Me.Controls.Add(Me.cboFiltrar)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmParametros"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatórios de Saídas (Vendas)"
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents lblRotulo As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtFin As Solar.Core.SolarDataPicker_
    Friend WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Friend WithEvents dtIni As Solar.Core.SolarDataPicker_
    Friend WithEvents KachClazz1 As System.Windows.Forms.Label
    Friend WithEvents cboFiltrar As Solar.Core.SolarComboBox_
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboOrdenar As Solar.Core.SolarComboBox_
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboAgrupar As Solar.Core.SolarComboBox_
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtFavorecido As Solar.Core.SolarTextBox_
    Friend WithEvents CheckedListOpcao As System.Windows.Forms.CheckedListBox
    Friend WithEvents CheckedListFiltro As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnDesistir As Solar.Core.SolarUIButton
    Friend WithEvents btnImprimir As Solar.Core.SolarUIButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optVerN As System.Windows.Forms.RadioButton
    Friend WithEvents optVerS As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboApenas As Solar.Core.SolarComboBox_
    Friend WithEvents Pb As Solar.Core.ProgressbarWithPercentage

End Class
