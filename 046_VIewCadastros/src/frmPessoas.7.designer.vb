Partial Class frmPessoas
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        '
        'MetroLabel65
        '
        Me.MetroLabel65.Name = "MetroLabel65"
        Me.MetroLabel65.Size = New System.Drawing.Size(58, 19)
        Me.MetroLabel65.TabIndex = 77975
        Me.MetroLabel65.Text = "Fone 3 :"
        '
        'txtCCRB3
        '
        Me.txtCCRB3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCRB3.ArrowPersonalized = False
        Me.txtCCRB3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtCCRB3.BackColor = System.Drawing.SystemColors.Window
        Me.txtCCRB3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCRB3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCRB3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCRB3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCRB3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCCRB3.Location = New System.Drawing.Point(489, 264)
        Me.txtCCRB3.MaxLength = 88888
        Me.txtCCRB3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtCCRB3.MEUDecimais = 2
        Me.txtCCRB3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCRB3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCRB3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCCRB3.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCCRB3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCRB3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtCCRB3.Name = "txtCCRB3"
        Me.txtCCRB3.PassaFoco = Me.txtFoneRB3
        Me.txtCCRB3.Size = New System.Drawing.Size(57, 25)
        Me.txtCCRB3.SizeHeight = 25
        Me.txtCCRB3.TabIndex = 77946
        Me.txtCCRB3.UF = Nothing
        Me.txtCCRB3.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCCRB3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtCCRB3.WaterMarkText = "Opcional"
        '
        'MetroLabel66
        '
        Me.MetroLabel66.AutoSize = True
        Me.MetroLabel66.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel66.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel66.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel66.Location = New System.Drawing.Point(422, 267)
        Me.MetroLabel66.Name = "MetroLabel66"
        Me.MetroLabel66.Size = New System.Drawing.Size(61, 19)
        Me.MetroLabel66.TabIndex = 77974
        Me.MetroLabel66.Text = "Conta 1:"
        '
        'txtAgRB3
        '
        Me.txtAgRB3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAgRB3.ArrowPersonalized = False
        Me.txtAgRB3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtAgRB3.BackColor = System.Drawing.SystemColors.Window
        Me.txtAgRB3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAgRB3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgRB3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgRB3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAgRB3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAgRB3.Location = New System.Drawing.Point(350, 264)
        Me.txtAgRB3.MaxLength = 88888
        Me.txtAgRB3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtAgRB3.MEUDecimais = 2
        Me.txtAgRB3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAgRB3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAgRB3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAgRB3.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAgRB3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAgRB3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtAgRB3.Name = "txtAgRB3"
        Me.txtAgRB3.PassaFoco = Me.txtCCRB3
        Me.txtAgRB3.Size = New System.Drawing.Size(71, 25)
        Me.txtAgRB3.SizeHeight = 25
        Me.txtAgRB3.TabIndex = 77945
        Me.txtAgRB3.UF = Nothing
        Me.txtAgRB3.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAgRB3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtAgRB3.WaterMarkText = "Opcional"
        '
        'MetroLabel67
        '
        Me.MetroLabel67.AutoSize = True
        Me.MetroLabel67.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel67.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel67.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel67.Location = New System.Drawing.Point(288, 267)
        Me.MetroLabel67.Name = "MetroLabel67"
        Me.MetroLabel67.Size = New System.Drawing.Size(52, 19)
        Me.MetroLabel67.TabIndex = 77973
        Me.MetroLabel67.Text = "A/G 3 :"
        '
        'txtRB3
        '
        Me.txtRB3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRB3.ArrowPersonalized = False
        Me.txtRB3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtRB3.BackColor = System.Drawing.SystemColors.Window
        Me.txtRB3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRB3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRB3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRB3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRB3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRB3.Location = New System.Drawing.Point(122, 264)
        Me.txtRB3.MaxLength = 88888
        Me.txtRB3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtRB3.MEUDecimais = 2
        Me.txtRB3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRB3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRB3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRB3.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRB3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRB3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtRB3.Name = "txtRB3"
        Me.txtRB3.PassaFoco = Me.txtAgRB3
        Me.txtRB3.Size = New System.Drawing.Size(160, 25)
        Me.txtRB3.SizeHeight = 25
        Me.txtRB3.TabIndex = 77944
        Me.txtRB3.UF = Nothing
        Me.txtRB3.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRB3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtRB3.WaterMarkText = "Opcional"
        '
        'MetroLabel68
        '
        Me.MetroLabel68.AutoSize = True
        Me.MetroLabel68.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel68.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel68.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel68.Location = New System.Drawing.Point(30, 267)
        Me.MetroLabel68.Name = "MetroLabel68"
        Me.MetroLabel68.Size = New System.Drawing.Size(90, 19)
        Me.MetroLabel68.TabIndex = 77972
        Me.MetroLabel68.Text = "Referência 3 :"
        '
        'txtCidRB2
        '
        Me.txtCidRB2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCidRB2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCidRB2.ArrowPersonalized = False
        Me.txtCidRB2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtCidRB2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCidRB2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCidRB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCidRB2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCidRB2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCidRB2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCidRB2.Location = New System.Drawing.Point(786, 233)
        Me.txtCidRB2.MaxLength = 88888
        Me.txtCidRB2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtCidRB2.MEUDecimais = 2
        Me.txtCidRB2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCidRB2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCidRB2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCidRB2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCidRB2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCidRB2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtCidRB2.Name = "txtCidRB2"
        Me.txtCidRB2.PassaFoco = Me.txtRB3
        Me.txtCidRB2.Size = New System.Drawing.Size(290, 25)
        Me.txtCidRB2.SizeHeight = 25
        Me.txtCidRB2.TabIndex = 77943
        Me.txtCidRB2.UF = Nothing
        Me.txtCidRB2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCidRB2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtCidRB2.WaterMarkText = "Opcional"
        '
        'MetroLabel59
        '
        Me.MetroLabel59.AutoSize = True
        Me.MetroLabel59.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel59.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel59.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel59.Location = New System.Drawing.Point(719, 236)
        Me.MetroLabel59.Name = "MetroLabel59"
        Me.MetroLabel59.Size = New System.Drawing.Size(70, 19)
        Me.MetroLabel59.TabIndex = 77971
        Me.MetroLabel59.Text = "Cidade 2 :"
        '
        'txtFoneRB2
        '
        Me.txtFoneRB2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFoneRB2.ArrowPersonalized = False
        Me.txtFoneRB2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtFoneRB2.BackColor = System.Drawing.SystemColors.Window
        Me.txtFoneRB2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFoneRB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFoneRB2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFoneRB2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFoneRB2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFoneRB2.Location = New System.Drawing.Point(612, 233)
        Me.txtFoneRB2.MaxLength = 88888
        Me.txtFoneRB2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtFoneRB2.MEUDecimais = 2
        Me.txtFoneRB2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFoneRB2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFoneRB2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFoneRB2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFoneRB2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFoneRB2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtFoneRB2.Name = "txtFoneRB2"
        Me.txtFoneRB2.PassaFoco = Me.txtCidRB2
        Me.txtFoneRB2.Size = New System.Drawing.Size(101, 25)
        Me.txtFoneRB2.SizeHeight = 25
        Me.txtFoneRB2.TabIndex = 77942
        Me.txtFoneRB2.UF = Nothing
        Me.txtFoneRB2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFoneRB2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtFoneRB2.WaterMarkText = "Opcional"
        '
        'MetroLabel60
        '
        Me.MetroLabel60.AutoSize = True
        Me.MetroLabel60.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel60.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel60.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel60.Location = New System.Drawing.Point(552, 236)
        Me.MetroLabel60.Name = "MetroLabel60"
        Me.MetroLabel60.Size = New System.Drawing.Size(58, 19)
        Me.MetroLabel60.TabIndex = 77970
        Me.MetroLabel60.Text = "Fone 2 :"
        '
        'txtCCRB2
        '
        Me.txtCCRB2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCRB2.ArrowPersonalized = False
        Me.txtCCRB2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtCCRB2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCCRB2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCRB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCRB2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCRB2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCRB2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCCRB2.Location = New System.Drawing.Point(489, 233)
        Me.txtCCRB2.MaxLength = 88888
        Me.txtCCRB2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtCCRB2.MEUDecimais = 2
        Me.txtCCRB2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCRB2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCRB2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCCRB2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCCRB2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCRB2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtCCRB2.Name = "txtCCRB2"
        Me.txtCCRB2.PassaFoco = Me.txtFoneRB2
        Me.txtCCRB2.Size = New System.Drawing.Size(57, 25)
        Me.txtCCRB2.SizeHeight = 25
        Me.txtCCRB2.TabIndex = 77941
        Me.txtCCRB2.UF = Nothing
        Me.txtCCRB2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCCRB2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtCCRB2.WaterMarkText = "Opcional"
        '
        'MetroLabel61
        '
        Me.MetroLabel61.AutoSize = True
        Me.MetroLabel61.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel61.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel61.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel61.Location = New System.Drawing.Point(422, 236)
        Me.MetroLabel61.Name = "MetroLabel61"
        Me.MetroLabel61.Size = New System.Drawing.Size(61, 19)
        Me.MetroLabel61.TabIndex = 77969
        Me.MetroLabel61.Text = "Conta 1:"
        '
        'txtAgRB2
        '
        Me.txtAgRB2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAgRB2.ArrowPersonalized = False
        Me.txtAgRB2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtAgRB2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAgRB2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAgRB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgRB2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgRB2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAgRB2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAgRB2.Location = New System.Drawing.Point(350, 233)
        Me.txtAgRB2.MaxLength = 88888
        Me.txtAgRB2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtAgRB2.MEUDecimais = 2
        Me.txtAgRB2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAgRB2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAgRB2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAgRB2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAgRB2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAgRB2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtAgRB2.Name = "txtAgRB2"
        Me.txtAgRB2.PassaFoco = Me.txtCCRB2
        Me.txtAgRB2.Size = New System.Drawing.Size(71, 25)
        Me.txtAgRB2.SizeHeight = 25
        Me.txtAgRB2.TabIndex = 77940
        Me.txtAgRB2.UF = Nothing
        Me.txtAgRB2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAgRB2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtAgRB2.WaterMarkText = "Opcional"
        '
        'MetroLabel62
        '
        Me.MetroLabel62.AutoSize = True
        Me.MetroLabel62.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel62.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel62.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel62.Location = New System.Drawing.Point(288, 236)
        Me.MetroLabel62.Name = "MetroLabel62"
        Me.MetroLabel62.Size = New System.Drawing.Size(52, 19)
        Me.MetroLabel62.TabIndex = 77968
        Me.MetroLabel62.Text = "A/G 2 :"
        '
        'txtRB2
        '
        Me.txtRB2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRB2.ArrowPersonalized = False
        Me.txtRB2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtRB2.BackColor = System.Drawing.SystemColors.Window
        Me.txtRB2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRB2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRB2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRB2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRB2.Location = New System.Drawing.Point(122, 233)
        Me.txtRB2.MaxLength = 88888
        Me.txtRB2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtRB2.MEUDecimais = 2
        Me.txtRB2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRB2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRB2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRB2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRB2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRB2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtRB2.Name = "txtRB2"
        Me.txtRB2.PassaFoco = Me.txtAgRB2
        Me.txtRB2.Size = New System.Drawing.Size(160, 25)
        Me.txtRB2.SizeHeight = 25
        Me.txtRB2.TabIndex = 77939
        Me.txtRB2.UF = Nothing
        Me.txtRB2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRB2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtRB2.WaterMarkText = "Opcional"
        '
        'MetroLabel63
        '
        Me.MetroLabel63.AutoSize = True
        Me.MetroLabel63.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel63.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel63.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel63.Location = New System.Drawing.Point(30, 236)
        Me.MetroLabel63.Name = "MetroLabel63"
        Me.MetroLabel63.Size = New System.Drawing.Size(90, 19)
        Me.MetroLabel63.TabIndex = 77967
        Me.MetroLabel63.Text = "Referência 2 :"
        '
        'txtCidRB1
        '
        Me.txtCidRB1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCidRB1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCidRB1.ArrowPersonalized = False
        Me.txtCidRB1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtCidRB1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCidRB1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCidRB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCidRB1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCidRB1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCidRB1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCidRB1.Location = New System.Drawing.Point(786, 202)
        Me.txtCidRB1.MaxLength = 88888
        Me.txtCidRB1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtCidRB1.MEUDecimais = 2
        Me.txtCidRB1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCidRB1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCidRB1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCidRB1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCidRB1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCidRB1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtCidRB1.Name = "txtCidRB1"
        Me.txtCidRB1.PassaFoco = Me.txtRB2
        Me.txtCidRB1.Size = New System.Drawing.Size(290, 25)
        Me.txtCidRB1.SizeHeight = 25
        Me.txtCidRB1.TabIndex = 77938
        Me.txtCidRB1.UF = Nothing
        Me.txtCidRB1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCidRB1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtCidRB1.WaterMarkText = "Opcional"
        '
        'MetroLabel58
        '
        Me.MetroLabel58.AutoSize = True
        Me.MetroLabel58.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel58.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel58.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel58.Location = New System.Drawing.Point(719, 205)
        Me.MetroLabel58.Name = "MetroLabel58"
        Me.MetroLabel58.Size = New System.Drawing.Size(70, 19)
        Me.MetroLabel58.TabIndex = 77966
        Me.MetroLabel58.Text = "Cidade 1 :"
        '
        'txtFoneRB1
        '
        Me.txtFoneRB1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFoneRB1.ArrowPersonalized = False
        Me.txtFoneRB1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtFoneRB1.BackColor = System.Drawing.SystemColors.Window
        Me.txtFoneRB1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFoneRB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFoneRB1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFoneRB1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFoneRB1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFoneRB1.Location = New System.Drawing.Point(612, 202)
        Me.txtFoneRB1.MaxLength = 88888
        Me.txtFoneRB1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtFoneRB1.MEUDecimais = 2
        Me.txtFoneRB1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFoneRB1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFoneRB1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFoneRB1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFoneRB1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFoneRB1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtFoneRB1.Name = "txtFoneRB1"
        Me.txtFoneRB1.PassaFoco = Me.txtCidRB1
        Me.txtFoneRB1.Size = New System.Drawing.Size(101, 25)
        Me.txtFoneRB1.SizeHeight = 25
        Me.txtFoneRB1.TabIndex = 77937
        Me.txtFoneRB1.UF = Nothing
        Me.txtFoneRB1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFoneRB1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtFoneRB1.WaterMarkText = "Opcional"
        '
        'MetroLabel57
        '
        Me.MetroLabel57.AutoSize = True
        Me.MetroLabel57.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel57.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel57.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel57.Location = New System.Drawing.Point(552, 205)
        Me.MetroLabel57.Name = "MetroLabel57"
        Me.MetroLabel57.Size = New System.Drawing.Size(58, 19)
        Me.MetroLabel57.TabIndex = 77965
        Me.MetroLabel57.Text = "Fone 1 :"
        '
        'txtCCRB1
        '
        Me.txtCCRB1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCRB1.ArrowPersonalized = False
        Me.txtCCRB1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtCCRB1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCCRB1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCRB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCRB1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCRB1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCRB1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCCRB1.Location = New System.Drawing.Point(489, 202)
        Me.txtCCRB1.MaxLength = 88888
        Me.txtCCRB1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtCCRB1.MEUDecimais = 2
        Me.txtCCRB1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCRB1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCRB1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCCRB1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCCRB1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCRB1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtCCRB1.Name = "txtCCRB1"
        Me.txtCCRB1.PassaFoco = Me.txtFoneRB1
        Me.txtCCRB1.Size = New System.Drawing.Size(57, 25)
        Me.txtCCRB1.SizeHeight = 25
        Me.txtCCRB1.TabIndex = 77936
        Me.txtCCRB1.UF = Nothing
        Me.txtCCRB1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCCRB1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtCCRB1.WaterMarkText = "Opcional"
        '
        'MetroLabel56
        '
        Me.MetroLabel56.AutoSize = True
        Me.MetroLabel56.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel56.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel56.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel56.Location = New System.Drawing.Point(422, 205)
        Me.MetroLabel56.Name = "MetroLabel56"
        Me.MetroLabel56.Size = New System.Drawing.Size(61, 19)
        Me.MetroLabel56.TabIndex = 77964
        Me.MetroLabel56.Text = "Conta 1:"
        '
        'txtAgRB1
        '
        Me.txtAgRB1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAgRB1.ArrowPersonalized = False
        Me.txtAgRB1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtAgRB1.BackColor = System.Drawing.SystemColors.Window
        Me.txtAgRB1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAgRB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgRB1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgRB1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAgRB1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAgRB1.Location = New System.Drawing.Point(350, 202)
        Me.txtAgRB1.MaxLength = 88888
        Me.txtAgRB1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtAgRB1.MEUDecimais = 2
        Me.txtAgRB1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAgRB1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAgRB1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAgRB1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAgRB1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAgRB1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtAgRB1.Name = "txtAgRB1"
        Me.txtAgRB1.PassaFoco = Me.txtCCRB1
        Me.txtAgRB1.Size = New System.Drawing.Size(71, 25)
        Me.txtAgRB1.SizeHeight = 25
        Me.txtAgRB1.TabIndex = 77935
        Me.txtAgRB1.UF = Nothing
        Me.txtAgRB1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAgRB1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtAgRB1.WaterMarkText = "Opcional"
        '
        'MetroLabel55
        '
        Me.MetroLabel55.AutoSize = True
        Me.MetroLabel55.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel55.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel55.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel55.Location = New System.Drawing.Point(288, 205)
        Me.MetroLabel55.Name = "MetroLabel55"
        Me.MetroLabel55.Size = New System.Drawing.Size(52, 19)
        Me.MetroLabel55.TabIndex = 77963
        Me.MetroLabel55.Text = "A/G 1 :"
        '
        'txtRB1
        '
        Me.txtRB1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRB1.ArrowPersonalized = False
        Me.txtRB1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtRB1.BackColor = System.Drawing.SystemColors.Window
        Me.txtRB1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRB1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRB1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRB1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRB1.Location = New System.Drawing.Point(122, 202)
        Me.txtRB1.MaxLength = 88888
        Me.txtRB1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtRB1.MEUDecimais = 2
        Me.txtRB1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRB1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRB1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRB1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRB1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRB1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtRB1.Name = "txtRB1"
        Me.txtRB1.PassaFoco = Me.txtAgRB1
        Me.txtRB1.Size = New System.Drawing.Size(160, 25)
        Me.txtRB1.SizeHeight = 25
        Me.txtRB1.TabIndex = 77933
        Me.txtRB1.UF = Nothing
        Me.txtRB1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRB1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtRB1.WaterMarkText = "Opcional"
        '
        'MetroLabel54
        '
        Me.MetroLabel54.AutoSize = True
        Me.MetroLabel54.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel54.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel54.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel54.Location = New System.Drawing.Point(30, 205)
        Me.MetroLabel54.Name = "MetroLabel54"
        Me.MetroLabel54.Size = New System.Drawing.Size(90, 19)
        Me.MetroLabel54.TabIndex = 77962
        Me.MetroLabel54.Text = "Referência 1 :"
        '
        'MetroLabel53
        '
        Me.MetroLabel53.AutoSize = True
        Me.MetroLabel53.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel53.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel53.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel53.Location = New System.Drawing.Point(27, 170)
        Me.MetroLabel53.Name = "MetroLabel53"
        Me.MetroLabel53.Size = New System.Drawing.Size(258, 19)
        Me.MetroLabel53.TabIndex = 77961
        Me.MetroLabel53.Text = "Informações da(s) Referência(s) Bancárias"
        '
        'txtNConRC4
        '
        Me.txtNConRC4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNConRC4.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNConRC4.ArrowPersonalized = False
        Me.txtNConRC4.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtNConRC4.BackColor = System.Drawing.SystemColors.Window
        Me.txtNConRC4.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNConRC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNConRC4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNConRC4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNConRC4.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNConRC4.Location = New System.Drawing.Point(586, 133)
        Me.txtNConRC4.MaxLength = 88888
        Me.txtNConRC4.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtNConRC4.MEUDecimais = 2
        Me.txtNConRC4.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNConRC4.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNConRC4.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNConRC4.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNConRC4.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNConRC4.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtNConRC4.Name = "txtNConRC4"
        Me.txtNConRC4.PassaFoco = Me.txtRB1
        Me.txtNConRC4.Size = New System.Drawing.Size(490, 25)
        Me.txtNConRC4.SizeHeight = 25
        Me.txtNConRC4.TabIndex = 77932
        Me.txtNConRC4.UF = Nothing
        Me.txtNConRC4.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNConRC4.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtNConRC4.WaterMarkText = "Opcional"
        '
        'MetroLabel49
        '
        Me.MetroLabel49.AutoSize = True
        Me.MetroLabel49.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel49.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel49.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel49.Location = New System.Drawing.Point(513, 136)
        Me.MetroLabel49.Name = "MetroLabel49"
        Me.MetroLabel49.Size = New System.Drawing.Size(65, 19)
        Me.MetroLabel49.TabIndex = 77960
        Me.MetroLabel49.Text = "Nome 4 :"
        '
        'txtNConRC3
        '
        Me.txtNConRC3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNConRC3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNConRC3.ArrowPersonalized = False
        Me.txtNConRC3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtNConRC3.BackColor = System.Drawing.SystemColors.Window
        Me.txtNConRC3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNConRC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNConRC3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNConRC3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNConRC3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNConRC3.Location = New System.Drawing.Point(586, 102)
        Me.txtNConRC3.MaxLength = 88888
        Me.txtNConRC3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtNConRC3.MEUDecimais = 2
        Me.txtNConRC3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNConRC3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNConRC3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNConRC3.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNConRC3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNConRC3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtNConRC3.Name = "txtNConRC3"
        Me.txtNConRC3.PassaFoco = Me.txtRC4
        Me.txtNConRC3.Size = New System.Drawing.Size(490, 25)
        Me.txtNConRC3.SizeHeight = 25
        Me.txtNConRC3.TabIndex = 77929
        Me.txtNConRC3.UF = Nothing
        Me.txtNConRC3.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNConRC3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtNConRC3.WaterMarkText = "Opcional"
        '
        'txtRC4
        '
        Me.txtRC4.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRC4.ArrowPersonalized = False
        Me.txtRC4.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtRC4.BackColor = System.Drawing.SystemColors.Window
        Me.txtRC4.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRC4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRC4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRC4.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRC4.Location = New System.Drawing.Point(122, 133)
        Me.txtRC4.MaxLength = 88888
        Me.txtRC4.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtRC4.MEUDecimais = 2
        Me.txtRC4.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRC4.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRC4.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRC4.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRC4.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRC4.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtRC4.Name = "txtRC4"
        Me.txtRC4.PassaFoco = Me.txtFoneRC4
        Me.txtRC4.Size = New System.Drawing.Size(160, 25)
        Me.txtRC4.SizeHeight = 25
        Me.txtRC4.TabIndex = 77930
        Me.txtRC4.UF = Nothing
        Me.txtRC4.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRC4.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtRC4.WaterMarkText = "Opcional"
        '
        'txtFoneRC4
        '
        Me.txtFoneRC4.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFoneRC4.ArrowPersonalized = False
        Me.txtFoneRC4.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtFoneRC4.BackColor = System.Drawing.SystemColors.Window
        Me.txtFoneRC4.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFoneRC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFoneRC4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFoneRC4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFoneRC4.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFoneRC4.Location = New System.Drawing.Point(350, 133)
        Me.txtFoneRC4.MaxLength = 88888
        Me.txtFoneRC4.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtFoneRC4.MEUDecimais = 2
        Me.txtFoneRC4.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFoneRC4.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFoneRC4.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFoneRC4.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFoneRC4.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFoneRC4.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtFoneRC4.Name = "txtFoneRC4"
        Me.txtFoneRC4.PassaFoco = Me.txtNConRC4
        Me.txtFoneRC4.Size = New System.Drawing.Size(157, 25)
        Me.txtFoneRC4.SizeHeight = 25
        Me.txtFoneRC4.TabIndex = 77931
        Me.txtFoneRC4.UF = Nothing
        Me.txtFoneRC4.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFoneRC4.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtFoneRC4.WaterMarkText = "Opcional"
        '
        'MetroLabel45
        '
        Me.MetroLabel45.AutoSize = True
        Me.MetroLabel45.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel45.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel45.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel45.Location = New System.Drawing.Point(288, 133)
        Me.MetroLabel45.Name = "MetroLabel45"
        Me.MetroLabel45.Size = New System.Drawing.Size(58, 19)
        Me.MetroLabel45.TabIndex = 77957
        Me.MetroLabel45.Text = "Fone 4 :"
        '
        'MetroLabel44
        '
        Me.MetroLabel44.AutoSize = True
        Me.MetroLabel44.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel44.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel44.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel44.Location = New System.Drawing.Point(30, 133)
        Me.MetroLabel44.Name = "MetroLabel44"
        Me.MetroLabel44.Size = New System.Drawing.Size(90, 19)
        Me.MetroLabel44.TabIndex = 77952
        Me.MetroLabel44.Text = "Referência 4 :"
        '
        'MetroLabel52
        '
        Me.MetroLabel52.AutoSize = True
        Me.MetroLabel52.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel52.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel52.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel52.Location = New System.Drawing.Point(513, 105)
        Me.MetroLabel52.Name = "MetroLabel52"
        Me.MetroLabel52.Size = New System.Drawing.Size(65, 19)
        Me.MetroLabel52.TabIndex = 77959
        Me.MetroLabel52.Text = "Nome 3 :"
        '
        'txtNConRC2
        '
        Me.txtNConRC2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNConRC2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNConRC2.ArrowPersonalized = False
        Me.txtNConRC2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtNConRC2.BackColor = System.Drawing.SystemColors.Window
        Me.txtNConRC2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNConRC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNConRC2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNConRC2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNConRC2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNConRC2.Location = New System.Drawing.Point(586, 71)
        Me.txtNConRC2.MaxLength = 88888
        Me.txtNConRC2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtNConRC2.MEUDecimais = 2
        Me.txtNConRC2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNConRC2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNConRC2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNConRC2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNConRC2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNConRC2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtNConRC2.Name = "txtNConRC2"
        Me.txtNConRC2.PassaFoco = Me.txtRC3
        Me.txtNConRC2.Size = New System.Drawing.Size(490, 25)
        Me.txtNConRC2.SizeHeight = 25
        Me.txtNConRC2.TabIndex = 77926
        Me.txtNConRC2.UF = Nothing
        Me.txtNConRC2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNConRC2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtNConRC2.WaterMarkText = "Opcional"
        '
        'txtRC3
        '
        Me.txtRC3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRC3.ArrowPersonalized = False
        Me.txtRC3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtRC3.BackColor = System.Drawing.SystemColors.Window
        Me.txtRC3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRC3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRC3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRC3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRC3.Location = New System.Drawing.Point(122, 102)
        Me.txtRC3.MaxLength = 88888
        Me.txtRC3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtRC3.MEUDecimais = 2
        Me.txtRC3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRC3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRC3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRC3.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRC3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRC3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtRC3.Name = "txtRC3"
        Me.txtRC3.PassaFoco = Me.txtFoneRC3
        Me.txtRC3.Size = New System.Drawing.Size(160, 25)
        Me.txtRC3.SizeHeight = 25
        Me.txtRC3.TabIndex = 77927
        Me.txtRC3.UF = Nothing
        Me.txtRC3.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRC3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtRC3.WaterMarkText = "Opcional"
        '
        'txtFoneRC3
        '
        Me.txtFoneRC3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFoneRC3.ArrowPersonalized = False
        Me.txtFoneRC3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtFoneRC3.BackColor = System.Drawing.SystemColors.Window
        Me.txtFoneRC3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFoneRC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFoneRC3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFoneRC3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFoneRC3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFoneRC3.Location = New System.Drawing.Point(350, 102)
        Me.txtFoneRC3.MaxLength = 88888
        Me.txtFoneRC3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitacao
        Me.txtFoneRC3.MEUDecimais = 2
        Me.txtFoneRC3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFoneRC3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFoneRC3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFoneRC3.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFoneRC3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFoneRC3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Varchar
        Me.txtFoneRC3.Name = "txtFoneRC3"
        Me.txtFoneRC3.PassaFoco = Me.txtNConRC3
        Me.txtFoneRC3.Size = New System.Drawing.Size(157, 25)
        Me.txtFoneRC3.SizeHeight = 25
        Me.txtFoneRC3.TabIndex = 77928
        Me.txtFoneRC3.UF = Nothing

    End Sub

End Class
