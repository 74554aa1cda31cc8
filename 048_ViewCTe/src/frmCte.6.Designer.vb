Partial Class frmCte
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCte))
        Me.txtIEEmit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtIEEmit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIEEmit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIEEmit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtIEEmit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtIEEmit.Location = New System.Drawing.Point(817, 53)
        Me.txtIEEmit.MaxLength = 888888
        Me.txtIEEmit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtIEEmit.MEUDecimais = 2
        Me.txtIEEmit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtIEEmit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtIEEmit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtIEEmit.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtIEEmit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtIEEmit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TodoTipo_de_Caracter
        Me.txtIEEmit.Name = "txtIEEmit"
        Me.txtIEEmit.PassaFoco = Nothing
        Me.txtIEEmit.Size = New System.Drawing.Size(114, 25)
        Me.txtIEEmit.SizeHeight = 25
        Me.txtIEEmit.TabIndex = 78112
        Me.ToolTip1.SetToolTip(Me.txtIEEmit, "Inscrição Estadual do Emitente")
        Me.txtIEEmit.UF = Nothing
        Me.txtIEEmit.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtIEEmit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Bottom
        Me.txtIEEmit.WaterMarkText = "I.E do Emitente"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(650, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 14)
        Me.Label9.TabIndex = 78111
        Me.Label9.Text = "CNPJ"
        '
        'txtCNpjEmit
        '
        Me.txtCNpjEmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCNpjEmit.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCNpjEmit.ArrowPersonalized = False
        Me.txtCNpjEmit.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.CloseTab
        Me.txtCNpjEmit.BackColor = System.Drawing.SystemColors.Window
        Me.txtCNpjEmit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCNpjEmit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCNpjEmit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCNpjEmit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCNpjEmit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCNpjEmit.Location = New System.Drawing.Point(688, 53)
        Me.txtCNpjEmit.MaxLength = 888888
        Me.txtCNpjEmit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtCNpjEmit.MEUDecimais = 2
        Me.txtCNpjEmit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCNpjEmit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCNpjEmit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCNpjEmit.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCNpjEmit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCNpjEmit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TodoTipo_de_Caracter
        Me.txtCNpjEmit.Name = "txtCNpjEmit"
        Me.txtCNpjEmit.PassaFoco = Nothing
        Me.txtCNpjEmit.Size = New System.Drawing.Size(123, 25)
        Me.txtCNpjEmit.SizeHeight = 25
        Me.txtCNpjEmit.TabIndex = 78110
        Me.ToolTip1.SetToolTip(Me.txtCNpjEmit, "CNPJ Emitente")
        Me.txtCNpjEmit.UF = Nothing
        Me.txtCNpjEmit.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCNpjEmit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Bottom
        Me.txtCNpjEmit.WaterMarkText = "CNPJ do Emitente"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(319, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 14)
        Me.Label8.TabIndex = 78109
        Me.Label8.Text = "Fantasia"
        '
        'txtFantEmit
        '
        Me.txtFantEmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFantEmit.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFantEmit.ArrowPersonalized = False
        Me.txtFantEmit.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.CloseTab
        Me.txtFantEmit.BackColor = System.Drawing.SystemColors.Window
        Me.txtFantEmit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFantEmit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFantEmit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFantEmit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFantEmit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFantEmit.Location = New System.Drawing.Point(368, 53)
        Me.txtFantEmit.MaxLength = 888888
        Me.txtFantEmit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtFantEmit.MEUDecimais = 2
        Me.txtFantEmit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFantEmit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFantEmit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFantEmit.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtFantEmit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFantEmit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TodoTipo_de_Caracter
        Me.txtFantEmit.Name = "txtFantEmit"
        Me.txtFantEmit.PassaFoco = Nothing
        Me.txtFantEmit.Size = New System.Drawing.Size(279, 25)
        Me.txtFantEmit.SizeHeight = 25
        Me.txtFantEmit.TabIndex = 78108
        Me.ToolTip1.SetToolTip(Me.txtFantEmit, "Nome Fantasia do Emitente")
        Me.txtFantEmit.UF = Nothing
        Me.txtFantEmit.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFantEmit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Bottom
        Me.txtFantEmit.WaterMarkText = "Nome Fantasia do Emitente"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(49, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 78107
        Me.Label6.Text = "Razão Social"
        '
        'txtRazaoEmit
        '
        Me.txtRazaoEmit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRazaoEmit.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRazaoEmit.ArrowPersonalized = False
        Me.txtRazaoEmit.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.CloseTab
        Me.txtRazaoEmit.BackColor = System.Drawing.SystemColors.Window
        Me.txtRazaoEmit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRazaoEmit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRazaoEmit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRazaoEmit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRazaoEmit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRazaoEmit.Location = New System.Drawing.Point(6, 53)
        Me.txtRazaoEmit.MaxLength = 888888
        Me.txtRazaoEmit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtRazaoEmit.MEUDecimais = 2
        Me.txtRazaoEmit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRazaoEmit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRazaoEmit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRazaoEmit.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtRazaoEmit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtRazaoEmit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TodoTipo_de_Caracter
        Me.txtRazaoEmit.Name = "txtRazaoEmit"
        Me.txtRazaoEmit.PassaFoco = Nothing
        Me.txtRazaoEmit.Size = New System.Drawing.Size(310, 25)
        Me.txtRazaoEmit.SizeHeight = 25
        Me.txtRazaoEmit.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtRazaoEmit, "Razão Social do Emitente")
        Me.txtRazaoEmit.UF = Nothing
        Me.txtRazaoEmit.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtRazaoEmit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Bottom
        Me.txtRazaoEmit.WaterMarkText = "Razão Social do Emitente"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(835, -3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 14)
        Me.Label11.TabIndex = 78115
        Me.Label11.Text = "RNTRC :"
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox1.Controls.Add(Me.Label51)
        Me.NsGroupBox1.Controls.Add(Me.dtEmissao)
        Me.NsGroupBox1.Controls.Add(Me.txtTMedio)
        Me.NsGroupBox1.Controls.Add(Me.Label28)
        Me.NsGroupBox1.Controls.Add(Me.lblTipoEmissao)
        Me.NsGroupBox1.Controls.Add(Me.lblAmbiente)
        Me.NsGroupBox1.Controls.Add(Me.txtSerie)
        Me.NsGroupBox1.Controls.Add(Me.Label5)
        Me.NsGroupBox1.Controls.Add(Me.Label4)
        Me.NsGroupBox1.Controls.Add(Me.txtDoc)
        Me.NsGroupBox1.Controls.Add(Me.chkDeletar)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(948, 3)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(268, 87)
        Me.NsGroupBox1.TabIndex = 77983
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Informações do Documento"
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Red
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label51.Location = New System.Drawing.Point(7, 52)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(4, 24)
        Me.Label51.TabIndex = 78302
        Me.ToolTip1.SetToolTip(Me.Label51, "Campo de preenchimento Obrigatório")
        '
        'dtEmissao
        '
        Me.dtEmissao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEmissao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtEmissao.ArrowPersonalized = False
        Me.dtEmissao.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.CloseTab
        Me.dtEmissao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtEmissao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtEmissao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtEmissao.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtEmissao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEmissao.Location = New System.Drawing.Point(123, 20)
        Me.dtEmissao.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtEmissao.MEULostFocusColor = System.Drawing.Color.White
        Me.dtEmissao.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtEmissao.Name = "dtEmissao"
        Me.dtEmissao.Size = New System.Drawing.Size(110, 25)
        Me.dtEmissao.SizeHeight = 25
        Me.dtEmissao.TabIndex = 78113
        Me.ToolTip1.SetToolTip(Me.dtEmissao, "Você pode emitir um CT-e com data de Emissão Retroativa.")
        Me.dtEmissao.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtEmissao.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtEmissao.WaterMarkText = "Opcional"
        '
        'txtTMedio
        '
        Me.txtTMedio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTMedio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTMedio.ArrowPersonalized = False
        Me.txtTMedio.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.CloseTab
        Me.txtTMedio.BackColor = System.Drawing.Color.Snow
        Me.txtTMedio.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTMedio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTMedio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTMedio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTMedio.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtTMedio.Location = New System.Drawing.Point(237, 20)
        Me.txtTMedio.MaxLength = 3
        Me.txtTMedio.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtTMedio.MEUDecimais = 2
        Me.txtTMedio.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTMedio.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTMedio.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtTMedio.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtTMedio.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtTMedio.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.valor
        Me.txtTMedio.Name = "txtTMedio"
        Me.txtTMedio.PassaFoco = Nothing
        Me.txtTMedio.Size = New System.Drawing.Size(26, 25)
        Me.txtTMedio.SizeHeight = 25
        Me.txtTMedio.TabIndex = 78112
        Me.txtTMedio.Text = "40"
        Me.txtTMedio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTMedio, "Tempo Médio de Espera por Arquivos de Retorno," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Valor pode ser manipulado pela chave de configuração 606")
        Me.txtTMedio.UF = Nothing
        Me.txtTMedio.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTMedio.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Bottom
        Me.txtTMedio.WaterMarkText = ""
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.Location = New System.Drawing.Point(167, 67)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 14)
        Me.Label28.TabIndex = 78109
        Me.Label28.Text = "Emissão: 1-Normal"
        '
        'lblTipoEmissao
        '
        Me.lblTipoEmissao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTipoEmissao.AutoSize = True
        Me.lblTipoEmissao.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblTipoEmissao.ForeColor = System.Drawing.Color.Red
        Me.lblTipoEmissao.Location = New System.Drawing.Point(120, 67)
        Me.lblTipoEmissao.Name = "lblTipoEmissao"
        Me.lblTipoEmissao.Size = New System.Drawing.Size(96, 14)
        Me.lblTipoEmissao.TabIndex = 78109
        Me.lblTipoEmissao.Text = "Emissão: 1-Normal"
        Me.ToolTip1.SetToolTip(Me.lblTipoEmissao, resources.GetString("lblTipoEmissao.ToolTip"))
        '
        'lblAmbiente
        '
        Me.lblAmbiente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAmbiente.AutoSize = True
        Me.lblAmbiente.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblAmbiente.ForeColor = System.Drawing.Color.Red
        Me.lblAmbiente.Location = New System.Drawing.Point(119, 52)
        Me.lblAmbiente.Name = "lblAmbiente"
        Me.lblAmbiente.Size = New System.Drawing.Size(136, 14)
        Me.lblAmbiente.TabIndex = 78108
        Me.lblAmbiente.Text = "Ambiente:  2-Homologação"
        '
        'txtSerie
        '
        Me.txtSerie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSerie.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSerie.ArrowPersonalized = False
        Me.txtSerie.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.CloseTab
        Me.txtSerie.BackColor = System.Drawing.Color.Snow
        Me.txtSerie.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSerie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerie.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSerie.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtSerie.Location = New System.Drawing.Point(89, 52)
        Me.txtSerie.MaxLength = 3
        Me.txtSerie.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtSerie.MEUDecimais = 2
        Me.txtSerie.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSerie.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSerie.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtSerie.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtSerie.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtSerie.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.valor
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.PassaFoco = Nothing
        Me.txtSerie.Size = New System.Drawing.Size(25, 25)
        Me.txtSerie.SizeHeight = 25
        Me.txtSerie.TabIndex = 78105
        Me.txtSerie.Text = "001"
        Me.txtSerie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSerie, "Você pode alterar o valor padrão deste " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "campo, alterando o valor da chave d" &
        "e configuração = 645" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para o valor que desejar.")
        Me.txtSerie.UF = Nothing
        Me.txtSerie.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSerie.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Bottom
        Me.txtSerie.WaterMarkText = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(85, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 14)
        Me.Label5.TabIndex = 78107
        Me.Label5.Text = "Série"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(5, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 14)
        Me.Label4.TabIndex = 78106
        Me.Label4.Text = "Documento"
        '
        'txtDoc
        '
        Me.txtDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDoc.ArrowPersonalized = False
        Me.txtDoc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.CloseTab
        Me.txtDoc.BackColor = System.Drawing.Color.Snow
        Me.txtDoc.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDoc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDoc.Location = New System.Drawing.Point(17, 52)
        Me.txtDoc.MaxLength = 9
        Me.txtDoc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtDoc.MEUDecimais = 2
        Me.txtDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDoc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtDoc.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtDoc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtDoc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.valor
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.PassaFoco = Nothing
        Me.txtDoc.Size = New System.Drawing.Size(70, 25)
        Me.txtDoc.SizeHeight = 25
        Me.txtDoc.TabIndex = 78104
        Me.txtDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDoc, "Número do Documento")
        Me.txtDoc.UF = Nothing
        Me.txtDoc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDoc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Bottom
        Me.txtDoc.WaterMarkText = ""
        '
        'chkDeletar
        '
        Me.chkDeletar.Checked = True
        Me.chkDeletar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDeletar.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDeletar.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkDeletar.Location = New System.Drawing.Point(5, 16)
        Me.chkDeletar.Name = "chkDeletar"
        Me.chkDeletar.Size = New System.Drawing.Size(88, 25)
        Me.chkDeletar.TabIndex = 78111
        Me.chkDeletar.Text = "Excluir Arquivos"
        Me.ToolTip1.SetToolTip(Me.chkDeletar, resources.GetString("chkDeletar.ToolTip"))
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1235, 42)
        Me.SolarBarraMenu.TabIndex = 77950
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(741, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Emissor de CT-e (Conhecimento de Transportes Eletrônico)"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1178, 9)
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
        Me.ToolTip1.SetToolTip(Me.NsControlButton2, "Minimizar o Formulário")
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
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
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
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.chkSinc)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.SolarPanel4)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 744)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1235, 28)
        Me.SolarPanel1.TabIndex = 77949
        '
        'chkSinc
        '
        Me.chkSinc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSinc.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSinc.ForeColor = System.Drawing.Color.White
        Me.chkSinc.Location = New System.Drawing.Point(674, 3)
        Me.chkSinc.Name = "chkSinc"
        Me.chkSinc.Size = New System.Drawing.Size(144, 25)
        Me.chkSinc.TabIndex = 78182
        Me.chkSinc.Text = "Envio SÍNCRONO"
        Me.ToolTip1.SetToolTip(Me.chkSinc, "Se marcado o sistema tentará enviar o CT-e de forma SÍNCRONA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Forma s" &
        "íncrona  é quando o retorno é Imediato independente de consulta de recibo.")
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(884, 7)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
        '
        'SolarPanel4
        '
        Me.SolarPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel4.Controls.Add(Me.optZeusfrx)
        Me.SolarPanel4.Controls.Add(Me.optUnidanfe)
        Me.SolarPanel4.Location = New System.Drawing.Point(558, 3)
        Me.SolarPanel4.Name = "SolarPanel4"
        Me.SolarPanel4.Size = New System.Drawing.Size(101, 22)
        Me.SolarPanel4.TabIndex = 78179
        '
        'optZeusfrx
        '
        Me.optZeusfrx.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optZeusfrx.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.optZeusfrx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optZeusfrx.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optZeusfrx.ForeColor = System.Drawing.Color.White
        Me.optZeusfrx.Location = New System.Drawing.Point(50, 1)
        Me.optZeusfrx.Name = "optZeusfrx"
        Me.optZeusfrx.Size = New System.Drawing.Size(44, 18)
        Me.optZeusfrx.TabIndex = 78181
        Me.optZeusfrx.Text = "Zeus"
        Me.ToolTip1.SetToolTip(Me.optZeusfrx, "Usando o Zeus " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este valor pode ser manipulado pela chave de Configuraçã" &
            "o 608")
        Me.optZeusfrx.UseVisualStyleBackColor = False
        Me.optZeusfrx.Visible = False
        '
        'optUnidanfe
        '
        Me.optUnidanfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optUnidanfe.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.optUnidanfe.Checked = True
        Me.optUnidanfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optUnidanfe.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optUnidanfe.ForeColor = System.Drawing.Color.White
        Me.optUnidanfe.Location = New System.Drawing.Point(3, 1)
        Me.optUnidanfe.Name = "optUnidanfe"
        Me.optUnidanfe.Size = New System.Drawing.Size(49, 18)
        Me.optUnidanfe.TabIndex = 78180
        Me.optUnidanfe.TabStop = True
        Me.optUnidanfe.Text = "Uninfe"
        Me.ToolTip1.SetToolTip(Me.optUnidanfe, "Usando o Unidanfe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este valor pode ser manipulado pela chave de Configuraçã" &
            "o 608")
        Me.optUnidanfe.UseVisualStyleBackColor = False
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
        'frmCte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1235, 772)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.btnPre)
        Me.Controls.Add(Me.btnRepetir)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.tabCTe)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.SolarPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmCte"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Emissor de CT-e"
        Me.tabCTe.ResumeLayout(False)
        Me.tabRelacao.ResumeLayout(False)
        Me.tabRelacao.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridCtes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCadastro.ResumeLayout(False)
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        Me.SolarPanel3.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCadastros.ResumeLayout(False)
        Me.NsGroupBox7.ResumeLayout(False)
        Me.NsGroupBox7.PerformLayout()
        Me.NsGroupBox6.ResumeLayout(False)
        Me.NsGroupBox6.PerformLayout()
        CType(Me.dgDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox4.ResumeLayout(False)
        Me.NsGroupBox4.PerformLayout()
        CType(Me.picCalc1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox5.ResumeLayout(False)
        Me.NsGroupBox5.PerformLayout()
        CType(Me.gridInfQ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnPP.ResumeLayout(False)
        Me.pnPP.PerformLayout()
        Me.pnOCC.ResumeLayout(False)
        Me.pnOCC.PerformLayout()
        Me.NsGroupBox3.ResumeLayout(False)
        Me.NsGroupBox3.PerformLayout()
        Me.SolarPanel7.ResumeLayout(False)
        Me.SolarPanel8.ResumeLayout(False)
        Me.SolarPanel5.ResumeLayout(False)
        Me.SolarPanel6.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox2.PerformLayout()
        CType(Me.picEnderecoCobranca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
