Partial Class frmPessoas
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPessoas))
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtDia.Size = New System.Drawing.Size(41, 25)
        Me.txtDia.SizeHeight = 25
        Me.txtDia.TabIndex = 78004
        Me.txtDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDia.UF = Nothing
        Me.txtDia.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtDia.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtDia.WaterMarkText = "Opcional"
        '
        'MetroLabel96
        '
        Me.MetroLabel96.AutoSize = True
        Me.MetroLabel96.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel96.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel96.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel96.Location = New System.Drawing.Point(55, 256)
        Me.MetroLabel96.Name = "MetroLabel96"
        Me.MetroLabel96.Size = New System.Drawing.Size(36, 19)
        Me.MetroLabel96.TabIndex = 78032
        Me.MetroLabel96.Text = "Dia :"
        '
        'MetroLabel95
        '
        Me.MetroLabel95.AutoSize = True
        Me.MetroLabel95.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel95.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel95.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel95.Location = New System.Drawing.Point(39, 227)
        Me.MetroLabel95.Name = "MetroLabel95"
        Me.MetroLabel95.Size = New System.Drawing.Size(182, 19)
        Me.MetroLabel95.TabIndex = 78031
        Me.MetroLabel95.Text = "Mais informações relevantes"
        '
        'txtDep
        '
        Me.txtDep.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDep.ArrowPersonalized = False
        Me.txtDep.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtDep.BackColor = System.Drawing.SystemColors.Window
        Me.txtDep.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDep.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDep.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDep.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.small
        Me.txtDep.Location = New System.Drawing.Point(659, 181)
        Me.txtDep.MaxLength = 14
        Me.txtDep.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtDep.MEUDecimais = 2
        Me.txtDep.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDep.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDep.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtDep.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDep.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDep.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtDep.Name = "txtDep"
        Me.txtDep.PassaFoco = Me.txtDia
        Me.txtDep.Size = New System.Drawing.Size(41, 25)
        Me.txtDep.SizeHeight = 25
        Me.txtDep.TabIndex = 78003
        Me.txtDep.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDep.UF = Nothing
        Me.txtDep.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtDep.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtDep.WaterMarkText = "Opcional"
        '
        'MetroLabel94
        '
        Me.MetroLabel94.AutoSize = True
        Me.MetroLabel94.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel94.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel94.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel94.Location = New System.Drawing.Point(606, 183)
        Me.MetroLabel94.Name = "MetroLabel94"
        Me.MetroLabel94.Size = New System.Drawing.Size(41, 19)
        Me.MetroLabel94.TabIndex = 78030
        Me.MetroLabel94.Text = "Dep :"
        '
        'txtCpfConj
        '
        Me.txtCpfConj.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCpfConj.ArrowPersonalized = False
        Me.txtCpfConj.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtCpfConj.BackColor = System.Drawing.SystemColors.Window
        Me.txtCpfConj.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCpfConj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCpfConj.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCpfConj.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCpfConj.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.small
        Me.txtCpfConj.Location = New System.Drawing.Point(447, 181)
        Me.txtCpfConj.MaxLength = 14
        Me.txtCpfConj.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCpfConj.MEUDecimais = 2
        Me.txtCpfConj.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCpfConj.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCpfConj.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCpfConj.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCpfConj.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCpfConj.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CNPJ
        Me.txtCpfConj.Name = "txtCpfConj"
        Me.txtCpfConj.PassaFoco = Me.txtDep
        Me.txtCpfConj.Size = New System.Drawing.Size(153, 25)
        Me.txtCpfConj.SizeHeight = 25
        Me.txtCpfConj.TabIndex = 78002
        Me.txtCpfConj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCpfConj.UF = Nothing
        Me.txtCpfConj.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCpfConj.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtCpfConj.WaterMarkText = "Opcional"
        '
        'MetroLabel93
        '
        Me.MetroLabel93.AutoSize = True
        Me.MetroLabel93.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel93.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel93.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel93.Location = New System.Drawing.Point(395, 183)
        Me.MetroLabel93.Name = "MetroLabel93"
        Me.MetroLabel93.Size = New System.Drawing.Size(40, 19)
        Me.MetroLabel93.TabIndex = 78029
        Me.MetroLabel93.Text = "CPF :"
        '
        'MetroLabel92
        '
        Me.MetroLabel92.AutoSize = True
        Me.MetroLabel92.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel92.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel92.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel92.Location = New System.Drawing.Point(55, 183)
        Me.MetroLabel92.Name = "MetroLabel92"
        Me.MetroLabel92.Size = New System.Drawing.Size(53, 19)
        Me.MetroLabel92.TabIndex = 78028
        Me.MetroLabel92.Text = "Nome :"
        '
        'txtNConj
        '
        Me.txtNConj.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNConj.ArrowPersonalized = False
        Me.txtNConj.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtNConj.BackColor = System.Drawing.SystemColors.Window
        Me.txtNConj.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNConj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNConj.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNConj.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNConj.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.small
        Me.txtNConj.Location = New System.Drawing.Point(109, 181)
        Me.txtNConj.MaxLength = 88888
        Me.txtNConj.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtNConj.MEUDecimais = 2
        Me.txtNConj.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNConj.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNConj.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNConj.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNConj.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNConj.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtNConj.Name = "txtNConj"
        Me.txtNConj.PassaFoco = Me.txtCpfConj
        Me.txtNConj.Size = New System.Drawing.Size(274, 25)
        Me.txtNConj.SizeHeight = 25
        Me.txtNConj.TabIndex = 78001
        Me.txtNConj.UF = Nothing
        Me.txtNConj.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNConj.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtNConj.WaterMarkText = "Opcional"
        '
        'MetroLabel91
        '
        Me.MetroLabel91.AutoSize = True
        Me.MetroLabel91.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel91.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel91.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel91.Location = New System.Drawing.Point(39, 153)
        Me.MetroLabel91.Name = "MetroLabel91"
        Me.MetroLabel91.Size = New System.Drawing.Size(60, 19)
        Me.MetroLabel91.TabIndex = 78027
        Me.MetroLabel91.Text = "Cônjuge"
        '
        'txtCepAval
        '
        Me.txtCepAval.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCepAval.ArrowPersonalized = False
        Me.txtCepAval.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtCepAval.BackColor = System.Drawing.SystemColors.Window
        Me.txtCepAval.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCepAval.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCepAval.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCepAval.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCepAval.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.small
        Me.txtCepAval.Location = New System.Drawing.Point(96, 120)
        Me.txtCepAval.MaxLength = 14
        Me.txtCepAval.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCepAval.MEUDecimais = 2
        Me.txtCepAval.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCepAval.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCepAval.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCepAval.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCepAval.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCepAval.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CEP
        Me.txtCepAval.Name = "txtCepAval"
        Me.txtCepAval.PassaFoco = Me.txtBairAval
        Me.txtCepAval.Size = New System.Drawing.Size(98, 25)
        Me.txtCepAval.SizeHeight = 25
        Me.txtCepAval.TabIndex = 77997
        Me.txtCepAval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCepAval.UF = Nothing
        Me.txtCepAval.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCepAval.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtCepAval.WaterMarkText = "Opcional"
        '
        'txtBairAval
        '
        Me.txtBairAval.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBairAval.ArrowPersonalized = False
        Me.txtBairAval.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtBairAval.BackColor = System.Drawing.SystemColors.Window
        Me.txtBairAval.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBairAval.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBairAval.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBairAval.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBairAval.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.small
        Me.txtBairAval.Location = New System.Drawing.Point(259, 120)
        Me.txtBairAval.MaxLength = 88888
        Me.txtBairAval.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtBairAval.MEUDecimais = 2
        Me.txtBairAval.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBairAval.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBairAval.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtBairAval.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBairAval.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBairAval.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtBairAval.Name = "txtBairAval"
        Me.txtBairAval.PassaFoco = Me.txtUFAval
        Me.txtBairAval.Size = New System.Drawing.Size(260, 25)
        Me.txtBairAval.SizeHeight = 25
        Me.txtBairAval.TabIndex = 77998
        Me.txtBairAval.UF = Nothing
        Me.txtBairAval.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtBairAval.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtBairAval.WaterMarkText = "Opcional"
        '
        'txtUFAval
        '
        Me.txtUFAval.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUFAval.ArrowPersonalized = False
        Me.txtUFAval.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtUFAval.BackColor = System.Drawing.SystemColors.Window
        Me.txtUFAval.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUFAval.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUFAval.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUFAval.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUFAval.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.small
        Me.txtUFAval.Location = New System.Drawing.Point(558, 120)
        Me.txtUFAval.MaxLength = 14
        Me.txtUFAval.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtUFAval.MEUDecimais = 2
        Me.txtUFAval.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUFAval.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUFAval.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUFAval.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtUFAval.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtUFAval.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtUFAval.Name = "txtUFAval"
        Me.txtUFAval.PassaFoco = Me.txtCidAval
        Me.txtUFAval.Size = New System.Drawing.Size(41, 25)
        Me.txtUFAval.SizeHeight = 25
        Me.txtUFAval.TabIndex = 77999
        Me.txtUFAval.UF = Nothing
        Me.txtUFAval.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUFAval.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtUFAval.WaterMarkText = "Opcional"
        '
        'txtCidAval
        '
        Me.txtCidAval.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCidAval.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCidAval.ArrowPersonalized = False
        Me.txtCidAval.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtCidAval.BackColor = System.Drawing.SystemColors.Window
        Me.txtCidAval.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCidAval.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCidAval.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCidAval.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCidAval.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.small
        Me.txtCidAval.Location = New System.Drawing.Point(670, 120)
        Me.txtCidAval.MaxLength = 88888
        Me.txtCidAval.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCidAval.MEUDecimais = 2
        Me.txtCidAval.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCidAval.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCidAval.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCidAval.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCidAval.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCidAval.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtCidAval.Name = "txtCidAval"
        Me.txtCidAval.PassaFoco = Me.txtNConj
        Me.txtCidAval.Size = New System.Drawing.Size(374, 25)
        Me.txtCidAval.SizeHeight = 25
        Me.txtCidAval.TabIndex = 78000
        Me.txtCidAval.UF = Nothing
        Me.txtCidAval.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCidAval.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtCidAval.WaterMarkText = "Opcional"
        '
        'MetroLabel90
        '
        Me.MetroLabel90.AutoSize = True
        Me.MetroLabel90.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel90.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel90.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel90.Location = New System.Drawing.Point(55, 120)
        Me.MetroLabel90.Name = "MetroLabel90"
        Me.MetroLabel90.Size = New System.Drawing.Size(40, 19)
        Me.MetroLabel90.TabIndex = 78026
        Me.MetroLabel90.Text = "CEP :"
        '
        'MetroLabel89
        '
        Me.MetroLabel89.AutoSize = True
        Me.MetroLabel89.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel89.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel89.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel89.Location = New System.Drawing.Point(525, 122)
        Me.MetroLabel89.Name = "MetroLabel89"
        Me.MetroLabel89.Size = New System.Drawing.Size(33, 19)
        Me.MetroLabel89.TabIndex = 78025
        Me.MetroLabel89.Text = "UF :"
        '
        'MetroLabel88
        '
        Me.MetroLabel88.AutoSize = True
        Me.MetroLabel88.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel88.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel88.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel88.Location = New System.Drawing.Point(605, 122)
        Me.MetroLabel88.Name = "MetroLabel88"
        Me.MetroLabel88.Size = New System.Drawing.Size(62, 19)
        Me.MetroLabel88.TabIndex = 78024
        Me.MetroLabel88.Text = "Cidade : "
        '
        'MetroLabel87
        '
        Me.MetroLabel87.AutoSize = True
        Me.MetroLabel87.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel87.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel87.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel87.Location = New System.Drawing.Point(200, 120)
        Me.MetroLabel87.Name = "MetroLabel87"
        Me.MetroLabel87.Size = New System.Drawing.Size(56, 19)
        Me.MetroLabel87.TabIndex = 78023
        Me.MetroLabel87.Text = "Bairro : "
        '
        'txtEndAval
        '
        Me.txtEndAval.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEndAval.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEndAval.ArrowPersonalized = False
        Me.txtEndAval.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtEndAval.BackColor = System.Drawing.SystemColors.Window
        Me.txtEndAval.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEndAval.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEndAval.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEndAval.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEndAval.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.small
        Me.txtEndAval.Location = New System.Drawing.Point(484, 89)
        Me.txtEndAval.MaxLength = 88888
        Me.txtEndAval.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtEndAval.MEUDecimais = 2
        Me.txtEndAval.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEndAval.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEndAval.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEndAval.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtEndAval.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtEndAval.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtEndAval.Name = "txtEndAval"
        Me.txtEndAval.PassaFoco = Me.txtCepAval
        Me.txtEndAval.Size = New System.Drawing.Size(560, 25)
        Me.txtEndAval.SizeHeight = 25
        Me.txtEndAval.TabIndex = 77996
        Me.txtEndAval.UF = Nothing
        Me.txtEndAval.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtEndAval.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtEndAval.WaterMarkText = "Opcional"
        '
        'MetroLabel86
        '
        Me.MetroLabel86.AutoSize = True
        Me.MetroLabel86.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel86.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel86.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel86.Location = New System.Drawing.Point(410, 89)
        Me.MetroLabel86.Name = "MetroLabel86"
        Me.MetroLabel86.Size = New System.Drawing.Size(72, 19)
        Me.MetroLabel86.TabIndex = 78022
        Me.MetroLabel86.Text = "Endereço :"
        '
        'txtCeluAval
        '
        Me.txtCeluAval.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCeluAval.ArrowPersonalized = False
        Me.txtCeluAval.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtCeluAval.BackColor = System.Drawing.SystemColors.Window
        Me.txtCeluAval.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCeluAval.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCeluAval.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCeluAval.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCeluAval.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.small
        Me.txtCeluAval.Location = New System.Drawing.Point(290, 89)
        Me.txtCeluAval.MaxLength = 14
        Me.txtCeluAval.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCeluAval.MEUDecimais = 2
        Me.txtCeluAval.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCeluAval.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCeluAval.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCeluAval.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCeluAval.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCeluAval.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtCeluAval.Name = "txtCeluAval"
        Me.txtCeluAval.PassaFoco = Me.txtEndAval
        Me.txtCeluAval.Size = New System.Drawing.Size(119, 25)
        Me.txtCeluAval.SizeHeight = 25
        Me.txtCeluAval.TabIndex = 77995
        Me.txtCeluAval.UF = Nothing
        Me.txtCeluAval.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCeluAval.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtCeluAval.WaterMarkText = "Opcional"
        '
        'MetroLabel85
        '
        Me.MetroLabel85.AutoSize = True
        Me.MetroLabel85.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel85.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel85.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel85.Location = New System.Drawing.Point(230, 89)
        Me.MetroLabel85.Name = "MetroLabel85"
        Me.MetroLabel85.Size = New System.Drawing.Size(58, 19)
        Me.MetroLabel85.TabIndex = 78021
        Me.MetroLabel85.Text = "Celular :"
        '
        'txtFoneAval
        '
        Me.txtFoneAval.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFoneAval.ArrowPersonalized = False
        Me.txtFoneAval.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtFoneAval.BackColor = System.Drawing.SystemColors.Window
        Me.txtFoneAval.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFoneAval.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFoneAval.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFoneAval.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFoneAval.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.small
        Me.txtFoneAval.Location = New System.Drawing.Point(102, 89)
        Me.txtFoneAval.MaxLength = 14
        Me.txtFoneAval.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtFoneAval.MEUDecimais = 2
        Me.txtFoneAval.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFoneAval.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFoneAval.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFoneAval.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFoneAval.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFoneAval.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtFoneAval.Name = "txtFoneAval"
        Me.txtFoneAval.PassaFoco = Me.txtCeluAval
        Me.txtFoneAval.Size = New System.Drawing.Size(119, 25)
        Me.txtFoneAval.SizeHeight = 25
        Me.txtFoneAval.TabIndex = 77994
        Me.txtFoneAval.UF = Nothing
        Me.txtFoneAval.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFoneAval.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtFoneAval.WaterMarkText = "Opcional"
        '
        'MetroLabel84
        '
        Me.MetroLabel84.AutoSize = True
        Me.MetroLabel84.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel84.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel84.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel84.Location = New System.Drawing.Point(55, 89)
        Me.MetroLabel84.Name = "MetroLabel84"
        Me.MetroLabel84.Size = New System.Drawing.Size(46, 19)
        Me.MetroLabel84.TabIndex = 78020
        Me.MetroLabel84.Text = "Fone :"
        '
        'dtDNascAval
        '
        Me.dtDNascAval.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDNascAval.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtDNascAval.ArrowPersonalized = False
        Me.dtDNascAval.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Setas
        Me.dtDNascAval.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtDNascAval.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtDNascAval.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.small
        Me.dtDNascAval.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDNascAval.Location = New System.Drawing.Point(956, 56)
        Me.dtDNascAval.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtDNascAval.MEULostFocusColor = System.Drawing.Color.White
        Me.dtDNascAval.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtDNascAval.MinimumSize = New System.Drawing.Size(4, 25)
        Me.dtDNascAval.Name = "dtDNascAval"
        Me.dtDNascAval.Size = New System.Drawing.Size(88, 25)
        Me.dtDNascAval.SizeHeight = 25
        Me.dtDNascAval.TabIndex = 77993
        Me.dtDNascAval.Value = New Date(2017, 3, 24, 0, 0, 0, 0)
        Me.dtDNascAval.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtDNascAval.WaterMarkText = "Opcional"
        '
        'MetroLabel83
        '
        Me.MetroLabel83.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel83.AutoSize = True
        Me.MetroLabel83.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel83.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel83.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel83.Location = New System.Drawing.Point(862, 58)
        Me.MetroLabel83.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel83.Name = "MetroLabel83"
        Me.MetroLabel83.Size = New System.Drawing.Size(88, 19)
        Me.MetroLabel83.TabIndex = 78019
        Me.MetroLabel83.Text = "Nascimento :"
        '
        'txtRGAval
        '
        Me.txtRGAval.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRGAval.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRGAval.ArrowPersonalized = False
        Me.txtRGAval.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtRGAval.BackColor = System.Drawing.SystemColors.Window
        Me.txtRGAval.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRGAval.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRGAval.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRGAval.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRGAval.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.small
        Me.txtRGAval.Location = New System.Drawing.Point(721, 56)
        Me.txtRGAval.MaxLength = 14
        Me.txtRGAval.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtRGAval.MEUDecimais = 2
        Me.txtRGAval.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRGAval.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRGAval.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRGAval.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRGAval.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRGAval.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtRGAval.Name = "txtRGAval"
        Me.txtRGAval.PassaFoco = Me.dtDNascAval
        Me.txtRGAval.Size = New System.Drawing.Size(135, 25)
        Me.txtRGAval.SizeHeight = 25
        Me.txtRGAval.TabIndex = 77992
        Me.txtRGAval.UF = Nothing
        Me.txtRGAval.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRGAval.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtRGAval.WaterMarkText = "Opcional"
        '
        'MetroLabel82
        '
        Me.MetroLabel82.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel82.AutoSize = True
        Me.MetroLabel82.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel82.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel82.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel82.Location = New System.Drawing.Point(666, 58)
        Me.MetroLabel82.Name = "MetroLabel82"
        Me.MetroLabel82.Size = New System.Drawing.Size(53, 19)
        Me.MetroLabel82.TabIndex = 78018
        Me.MetroLabel82.Text = "RG/I.E :"
        '
        'txtCPFAval
        '
        Me.txtCPFAval.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCPFAval.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCPFAval.ArrowPersonalized = False
        Me.txtCPFAval.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtCPFAval.BackColor = System.Drawing.SystemColors.Window
        Me.txtCPFAval.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCPFAval.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPFAval.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPFAval.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCPFAval.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.small
        Me.txtCPFAval.Location = New System.Drawing.Point(519, 56)
        Me.txtCPFAval.MaxLength = 14
        Me.txtCPFAval.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCPFAval.MEUDecimais = 2
        Me.txtCPFAval.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCPFAval.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCPFAval.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCPFAval.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCPFAval.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCPFAval.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtCPFAval.Name = "txtCPFAval"
        Me.txtCPFAval.PassaFoco = Me.txtRGAval
        Me.txtCPFAval.Size = New System.Drawing.Size(141, 25)
        Me.txtCPFAval.SizeHeight = 25
        Me.txtCPFAval.TabIndex = 77991
        Me.txtCPFAval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCPFAval.UF = Nothing
        Me.txtCPFAval.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCPFAval.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtCPFAval.WaterMarkText = "Opcional"
        '
        'MetroLabel81
        '
        Me.MetroLabel81.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel81.AutoSize = True
        Me.MetroLabel81.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel81.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel81.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel81.Location = New System.Drawing.Point(441, 58)
        Me.MetroLabel81.Name = "MetroLabel81"
        Me.MetroLabel81.Size = New System.Drawing.Size(76, 19)
        Me.MetroLabel81.TabIndex = 78017
        Me.MetroLabel81.Text = "CPF/CNPJ :"
        '
        'txtNAval
        '
        Me.txtNAval.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNAval.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNAval.ArrowPersonalized = False
        Me.txtNAval.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Setas
        Me.txtNAval.BackColor = System.Drawing.Color.White
        Me.txtNAval.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNAval.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNAval.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNAval.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNAval.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.small
        Me.txtNAval.Location = New System.Drawing.Point(114, 56)
        Me.txtNAval.MaxLength = 88888
        Me.txtNAval.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtNAval.MEUDecimais = 2
        Me.txtNAval.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNAval.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNAval.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNAval.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNAval.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNAval.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtNAval.Name = "txtNAval"
        Me.txtNAval.PassaFoco = Me.txtCPFAval
        Me.txtNAval.Size = New System.Drawing.Size(325, 25)
        Me.txtNAval.SizeHeight = 25
        Me.txtNAval.TabIndex = 77990
        Me.txtNAval.UF = Nothing
        Me.txtNAval.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNAval.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Manual_
        Me.txtNAval.WaterMarkText = "Opcional"
        '
        'MetroLabel80
        '
        Me.MetroLabel80.AutoSize = True
        Me.MetroLabel80.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel80.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel80.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel80.Location = New System.Drawing.Point(55, 58)
        Me.MetroLabel80.Name = "MetroLabel80"
        Me.MetroLabel80.Size = New System.Drawing.Size(53, 19)
        Me.MetroLabel80.TabIndex = 78016
        Me.MetroLabel80.Text = "Nome :"
        '
        'MetroLabel79
        '
        Me.MetroLabel79.AutoSize = True
        Me.MetroLabel79.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel79.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel79.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel79.Location = New System.Drawing.Point(39, 23)
        Me.MetroLabel79.Name = "MetroLabel79"
        Me.MetroLabel79.Size = New System.Drawing.Size(119, 19)
        Me.MetroLabel79.TabIndex = 78015
        Me.MetroLabel79.Text = "Dados do Avalista"
        '
        'MetroLabel35
        '
        Me.MetroLabel35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel35.AutoSize = True
        Me.MetroLabel35.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel35.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel35.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel35.Location = New System.Drawing.Point(286, 457)
        Me.MetroLabel35.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel35.Name = "MetroLabel35"
        Me.MetroLabel35.Size = New System.Drawing.Size(108, 19)
        Me.MetroLabel35.TabIndex = 78014
        Me.MetroLabel35.Text = "Faturar quanto :"
        '
        'MetroLabel32
        '
        Me.MetroLabel32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel32.AutoSize = True
        Me.MetroLabel32.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel32.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel32.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel32.Location = New System.Drawing.Point(39, 418)
        Me.MetroLabel32.Name = "MetroLabel32"
        Me.MetroLabel32.Size = New System.Drawing.Size(89, 19)
        Me.MetroLabel32.TabIndex = 78011
        Me.MetroLabel32.Text = "Rendimentos"
        '
        'MetroLabel33
        '
        Me.MetroLabel33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel33.AutoSize = True
        Me.MetroLabel33.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel33.FontSize = Solar.Core.SolarLabel.MetroLabelSize.small
        Me.MetroLabel33.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel33.Location = New System.Drawing.Point(55, 457)
        Me.MetroLabel33.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel33.Name = "MetroLabel33"
        Me.MetroLabel33.Size = New System.Drawing.Size(87, 19)
        Me.MetroLabel33.TabIndex = 78012
        Me.MetroLabel33.Text = "Renda Total :"
        '
        'txbEndereços
        '
        Me.txbEndereços.BackColor = System.Drawing.Color.White
        Me.txbEndereços.Controls.Add(Me.lblMensagemLocal)
        Me.txbEndereços.Controls.Add(Me.btnNovoLocal)
        Me.txbEndereços.Controls.Add(Me.gridLocal)
        Me.txbEndereços.Controls.Add(Me.MetroLabel110)
        Me.txbEndereços.Controls.Add(Me.txtUFCob)
        Me.txbEndereços.Controls.Add(Me.MetroLabel107)
        Me.txbEndereços.Controls.Add(Me.txtCidCob)
        Me.txbEndereços.Controls.Add(Me.MetroLabel108)
        Me.txbEndereços.Controls.Add(Me.MetroLabel104)
        Me.txbEndereços.Controls.Add(Me.txtFaxCob)
        Me.txbEndereços.Controls.Add(Me.txtPostalCob)
        Me.txbEndereços.Controls.Add(Me.MetroLabel105)
        Me.txbEndereços.Controls.Add(Me.MetroLabel106)
        Me.txbEndereços.Controls.Add(Me.txtFoneCob)
        Me.txbEndereços.Controls.Add(Me.txtCepCob)
        Me.txbEndereços.Controls.Add(Me.MetroLabel103)
        Me.txbEndereços.Controls.Add(Me.txtBairCob)
        Me.txbEndereços.Controls.Add(Me.MetroLabel102)
        Me.txbEndereços.Controls.Add(Me.txtEndCob)
        Me.txbEndereços.Controls.Add(Me.MetroLabel101)
        Me.txbEndereços.Controls.Add(Me.MetroLabel100)
        Me.txbEndereços.Controls.Add(Me.ShapeContainer2)
        Me.txbEndereços.Location = New System.Drawing.Point(4, 32)
        Me.txbEndereços.Name = "txbEndereços"
        Me.txbEndereços.Padding = New System.Windows.Forms.Padding(3)
        Me.txbEndereços.Size = New System.Drawing.Size(1085, 498)
        Me.txbEndereços.TabIndex = 2
        Me.txbEndereços.Text = "Endereços"
        '
        'lblMensagemLocal
        '
        Me.lblMensagemLocal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemLocal.BackColor = System.Drawing.Color.White
        Me.lblMensagemLocal.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemLocal.FlatAppearance.BorderSize = 0
        Me.lblMensagemLocal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemLocal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemLocal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemLocal.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemLocal.Image = CType(resources.GetObject("lblMensagemLocal.Image"), System.Drawing.Image)
        Me.lblMensagemLocal.Location = New System.Drawing.Point(86, 191)
        Me.lblMensagemLocal.Name = "lblMensagemLocal"
        Me.lblMensagemLocal.Size = New System.Drawing.Size(882, 203)
        Me.lblMensagemLocal.TabIndex = 77957
        Me.lblMensagemLocal.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemLocal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemLocal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemLocal.UseVisualStyleBackColor = False
        Me.lblMensagemLocal.Visible = False
        '
        'btnNovoLocal
        '
        Me.btnNovoLocal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNovoLocal.AutoSize = True
        Me.btnNovoLocal.BackColor = System.Drawing.Color.LightGray
        Me.btnNovoLocal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnNovoLocal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNovoLocal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnNovoLocal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnNovoLocal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNovoLocal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovoLocal.ForeColor = System.Drawing.Color.Black
        Me.btnNovoLocal.Location = New System.Drawing.Point(880, 463)
        Me.btnNovoLocal.Name = "btnNovoLocal"
        Me.btnNovoLocal.Size = New System.Drawing.Size(157, 29)
        Me.btnNovoLocal.TabIndex = 77956
        Me.btnNovoLocal.Tag = "nao"
        Me.btnNovoLocal.Text = "Nova &Fazenda/Local"
        Me.btnNovoLocal.UseVisualStyleBackColor = False
        '
        'gridLocal
        '
        Me.gridLocal.AllowUserToAddRows = False
        Me.gridLocal.AllowUserToDeleteRows = False
        Me.gridLocal.AllowUserToResizeRows = False
        Me.gridLocal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridLocal.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.gridLocal.BackgroundColor = System.Drawing.Color.White
        Me.gridLocal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridLocal.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle51.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridLocal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle51
        Me.gridLocal.ColumnHeadersHeight = 31
        Me.gridLocal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.alterar, Me.CLocal, Me.NLocal, Me.MatrCRI, Me.IE})
        Me.gridLocal.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle52.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle52.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle52.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridLocal.DefaultCellStyle = DataGridViewCellStyle52
        Me.gridLocal.EnableHeadersVisualStyles = False
        Me.gridLocal.GridColor = System.Drawing.Color.White
        Me.gridLocal.Location = New System.Drawing.Point(41, 155)
        Me.gridLocal.MultiSelect = False
        Me.gridLocal.Name = "gridLocal"
        Me.gridLocal.ReadOnly = True
        Me.gridLocal.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
    End Sub
End Class
