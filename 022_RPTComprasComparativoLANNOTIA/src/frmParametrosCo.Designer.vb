<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParametrosCo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametrosCo))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optVerN = New System.Windows.Forms.RadioButton()
        Me.optVerS = New System.Windows.Forms.RadioButton()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckedListFiltro = New System.Windows.Forms.CheckedListBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.KachClazz1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CheckedListOpcao = New System.Windows.Forms.CheckedListBox()
        Me.cboAgrupar = New Solar.Core.SolarComboBox_()
        Me.cboOrdenar = New Solar.Core.SolarComboBox_()
        Me.cboFiltrar = New Solar.Core.SolarComboBox_()
        Me.txtFavorecido = New Solar.Core.SolarTextBox_()
        Me.dtFin = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.dtIni = New Solar.Core.SolarDataPicker_()
        Me.btnDesistir = New Solar.Core.SolarUIButton()
        Me.btnImprimir = New Solar.Core.SolarUIButton()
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
        Me.NsGroupBox2.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(862, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(4, 372)
        Me.Label3.TabIndex = 78199
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 372)
        Me.lblLeft.TabIndex = 78198
        '
        'tm1
        '
        '
        'BackgroundWorker1
        '
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.optVerN)
        Me.NsGroupBox2.Controls.Add(Me.optVerS)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(618, 301)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(241, 54)
        Me.NsGroupBox2.TabIndex = 78236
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
        'NsGroupBox1
        '
        Me.NsGroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox1.Controls.Add(Me.dtFin)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel5)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel4)
        Me.NsGroupBox1.Controls.Add(Me.dtIni)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(526, 102)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(330, 61)
        Me.NsGroupBox1.TabIndex = 78240
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Que estejam entre o período informado"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(524, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(204, 16)
        Me.Label2.TabIndex = 78242
        Me.Label2.Text = "Informe um critério de Busca"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(-95, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(968, 16)
        Me.Label5.TabIndex = 78243
        Me.Label5.Text = "------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------"
        '
        'CheckedListFiltro
        '
        Me.CheckedListFiltro.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CheckedListFiltro.CheckOnClick = True
        Me.CheckedListFiltro.ColumnWidth = 170
        Me.CheckedListFiltro.ForeColor = System.Drawing.Color.SteelBlue
        Me.CheckedListFiltro.FormattingEnabled = True
        Me.CheckedListFiltro.Items.AddRange(New Object() {"Não quero Filtros", "........", "Código da Operação Interna", "Código do Fornecedor", "Código do Produto", "Código do CFOP", "Código da CST/CSOSN", "Descrição do Produto", "Descrição do CFOP Contenha...", "........", "Documento", "Nome da Operação Interna", "Nome do Fornecedor", "Por Valor da Nota", "Por Valor do Produto", "Referência do Produto"})
        Me.CheckedListFiltro.Location = New System.Drawing.Point(10, 48)
        Me.CheckedListFiltro.MultiColumn = True
        Me.CheckedListFiltro.Name = "CheckedListFiltro"
        Me.CheckedListFiltro.Size = New System.Drawing.Size(483, 120)
        Me.CheckedListFiltro.TabIndex = 78244
        Me.CheckedListFiltro.ThreeDCheckBoxes = True
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(583, 178)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(133, 23)
        Me.Label13.TabIndex = 78258
        Me.Label13.Text = "Agrupar"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(722, 238)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 23)
        Me.Label1.TabIndex = 78256
        Me.Label1.Text = "Na Ordem de.."
        '
        'KachClazz1
        '
        Me.KachClazz1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KachClazz1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz1.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KachClazz1.Location = New System.Drawing.Point(721, 177)
        Me.KachClazz1.Name = "KachClazz1"
        Me.KachClazz1.Size = New System.Drawing.Size(108, 23)
        Me.KachClazz1.TabIndex = 78254
        Me.KachClazz1.Text = "Tipo"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(8, 177)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(281, 23)
        Me.Label6.TabIndex = 78262
        Me.Label6.Text = "Opções de Relatório"
        '
        'CheckedListOpcao
        '
        Me.CheckedListOpcao.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CheckedListOpcao.CheckOnClick = True
        Me.CheckedListOpcao.ColumnWidth = 280
        Me.CheckedListOpcao.ForeColor = System.Drawing.Color.SteelBlue
        Me.CheckedListOpcao.FormattingEnabled = True
        Me.CheckedListOpcao.Items.AddRange(New Object() {"Relatório Padrão", "........", "Fornecedores de quem Mais Compra / Período", "Produtos que Mais Compra / Período", "Produtos que Menos Compra / Período", ".......", "Compras no Período / CFOP", "Compras no Período / Fornecedores", "Compras no Período / Operação Internas", "Compras no Período / Produtos", "Compras no Período / Produtos-Fornecedores", "Compras no Período / Situação Tributária", ".......", "Compras no Período / GRUPO/SUBGRUPO e SEÇÃO"})
        Me.CheckedListOpcao.Location = New System.Drawing.Point(10, 203)
        Me.CheckedListOpcao.MultiColumn = True
        Me.CheckedListOpcao.Name = "CheckedListOpcao"
        Me.CheckedListOpcao.Size = New System.Drawing.Size(567, 195)
        Me.CheckedListOpcao.TabIndex = 78261
        Me.CheckedListOpcao.ThreeDCheckBoxes = True
        '
        'cboAgrupar
        '
        Me.cboAgrupar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAgrupar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboAgrupar.ArrowPersonalized = False
        Me.cboAgrupar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.MetroArrowStyle
        Me.cboAgrupar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboAgrupar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgrupar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboAgrupar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.MiMedium
        Me.cboAgrupar.FormattingEnabled = True
        Me.cboAgrupar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboAgrupar.Items.AddRange(New Object() {"Listagem", "Emissão", "Fornecedor", "Operação Interna", "Tipo", "Produto", "Resumo do Dia", "CFOP", "CST/CSOSN"})
        Me.cboAgrupar.Location = New System.Drawing.Point(587, 203)
        Me.cboAgrupar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SIM
        Me.cboAgrupar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboAgrupar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboAgrupar.MEUPassaFoco = Solar.Core.SimNao.SIM
        Me.cboAgrupar.MEUWatermark = "Opcional"
        Me.cboAgrupar.Name = "cboAgrupar"
        Me.cboAgrupar.PassaFoco = Nothing
        Me.cboAgrupar.Size = New System.Drawing.Size(133, 25)
        Me.cboAgrupar.SizeHeight = 27
        Me.cboAgrupar.TabIndex = 78257
        Me.cboAgrupar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboAgrupar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Automatico
        Me.cboAgrupar.WaterMarkText = "Opcional"
        '
        'cboOrdenar
        '
        Me.cboOrdenar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboOrdenar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboOrdenar.ArrowPersonalized = False
        Me.cboOrdenar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.MetroArrowStyle
        Me.cboOrdenar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboOrdenar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrdenar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboOrdenar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.MiMedium
        Me.cboOrdenar.FormattingEnabled = True
        Me.cboOrdenar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboOrdenar.Items.AddRange(New Object() {"Emissão", "Fornecedor", "Operação Interna", "Tipo", "Valor", "Código do Produto", "Referência", "CST/CSOSN", "CFOP", "Nome do Produto", "Valor do Produto"})
        Me.cboOrdenar.Location = New System.Drawing.Point(726, 263)
        Me.cboOrdenar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SIM
        Me.cboOrdenar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboOrdenar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboOrdenar.MEUPassaFoco = Solar.Core.SimNao.SIM
        Me.cboOrdenar.MEUWatermark = "Opcional"
        Me.cboOrdenar.Name = "cboOrdenar"
        Me.cboOrdenar.PassaFoco = Nothing
        Me.cboOrdenar.Size = New System.Drawing.Size(133, 25)
        Me.cboOrdenar.SizeHeight = 27
        Me.cboOrdenar.TabIndex = 78255
        Me.cboOrdenar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboOrdenar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Automatico
        Me.cboOrdenar.WaterMarkText = "Opcional"
        '
        'cboFiltrar
        '
        Me.cboFiltrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFiltrar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltrar.ArrowPersonalized = False
        Me.cboFiltrar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.MetroArrowStyle
        Me.cboFiltrar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltrar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltrar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.MiMedium
        Me.cboFiltrar.FormattingEnabled = True
        Me.cboFiltrar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltrar.Items.AddRange(New Object() {"Compras NF", "Pedidos", "Qualquer"})
        Me.cboFiltrar.Location = New System.Drawing.Point(726, 203)
        Me.cboFiltrar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SIM
        Me.cboFiltrar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrar.MEUPassaFoco = Solar.Core.SimNao.SIM
        Me.cboFiltrar.MEUWatermark = "Opcional"
        Me.cboFiltrar.Name = "cboFiltrar"
        Me.cboFiltrar.PassaFoco = Nothing
        Me.cboFiltrar.Size = New System.Drawing.Size(133, 25)
        Me.cboFiltrar.SizeHeight = 27
        Me.cboFiltrar.TabIndex = 78253
        Me.cboFiltrar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Automatico
        Me.cboFiltrar.WaterMarkText = "Opcional"
        '
        'txtFavorecido
        '
        Me.txtFavorecido.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFavorecido.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFavorecido.ArrowPersonalized = False
        Me.txtFavorecido.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroArrowStyle
        Me.txtFavorecido.BackColor = System.Drawing.Color.Snow
        Me.txtFavorecido.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFavorecido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFavorecido.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFavorecido.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFavorecido.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.MiMedium
        Me.txtFavorecido.Location = New System.Drawing.Point(527, 71)
        Me.txtFavorecido.MaxLength = 888888
        Me.txtFavorecido.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtFavorecido.MEUDecimais = 2
        Me.txtFavorecido.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFavorecido.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFavorecido.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NaoObrigatorio
        Me.txtFavorecido.MEUPassaFoco = Solar.Core.SimNao.SIM
        Me.txtFavorecido.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtFavorecido.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfanumerico
        Me.txtFavorecido.Name = "txtFavorecido"
        Me.txtFavorecido.PassaFoco = Nothing
        Me.txtFavorecido.Size = New System.Drawing.Size(328, 25)
        Me.txtFavorecido.SizeHeight = 25
        Me.txtFavorecido.TabIndex = 78241
        Me.txtFavorecido.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFavorecido.UF = Nothing
        Me.txtFavorecido.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFavorecido.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Automatico
        Me.txtFavorecido.WaterMarkText = "DIGITE O CRITÉRIO DA BUSCA"
        '
        'dtFin
        '
        Me.dtFin.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFin.ArrowPersonalized = False
        Me.dtFin.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.MetroArrowStyle
        Me.dtFin.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFin.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFin.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.MiMedium
        Me.dtFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFin.Location = New System.Drawing.Point(214, 21)
        Me.dtFin.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFin.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFin.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.SIM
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
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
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
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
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
        Me.dtIni.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.MetroArrowStyle
        Me.dtIni.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtIni.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtIni.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.MiMedium
        Me.dtIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIni.Location = New System.Drawing.Point(59, 23)
        Me.dtIni.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtIni.MEULostFocusColor = System.Drawing.Color.White
        Me.dtIni.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.SIM
        Me.dtIni.Name = "dtIni"
        Me.dtIni.Size = New System.Drawing.Size(106, 25)
        Me.dtIni.SizeHeight = 25
        Me.dtIni.TabIndex = 0
        Me.dtIni.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtIni.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtIni.WaterMarkText = "Opcional"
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
        Me.btnDesistir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesistir.ForeColor = System.Drawing.Color.White
        Me.btnDesistir.Image = My.Resources.Resources.sair32branco
        Me.btnDesistir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDesistir.Location = New System.Drawing.Point(618, 360)
        Me.btnDesistir.Name = "btnDesistir"
        Me.btnDesistir.Size = New System.Drawing.Size(119, 48)
        Me.btnDesistir.TabIndex = 78201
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
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.White
        Me.btnImprimir.Image = My.Resources.Resources.okBranco32
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(740, 360)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(119, 48)
        Me.btnImprimir.TabIndex = 78200
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 414)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(866, 28)
        Me.SolarPanel1.TabIndex = 78197
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(570, 7)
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
        Me.SolarBarraMenu.Controls.Add(Me.Pb)
        Me.SolarBarraMenu.Controls.Add(Me.lblRotulo)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(866, 42)
        Me.SolarBarraMenu.TabIndex = 78196
        '
        'Pb
        '
        Me.Pb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pb.Location = New System.Drawing.Point(346, 6)
        Me.Pb.Name = "Pb"
        Me.Pb.OverlayTextColor = System.Drawing.Color.Black
        Me.Pb.Percentage = 0.0R
        Me.Pb.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pb.Size = New System.Drawing.Size(459, 30)
        Me.Pb.Step = 1
        Me.Pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pb.TabIndex = 78394
        Me.Pb.TextColor = System.Drawing.Color.DimGray
        Me.Pb.Visible = False
        '
        'lblRotulo
        '
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Location = New System.Drawing.Point(49, 1)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(615, 35)
        Me.lblRotulo.TabIndex = 18
        Me.lblRotulo.Text = "Relatório de Entradas"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(809, 9)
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
        Me.NsControlButton2.TabIndex = 78139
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
        Me.NsControlButton1.TabIndex = 78138
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.printerBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmParametrosCo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(866, 442)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CheckedListOpcao)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboAgrupar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboOrdenar)
        Me.Controls.Add(Me.KachClazz1)
        Me.Controls.Add(Me.cboFiltrar)
        Me.Controls.Add(Me.CheckedListFiltro)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFavorecido)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.btnDesistir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmParametrosCo"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de Compras"
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label3 As Label
    Friend WithEvents lblLeft As Label
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As Label
    Private WithEvents lblVersao As Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents lblRotulo As Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As Button
    Friend WithEvents NsControlButton1 As Button
    Public WithEvents PictureBox1 As PictureBox
    Friend WithEvents tm1 As Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnDesistir As Solar.Core.SolarUIButton
    Friend WithEvents btnImprimir As Solar.Core.SolarUIButton
    Friend WithEvents NsGroupBox2 As GroupBox
    Friend WithEvents optVerN As RadioButton
    Friend WithEvents optVerS As RadioButton
    Friend WithEvents NsGroupBox1 As GroupBox
    Friend WithEvents dtFin As Solar.Core.SolarDataPicker_
    Friend WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Friend WithEvents dtIni As Solar.Core.SolarDataPicker_
    Friend WithEvents Pb As Solar.Core.ProgressbarWithPercentage
    Friend WithEvents Label2 As Label
    Public WithEvents txtFavorecido As Solar.Core.SolarTextBox_
    Friend WithEvents Label5 As Label
    Friend WithEvents CheckedListFiltro As CheckedListBox
    Friend WithEvents Label13 As Label
    Friend WithEvents cboAgrupar As Solar.Core.SolarComboBox_
    Friend WithEvents Label1 As Label
    Friend WithEvents cboOrdenar As Solar.Core.SolarComboBox_
    Friend WithEvents KachClazz1 As Label
    Friend WithEvents cboFiltrar As Solar.Core.SolarComboBox_
    Friend WithEvents Label6 As Label
    Friend WithEvents CheckedListOpcao As CheckedListBox
End Class
