Partial Class frmPessoas
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPessoas))
        Me.txtEmail.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmail.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmail.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtEmail.Location = New System.Drawing.Point(128, 29)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtEmail.MEUDecimais = 2
        Me.txtEmail.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEmail.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEmail.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEmail.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtEmail.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtEmail.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.email
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.PassaFoco = Me.cboTipoEmails
        Me.txtEmail.Size = New System.Drawing.Size(181, 25)
        Me.txtEmail.SizeHeight = 25
        Me.txtEmail.TabIndex = 21
        Me.txtEmail.UF = Nothing
        Me.txtEmail.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtEmail.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtEmail.WaterMarkText = ""
        '
        'cboTipoEmails
        '
        Me.cboTipoEmails.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTipoEmails.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipoEmails.ArrowPersonalized = False
        Me.cboTipoEmails.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Rectangle
        Me.cboTipoEmails.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipoEmails.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipoEmails.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoEmails.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipoEmails.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipoEmails.FormattingEnabled = True
        Me.cboTipoEmails.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipoEmails.ItemHeight = 17
        Me.cboTipoEmails.Items.AddRange(New Object() {"Principal", "NFe", "Compras", "Encarregado", "Comercial", "Contato", "Financeiro"})
        Me.cboTipoEmails.Location = New System.Drawing.Point(363, 29)
        Me.cboTipoEmails.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Tudo
        Me.cboTipoEmails.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipoEmails.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipoEmails.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboTipoEmails.MEUWatermark = "Opcional"
        Me.cboTipoEmails.Name = "cboTipoEmails"
        Me.cboTipoEmails.PassaFoco = Me.btnAddEmails
        Me.cboTipoEmails.Size = New System.Drawing.Size(147, 25)
        Me.cboTipoEmails.SizeHeight = 25
        Me.cboTipoEmails.TabIndex = 22
        Me.cboTipoEmails.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipoEmails.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Normal
        Me.cboTipoEmails.WaterMarkText = "Opcional"
        '
        'btnAddEmails
        '
        Me.btnAddEmails.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddEmails.AutoSize = True
        Me.btnAddEmails.BackColor = System.Drawing.Color.LightGray
        Me.btnAddEmails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddEmails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddEmails.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnAddEmails.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnAddEmails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddEmails.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddEmails.ForeColor = System.Drawing.Color.Black
        Me.btnAddEmails.Image = My.Resources.Resources.add_to_queue_button_16
        Me.btnAddEmails.Location = New System.Drawing.Point(516, 29)
        Me.btnAddEmails.Name = "btnAddEmails"
        Me.btnAddEmails.Size = New System.Drawing.Size(25, 25)
        Me.btnAddEmails.TabIndex = 23
        Me.btnAddEmails.UseVisualStyleBackColor = False
        '
        'txtcSit
        '
        Me.txtcSit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtcSit.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtcSit.ArrowPersonalized = False
        Me.txtcSit.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtcSit.BackColor = System.Drawing.SystemColors.Window
        Me.txtcSit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtcSit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcSit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtcSit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtcSit.Location = New System.Drawing.Point(328, 458)
        Me.txtcSit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtcSit.MEUDecimais = 2
        Me.txtcSit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtcSit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtcSit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtcSit.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtcSit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtcSit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Somente_Numeros
        Me.txtcSit.Multiline = True
        Me.txtcSit.Name = "txtcSit"
        Me.txtcSit.PassaFoco = Nothing
        Me.txtcSit.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtcSit.Size = New System.Drawing.Size(590, 62)
        Me.txtcSit.SizeHeight = 25
        Me.txtcSit.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtcSit, resources.GetString("txtcSit.ToolTip"))
        Me.txtcSit.UF = Nothing
        Me.txtcSit.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtcSit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtcSit.WaterMarkText = "Opcional"
        '
        'picStatus
        '
        Me.picStatus.BackColor = System.Drawing.Color.White
        Me.picStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStatus.Image = My.Resources.Resources.coletarDadosOnline
        Me.picStatus.Location = New System.Drawing.Point(216, 34)
        Me.picStatus.Name = "picStatus"
        Me.picStatus.Size = New System.Drawing.Size(34, 25)
        Me.picStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStatus.TabIndex = 77928
        Me.picStatus.TabStop = False
        Me.picStatus.Tag = "CONECTADO"
        Me.ToolTip1.SetToolTip(Me.picStatus, "Se Verde" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Indica que existe conexão com a I" & _
                "nternet" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Se Preto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Você esta Desconectado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(quando se clica n" & _
                "este controle, é verificada imediatamente " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sua conexão com a internet)")
        '
        'txtCContaBCO
        '
        Me.txtCContaBCO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCContaBCO.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCContaBCO.ArrowPersonalized = False
        Me.txtCContaBCO.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtCContaBCO.BackColor = System.Drawing.Color.Snow
        Me.txtCContaBCO.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCContaBCO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCContaBCO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCContaBCO.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCContaBCO.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCContaBCO.Location = New System.Drawing.Point(531, 64)
        Me.txtCContaBCO.MaxLength = 888888
        Me.txtCContaBCO.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtCContaBCO.MEUDecimais = 2
        Me.txtCContaBCO.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCContaBCO.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCContaBCO.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCContaBCO.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCContaBCO.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCContaBCO.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtCContaBCO.Name = "txtCContaBCO"
        Me.txtCContaBCO.PassaFoco = Nothing
        Me.txtCContaBCO.Size = New System.Drawing.Size(415, 25)
        Me.txtCContaBCO.SizeHeight = 25
        Me.txtCContaBCO.TabIndex = 78318
        Me.txtCContaBCO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCContaBCO, "Conta Gerencial para pagamento ou recebimento." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ajuda em Caso de Lançamentos AVULSOS de CONTAS a P" & _
                "AGAR ou A RECEBER")
        Me.txtCContaBCO.UF = Nothing
        Me.txtCContaBCO.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCContaBCO.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtCContaBCO.WaterMarkText = "CONTA GERENCIAL"
        '
        'txtSuframa
        '
        Me.txtSuframa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSuframa.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSuframa.ArrowPersonalized = False
        Me.txtSuframa.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtSuframa.BackColor = System.Drawing.SystemColors.Window
        Me.txtSuframa.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSuframa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSuframa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSuframa.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSuframa.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtSuframa.Location = New System.Drawing.Point(1016, 97)
        Me.txtSuframa.MaxLength = 14
        Me.txtSuframa.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtSuframa.MEUDecimais = 2
        Me.txtSuframa.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSuframa.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSuframa.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSuframa.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSuframa.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSuframa.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Somente_Numeros
        Me.txtSuframa.Name = "txtSuframa"
        Me.txtSuframa.PassaFoco = Me.txtxEnder
        Me.txtSuframa.Size = New System.Drawing.Size(78, 25)
        Me.txtSuframa.SizeHeight = 25
        Me.txtSuframa.TabIndex = 9
        Me.txtSuframa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSuframa, "O Valor numeral 9 neste campo pode ser utilizado por uma empresa do segmento de I" & _
                "MOBILIÁRIA para travar o cálculo automático de IGPM pelo sistema no contas a rece" & _
                "ber deste cliente.")
        Me.txtSuframa.UF = Nothing
        Me.txtSuframa.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSuframa.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtSuframa.WaterMarkText = "Opcional"
        '
        'txtxEnder
        '
        Me.txtxEnder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtxEnder.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxEnder.ArrowPersonalized = False
        Me.txtxEnder.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtxEnder.BackColor = System.Drawing.SystemColors.Window
        Me.txtxEnder.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxEnder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxEnder.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxEnder.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxEnder.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtxEnder.Location = New System.Drawing.Point(82, 166)
        Me.txtxEnder.MaxLength = 140
        Me.txtxEnder.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtxEnder.MEUDecimais = 2
        Me.txtxEnder.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxEnder.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxEnder.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtxEnder.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtxEnder.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtxEnder.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Somente_Numeros
        Me.txtxEnder.Name = "txtxEnder"
        Me.txtxEnder.PassaFoco = Me.txtxBairro
        Me.txtxEnder.Size = New System.Drawing.Size(565, 25)
        Me.txtxEnder.SizeHeight = 25
        Me.txtxEnder.TabIndex = 11
        Me.txtxEnder.UF = Nothing
        Me.txtxEnder.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtxEnder.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtxEnder.WaterMarkText = "Opcional"
        '
        'txtxBairro
        '
        Me.txtxBairro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtxBairro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxBairro.ArrowPersonalized = False
        Me.txtxBairro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtxBairro.BackColor = System.Drawing.SystemColors.Window
        Me.txtxBairro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxBairro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxBairro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxBairro.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxBairro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtxBairro.Location = New System.Drawing.Point(725, 166)
        Me.txtxBairro.MaxLength = 150
        Me.txtxBairro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtxBairro.MEUDecimais = 2
        Me.txtxBairro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxBairro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxBairro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtxBairro.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtxBairro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtxBairro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Somente_Numeros
        Me.txtxBairro.Name = "txtxBairro"
        Me.txtxBairro.PassaFoco = Me.txtxMun
        Me.txtxBairro.Size = New System.Drawing.Size(369, 25)
        Me.txtxBairro.SizeHeight = 25
        Me.txtxBairro.TabIndex = 12
        Me.txtxBairro.UF = Nothing
        Me.txtxBairro.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtxBairro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtxBairro.WaterMarkText = "Opcional"
        '
        'txtxMun
        '
        Me.txtxMun.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtxMun.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxMun.ArrowPersonalized = False
        Me.txtxMun.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtxMun.BackColor = System.Drawing.SystemColors.Window
        Me.txtxMun.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxMun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxMun.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxMun.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxMun.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtxMun.Location = New System.Drawing.Point(180, 196)
        Me.txtxMun.MaxLength = 150
        Me.txtxMun.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtxMun.MEUDecimais = 2
        Me.txtxMun.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxMun.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxMun.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtxMun.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtxMun.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtxMun.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Somente_Numeros
        Me.txtxMun.Name = "txtxMun"
        Me.txtxMun.PassaFoco = Me.txtIBGE
        Me.txtxMun.Size = New System.Drawing.Size(553, 25)
        Me.txtxMun.SizeHeight = 25
        Me.txtxMun.TabIndex = 14
        Me.txtxMun.UF = Nothing
        Me.txtxMun.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtxMun.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtxMun.WaterMarkText = "Opcional"
        '
        'txtIBGE
        '
        Me.txtIBGE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIBGE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtIBGE.ArrowPersonalized = False
        Me.txtIBGE.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtIBGE.BackColor = System.Drawing.SystemColors.Window
        Me.txtIBGE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtIBGE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIBGE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIBGE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtIBGE.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtIBGE.Location = New System.Drawing.Point(790, 196)
        Me.txtIBGE.MaxLength = 7
        Me.txtIBGE.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtIBGE.MEUDecimais = 2
        Me.txtIBGE.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtIBGE.MEULostFocusColor = System.Drawing.Color.White
        Me.txtIBGE.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtIBGE.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtIBGE.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtIBGE.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtIBGE.Name = "txtIBGE"
        Me.txtIBGE.PassaFoco = Me.txtCEP
        Me.txtIBGE.Size = New System.Drawing.Size(77, 25)
        Me.txtIBGE.SizeHeight = 25
        Me.txtIBGE.TabIndex = 15
        Me.txtIBGE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIBGE.UF = Nothing
        Me.txtIBGE.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtIBGE.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtIBGE.WaterMarkText = "Opcional"
        '
        'txtCEP
        '
        Me.txtCEP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCEP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCEP.ArrowPersonalized = False
        Me.txtCEP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtCEP.BackColor = System.Drawing.SystemColors.Window
        Me.txtCEP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCEP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCEP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCEP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCEP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCEP.Location = New System.Drawing.Point(914, 196)
        Me.txtCEP.MaxLength = 8
        Me.txtCEP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtCEP.MEUDecimais = 2
        Me.txtCEP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCEP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCEP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCEP.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCEP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCEP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CEP_8_digitos
        Me.txtCEP.Name = "txtCEP"
        Me.txtCEP.PassaFoco = Me.txtCXPOstal
        Me.txtCEP.Size = New System.Drawing.Size(80, 25)
        Me.txtCEP.SizeHeight = 25
        Me.txtCEP.TabIndex = 16
        Me.txtCEP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCEP.UF = Nothing
        Me.txtCEP.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCEP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtCEP.WaterMarkText = "Opcional"
        '
        'txtCXPOstal
        '
        Me.txtCXPOstal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCXPOstal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCXPOstal.ArrowPersonalized = False
        Me.txtCXPOstal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtCXPOstal.BackColor = System.Drawing.SystemColors.Window
        Me.txtCXPOstal.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCXPOstal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCXPOstal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCXPOstal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCXPOstal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCXPOstal.Location = New System.Drawing.Point(1057, 196)
        Me.txtCXPOstal.MaxLength = 2
        Me.txtCXPOstal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtCXPOstal.MEUDecimais = 2
        Me.txtCXPOstal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCXPOstal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCXPOstal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCXPOstal.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCXPOstal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCXPOstal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtCXPOstal.Name = "txtCXPOstal"
        Me.txtCXPOstal.PassaFoco = Me.txtFone
        Me.txtCXPOstal.Size = New System.Drawing.Size(37, 25)
        Me.txtCXPOstal.SizeHeight = 25
        Me.txtCXPOstal.TabIndex = 17
        Me.txtCXPOstal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCXPOstal.UF = Nothing
        Me.txtCXPOstal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCXPOstal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtCXPOstal.WaterMarkText = "Opcio."
        '
        'txtFone
        '
        Me.txtFone.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFone.ArrowPersonalized = False
        Me.txtFone.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtFone.BackColor = System.Drawing.SystemColors.Window
        Me.txtFone.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFone.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFone.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFone.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFone.Location = New System.Drawing.Point(59, 29)
        Me.txtFone.MaxLength = 20
        Me.txtFone.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtFone.MEUDecimais = 2
        Me.txtFone.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFone.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFone.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFone.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFone.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFone.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Somente_Numeros
        Me.txtFone.Name = "txtFone"
        Me.txtFone.PassaFoco = Me.cboTipoFones
        Me.txtFone.Size = New System.Drawing.Size(253, 25)
        Me.txtFone.SizeHeight = 25
        Me.txtFone.TabIndex = 18
        Me.txtFone.UF = Nothing
        Me.txtFone.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFone.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtFone.WaterMarkText = ""
        '
        'cboTipoFones
        '
        Me.cboTipoFones.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipoFones.ArrowPersonalized = False
        Me.cboTipoFones.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Rectangle
        Me.cboTipoFones.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipoFones.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipoFones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoFones.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipoFones.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipoFones.FormattingEnabled = True
        Me.cboTipoFones.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipoFones.ItemHeight = 17
        Me.cboTipoFones.Items.AddRange(New Object() {"Principal", "Compras", "Encarregado", "Comercial", "Celular", "Contato", "Fax", "Financeiro"})
        Me.cboTipoFones.Location = New System.Drawing.Point(366, 29)
        Me.cboTipoFones.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Tudo
        Me.cboTipoFones.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipoFones.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipoFones.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboTipoFones.MEUWatermark = "Opcional"
        Me.cboTipoFones.Name = "cboTipoFones"
        Me.cboTipoFones.PassaFoco = Me.btnAddFones
        Me.cboTipoFones.Size = New System.Drawing.Size(142, 25)
        Me.cboTipoFones.SizeHeight = 25
        Me.cboTipoFones.TabIndex = 19
        Me.cboTipoFones.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipoFones.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Normal
        Me.cboTipoFones.WaterMarkText = "Opcional"
        '
        'btnAddFones
        '
        Me.btnAddFones.AutoSize = True
        Me.btnAddFones.BackColor = System.Drawing.Color.LightGray
        Me.btnAddFones.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddFones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddFones.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnAddFones.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnAddFones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddFones.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddFones.ForeColor = System.Drawing.Color.Black
        Me.btnAddFones.Image = My.Resources.Resources.add_to_queue_button_16
        Me.btnAddFones.Location = New System.Drawing.Point(514, 29)
        Me.btnAddFones.Name = "btnAddFones"
        Me.btnAddFones.Size = New System.Drawing.Size(25, 25)
        Me.btnAddFones.TabIndex = 20
        Me.btnAddFones.UseVisualStyleBackColor = False
        '
        'txtNPais
        '
        Me.txtNPais.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNPais.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNPais.ArrowPersonalized = False
        Me.txtNPais.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtNPais.BackColor = System.Drawing.SystemColors.Window
        Me.txtNPais.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNPais.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNPais.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNPais.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNPais.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNPais.Location = New System.Drawing.Point(776, 130)
        Me.txtNPais.MaxLength = 14
        Me.txtNPais.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtNPais.MEUDecimais = 2
        Me.txtNPais.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNPais.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNPais.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNPais.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNPais.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNPais.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Somente_Numeros
        Me.txtNPais.Name = "txtNPais"
        Me.txtNPais.PassaFoco = Me.txtSuframa
        Me.txtNPais.Size = New System.Drawing.Size(318, 25)
        Me.txtNPais.SizeHeight = 25
        Me.txtNPais.TabIndex = 78317
        Me.txtNPais.Text = "BRASIL"
        Me.txtNPais.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNPais, "Nome do Pais")
        Me.txtNPais.UF = Nothing
        Me.txtNPais.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNPais.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtNPais.WaterMarkText = "Opcional"
        '
        'txtCPais
        '
        Me.txtCPais.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCPais.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCPais.ArrowPersonalized = False
        Me.txtCPais.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtCPais.BackColor = System.Drawing.SystemColors.Window
        Me.txtCPais.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCPais.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPais.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPais.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCPais.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCPais.Location = New System.Drawing.Point(725, 130)
        Me.txtCPais.MaxLength = 14
        Me.txtCPais.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtCPais.MEUDecimais = 2
        Me.txtCPais.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCPais.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCPais.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCPais.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCPais.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCPais.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtCPais.Name = "txtCPais"
        Me.txtCPais.PassaFoco = Me.txtxIE
        Me.txtCPais.Size = New System.Drawing.Size(46, 25)
        Me.txtCPais.SizeHeight = 25
        Me.txtCPais.TabIndex = 78315
        Me.txtCPais.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCPais, "Código do PAIS")
        Me.txtCPais.UF = Nothing
        Me.txtCPais.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCPais.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtCPais.WaterMarkText = "1058"
        '
        'txtCredito
        '
        Me.txtCredito.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCredito.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCredito.ArrowPersonalized = False
        Me.txtCredito.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtCredito.BackColor = System.Drawing.Color.Red
        Me.txtCredito.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCredito.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCredito.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCredito.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtCredito.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtCredito.ForeColor = System.Drawing.Color.White
        Me.txtCredito.Location = New System.Drawing.Point(928, 3)
        Me.txtCredito.MaxLength = 7
        Me.txtCredito.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtCredito.MEUDecimais = 2
        Me.txtCredito.MEUFocusColor = System.Drawing.Color.Green
        Me.txtCredito.MEULostFocusColor = System.Drawing.Color.Red
        Me.txtCredito.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCredito.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCredito.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCredito.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal_positivo
        Me.txtCredito.Name = "txtCredito"
        Me.txtCredito.PassaFoco = Me.cboTDoc
        Me.txtCredito.Size = New System.Drawing.Size(148, 34)
        Me.txtCredito.SizeHeight = 25
        Me.txtCredito.TabIndex = 78042
        Me.txtCredito.Text = "0,00"
        Me.txtCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCredito, resources.GetString("txtCredito.ToolTip"))
        Me.txtCredito.UF = Nothing
        Me.txtCredito.WaterMarkColor = System.Drawing.Color.White
        Me.txtCredito.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtCredito.WaterMarkText = "Opcional"
        '
        'cboTDoc
        '
        Me.cboTDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTDoc.ArrowPersonalized = False
        Me.cboTDoc.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Rectangle
        Me.cboTDoc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTDoc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTDoc.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTDoc.FormattingEnabled = True
        Me.cboTDoc.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTDoc.ItemHeight = 17
        Me.cboTDoc.Items.AddRange(New Object() {"CARTEIRA", "BOLETO", "CHEQUE", "TRANSFERÊNCIA", "DINHEIRO", "OUTROS"})
        Me.cboTDoc.Location = New System.Drawing.Point(708, 282)
        Me.cboTDoc.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Tudo
        Me.cboTDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTDoc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboTDoc.MEUWatermark = "Opcional"
        Me.cboTDoc.Name = "cboTDoc"
        Me.cboTDoc.PassaFoco = Me.txtParc
        Me.cboTDoc.Size = New System.Drawing.Size(129, 25)
        Me.cboTDoc.SizeHeight = 25
        Me.cboTDoc.TabIndex = 77985
        Me.cboTDoc.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTDoc.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Normal
        Me.cboTDoc.WaterMarkText = "Opcional"
        '
        'txtParc
        '
        Me.txtParc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParc.ArrowPersonalized = False
        Me.txtParc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtParc.BackColor = System.Drawing.SystemColors.Window
        Me.txtParc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtParc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtParc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtParc.Location = New System.Drawing.Point(260, 313)
        Me.txtParc.MaxLength = 88888
        Me.txtParc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtParc.MEUDecimais = 2
        Me.txtParc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtParc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Somente_Numeros
        Me.txtParc.Name = "txtParc"
        Me.txtParc.PassaFoco = Me.txtCCOIPadrao
        Me.txtParc.Size = New System.Drawing.Size(259, 25)
        Me.txtParc.SizeHeight = 25
        Me.txtParc.TabIndex = 77986
        Me.txtParc.UF = Nothing
        Me.txtParc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtParc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtParc.WaterMarkText = "Opcional"
        '
        'txtCCOIPadrao
        '
        Me.txtCCOIPadrao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCCOIPadrao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCOIPadrao.ArrowPersonalized = False
        Me.txtCCOIPadrao.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtCCOIPadrao.BackColor = System.Drawing.SystemColors.Window
        Me.txtCCOIPadrao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCOIPadrao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCOIPadrao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCOIPadrao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCOIPadrao.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCCOIPadrao.Location = New System.Drawing.Point(732, 313)
        Me.txtCCOIPadrao.MaxLength = 88888
        Me.txtCCOIPadrao.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtCCOIPadrao.MEUDecimais = 2
        Me.txtCCOIPadrao.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCOIPadrao.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCOIPadrao.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCCOIPadrao.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCCOIPadrao.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCOIPadrao.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Somente_Numeros
        Me.txtCCOIPadrao.Name = "txtCCOIPadrao"
        Me.txtCCOIPadrao.PassaFoco = Nothing
        Me.txtCCOIPadrao.Size = New System.Drawing.Size(300, 25)
        Me.txtCCOIPadrao.SizeHeight = 25
        Me.txtCCOIPadrao.TabIndex = 77988
        Me.txtCCOIPadrao.UF = Nothing
        Me.txtCCOIPadrao.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCCOIPadrao.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtCCOIPadrao.WaterMarkText = "Opcional"
        '
        'txtCPDV
        '
        Me.txtCPDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCPDV.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCPDV.ArrowPersonalized = False
        Me.txtCPDV.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtCPDV.BackColor = System.Drawing.SystemColors.Window
        Me.txtCPDV.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCPDV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPDV.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPDV.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCPDV.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCPDV.Location = New System.Drawing.Point(930, 201)
        Me.txtCPDV.MaxLength = 150
        Me.txtCPDV.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtCPDV.MEUDecimais = 2
        Me.txtCPDV.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCPDV.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCPDV.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCPDV.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCPDV.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCPDV.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtCPDV.Name = "txtCPDV"
        Me.txtCPDV.PassaFoco = Me.txtCargo
        Me.txtCPDV.Size = New System.Drawing.Size(85, 25)
        Me.txtCPDV.SizeHeight = 25
        Me.txtCPDV.TabIndex = 78049
        Me.txtCPDV.Text = "0"
        Me.txtCPDV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCPDV, "Código Atribuído ao PDV que o Funcionário irá operar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ese campo é " & _
                "padronizado pela empresa.")
        Me.txtCPDV.UF = Nothing
        Me.txtCPDV.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCPDV.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtCPDV.WaterMarkText = "Opcional"
        '
        'txtCargo
        '
        Me.txtCargo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCargo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCargo.ArrowPersonalized = False
        Me.txtCargo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtCargo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCargo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCargo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCargo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCargo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCargo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCargo.Location = New System.Drawing.Point(592, 277)
        Me.txtCargo.MaxLength = 150
        Me.txtCargo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtCargo.MEUDecimais = 2
        Me.txtCargo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCargo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCargo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCargo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCargo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCargo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Somente_Numeros
        Me.txtCargo.Name = "txtCargo"
        Me.txtCargo.PassaFoco = Me.txtADescAP
        Me.txtCargo.Size = New System.Drawing.Size(459, 25)
        Me.txtCargo.SizeHeight = 25
        Me.txtCargo.TabIndex = 78011
        Me.txtCargo.UF = Nothing
        Me.txtCargo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCargo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtCargo.WaterMarkText = "Opcional"
        '
        'txtADescAP
        '
        Me.txtADescAP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtADescAP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtADescAP.ArrowPersonalized = False
        Me.txtADescAP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtADescAP.BackColor = System.Drawing.SystemColors.Window
        Me.txtADescAP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtADescAP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtADescAP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtADescAP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtADescAP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtADescAP.ForeColor = System.Drawing.Color.Black
        Me.txtADescAP.Location = New System.Drawing.Point(221, 362)
        Me.txtADescAP.MaxLength = 7
        Me.txtADescAP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtADescAP.MEUDecimais = 2
        Me.txtADescAP.MEUFocusColor = System.Drawing.Color.Red
        Me.txtADescAP.MEULostFocusColor = System.Drawing.Color.Red
        Me.txtADescAP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtADescAP.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtADescAP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtADescAP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal_positivo
        Me.txtADescAP.Name = "txtADescAP"
        Me.txtADescAP.PassaFoco = Me.txtADescAV
        Me.txtADescAP.Size = New System.Drawing.Size(106, 25)
        Me.txtADescAP.SizeHeight = 25
        Me.txtADescAP.TabIndex = 78012
        Me.txtADescAP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtADescAP.UF = Nothing
        Me.txtADescAP.WaterMarkColor = System.Drawing.Color.White
        Me.txtADescAP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Customize
        Me.txtADescAP.WaterMarkText = "Opcional"
        '
        'txtADescAV
        '
        Me.txtADescAV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtADescAV.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtADescAV.ArrowPersonalized = False
        Me.txtADescAV.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Rectangle
        Me.txtADescAV.BackColor = System.Drawing.SystemColors.Window
        Me.txtADescAV.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtADescAV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtADescAV.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtADescAV.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtADescAV.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtADescAV.ForeColor = System.Drawing.Color.Black
        Me.txtADescAV.Location = New System.Drawing.Point(527, 362)
        Me.txtADescAV.MaxLength = 7
        Me.txtADescAV.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Tudo
        Me.txtADescAV.MEUDecimais = 2
    End Sub
End Class
