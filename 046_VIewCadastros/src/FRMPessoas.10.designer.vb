Partial Class frmPessoas
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPessoas))
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridLocal.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.gridLocal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridLocal.Size = New System.Drawing.Size(996, 296)
        Me.gridLocal.TabIndex = 77955
        '
        'alterar
        '
        Me.alterar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.alterar.HeaderText = "#"
        Me.alterar.Image = My.Resources.Resources.pencil_on_a_notes_paper_16
        Me.alterar.Name = "alterar"
        Me.alterar.ReadOnly = True
        Me.alterar.Width = 22
        '
        'CLocal
        '
        Me.CLocal.DataPropertyName = "CLocal"
        Me.CLocal.HeaderText = "Código"
        Me.CLocal.Name = "CLocal"
        Me.CLocal.ReadOnly = True
        Me.CLocal.Width = 84
        '
        'NLocal
        '
        Me.NLocal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NLocal.DataPropertyName = "NLocal"
        Me.NLocal.HeaderText = "Descrição do Local"
        Me.NLocal.Name = "NLocal"
        Me.NLocal.ReadOnly = True
        '
        'MatrCRI
        '
        Me.MatrCRI.DataPropertyName = "MatrCRI"
        Me.MatrCRI.HeaderText = "CPF/CNPJ"
        Me.MatrCRI.Name = "MatrCRI"
        Me.MatrCRI.ReadOnly = True
        Me.MatrCRI.Width = 111
        '
        'IE
        '
        Me.IE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IE.DataPropertyName = "IE"
        Me.IE.HeaderText = "I.E"
        Me.IE.Name = "IE"
        Me.IE.ReadOnly = True
        Me.IE.Width = 120
        '
        'MetroLabel110
        '
        Me.MetroLabel110.AutoSize = True
        Me.MetroLabel110.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel110.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel110.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel110.Location = New System.Drawing.Point(37, 133)
        Me.MetroLabel110.Name = "MetroLabel110"
        Me.MetroLabel110.Size = New System.Drawing.Size(184, 19)
        Me.MetroLabel110.TabIndex = 77954
        Me.MetroLabel110.Text = "Outros Endereços do Cliente"
        '
        'txtUFCob
        '
        Me.txtUFCob.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUFCob.ArrowPersonalized = False
        Me.txtUFCob.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Neutral
        Me.txtUFCob.BackColor = System.Drawing.SystemColors.Window
        Me.txtUFCob.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUFCob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUFCob.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUFCob.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUFCob.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtUFCob.Location = New System.Drawing.Point(432, 86)
        Me.txtUFCob.MaxLength = 14
        Me.txtUFCob.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtUFCob.MEUDecimais = 2
        Me.txtUFCob.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUFCob.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUFCob.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUFCob.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtUFCob.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtUFCob.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Generico
        Me.txtUFCob.Name = "txtUFCob"
        Me.txtUFCob.PassaFoco = Nothing
        Me.txtUFCob.Size = New System.Drawing.Size(41, 25)
        Me.txtUFCob.SizeHeight = 25
        Me.txtUFCob.TabIndex = 77943
        Me.txtUFCob.UF = Nothing
        Me.txtUFCob.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUFCob.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostrar
        Me.txtUFCob.WaterMarkText = "Opcional"
        '
        'MetroLabel107
        '
        Me.MetroLabel107.AutoSize = True
        Me.MetroLabel107.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel107.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel107.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel107.Location = New System.Drawing.Point(393, 89)
        Me.MetroLabel107.Name = "MetroLabel107"
        Me.MetroLabel107.Size = New System.Drawing.Size(33, 19)
        Me.MetroLabel107.TabIndex = 77953
        Me.MetroLabel107.Text = "UF :"
        '
        'txtCidCob
        '
        Me.txtCidCob.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCidCob.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCidCob.ArrowPersonalized = False
        Me.txtCidCob.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Neutral
        Me.txtCidCob.BackColor = System.Drawing.SystemColors.Window
        Me.txtCidCob.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCidCob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCidCob.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCidCob.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCidCob.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCidCob.Location = New System.Drawing.Point(543, 86)
        Me.txtCidCob.MaxLength = 888888
        Me.txtCidCob.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtCidCob.MEUDecimais = 2
        Me.txtCidCob.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCidCob.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCidCob.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCidCob.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCidCob.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCidCob.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Generico
        Me.txtCidCob.Name = "txtCidCob"
        Me.txtCidCob.PassaFoco = Nothing
        Me.txtCidCob.Size = New System.Drawing.Size(494, 25)
        Me.txtCidCob.SizeHeight = 25
        Me.txtCidCob.TabIndex = 77944
        Me.txtCidCob.UF = Nothing
        Me.txtCidCob.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCidCob.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostrar
        Me.txtCidCob.WaterMarkText = "Opcional"
        '
        'MetroLabel108
        '
        Me.MetroLabel108.AutoSize = True
        Me.MetroLabel108.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel108.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel108.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel108.Location = New System.Drawing.Point(479, 89)
        Me.MetroLabel108.Name = "MetroLabel108"
        Me.MetroLabel108.Size = New System.Drawing.Size(58, 19)
        Me.MetroLabel108.TabIndex = 77952
        Me.MetroLabel108.Text = "Cidade :"
        '
        'MetroLabel104
        '
        Me.MetroLabel104.AutoSize = True
        Me.MetroLabel104.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel104.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel104.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel104.Location = New System.Drawing.Point(236, 89)
        Me.MetroLabel104.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel104.Name = "MetroLabel104"
        Me.MetroLabel104.Size = New System.Drawing.Size(36, 19)
        Me.MetroLabel104.TabIndex = 77951
        Me.MetroLabel104.Text = "Fax :"
        '
        'txtFaxCob
        '
        Me.txtFaxCob.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFaxCob.ArrowPersonalized = False
        Me.txtFaxCob.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Neutral
        Me.txtFaxCob.BackColor = System.Drawing.SystemColors.Window
        Me.txtFaxCob.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFaxCob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFaxCob.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFaxCob.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFaxCob.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFaxCob.Location = New System.Drawing.Point(278, 86)
        Me.txtFaxCob.MaxLength = 20
        Me.txtFaxCob.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtFaxCob.MEUDecimais = 2
        Me.txtFaxCob.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFaxCob.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFaxCob.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFaxCob.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFaxCob.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFaxCob.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Generico
        Me.txtFaxCob.Name = "txtFaxCob"
        Me.txtFaxCob.PassaFoco = Nothing
        Me.txtFaxCob.Size = New System.Drawing.Size(109, 25)
        Me.txtFaxCob.SizeHeight = 25
        Me.txtFaxCob.TabIndex = 77942
        Me.txtFaxCob.UF = Nothing
        Me.txtFaxCob.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFaxCob.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostrar
        Me.txtFaxCob.WaterMarkText = "Opcional"
        '
        'txtPostalCob
        '
        Me.txtPostalCob.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPostalCob.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPostalCob.ArrowPersonalized = False
        Me.txtPostalCob.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Neutral
        Me.txtPostalCob.BackColor = System.Drawing.SystemColors.Window
        Me.txtPostalCob.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPostalCob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostalCob.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostalCob.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPostalCob.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtPostalCob.Location = New System.Drawing.Point(1000, 55)
        Me.txtPostalCob.MaxLength = 2
        Me.txtPostalCob.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtPostalCob.MEUDecimais = 2
        Me.txtPostalCob.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPostalCob.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPostalCob.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtPostalCob.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtPostalCob.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtPostalCob.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Generico
        Me.txtPostalCob.Name = "txtPostalCob"
        Me.txtPostalCob.PassaFoco = Nothing
        Me.txtPostalCob.Size = New System.Drawing.Size(37, 25)
        Me.txtPostalCob.SizeHeight = 25
        Me.txtPostalCob.TabIndex = 77940
        Me.txtPostalCob.UF = Nothing
        Me.txtPostalCob.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtPostalCob.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostrar
        Me.txtPostalCob.WaterMarkText = "Opcio."
        '
        'MetroLabel105
        '
        Me.MetroLabel105.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel105.AutoSize = True
        Me.MetroLabel105.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel105.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel105.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel105.Location = New System.Drawing.Point(935, 57)
        Me.MetroLabel105.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel105.Name = "MetroLabel105"
        Me.MetroLabel105.Size = New System.Drawing.Size(52, 19)
        Me.MetroLabel105.TabIndex = 77950
        Me.MetroLabel105.Text = "Postal :"
        '
        'MetroLabel106
        '
        Me.MetroLabel106.AutoSize = True
        Me.MetroLabel106.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel106.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel106.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel106.Location = New System.Drawing.Point(37, 89)
        Me.MetroLabel106.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel106.Name = "MetroLabel106"
        Me.MetroLabel106.Size = New System.Drawing.Size(46, 19)
        Me.MetroLabel106.TabIndex = 77949
        Me.MetroLabel106.Text = "Fone :"
        '
        'txtFoneCob
        '
        Me.txtFoneCob.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFoneCob.ArrowPersonalized = False
        Me.txtFoneCob.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Neutral
        Me.txtFoneCob.BackColor = System.Drawing.SystemColors.Window
        Me.txtFoneCob.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFoneCob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFoneCob.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFoneCob.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFoneCob.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFoneCob.Location = New System.Drawing.Point(109, 86)
        Me.txtFoneCob.MaxLength = 20
        Me.txtFoneCob.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtFoneCob.MEUDecimais = 2
        Me.txtFoneCob.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFoneCob.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFoneCob.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFoneCob.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFoneCob.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFoneCob.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Generico
        Me.txtFoneCob.Name = "txtFoneCob"
        Me.txtFoneCob.PassaFoco = Nothing
        Me.txtFoneCob.Size = New System.Drawing.Size(121, 25)
        Me.txtFoneCob.SizeHeight = 25
        Me.txtFoneCob.TabIndex = 77941
        Me.txtFoneCob.UF = Nothing
        Me.txtFoneCob.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFoneCob.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostrar
        Me.txtFoneCob.WaterMarkText = "Opcional"
        '
        'txtCepCob
        '
        Me.txtCepCob.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCepCob.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCepCob.ArrowPersonalized = False
        Me.txtCepCob.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Neutral
        Me.txtCepCob.BackColor = System.Drawing.SystemColors.Window
        Me.txtCepCob.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCepCob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCepCob.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCepCob.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCepCob.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCepCob.Location = New System.Drawing.Point(837, 55)
        Me.txtCepCob.MaxLength = 14
        Me.txtCepCob.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtCepCob.MEUDecimais = 2
        Me.txtCepCob.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCepCob.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCepCob.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCepCob.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCepCob.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCepCob.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Cep
        Me.txtCepCob.Name = "txtCepCob"
        Me.txtCepCob.PassaFoco = Nothing
        Me.txtCepCob.Size = New System.Drawing.Size(92, 25)
        Me.txtCepCob.SizeHeight = 25
        Me.txtCepCob.TabIndex = 77939
        Me.txtCepCob.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCepCob.UF = Nothing
        Me.txtCepCob.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCepCob.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostrar
        Me.txtCepCob.WaterMarkText = "Opcional"
        '
        'MetroLabel103
        '
        Me.MetroLabel103.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel103.AutoSize = True
        Me.MetroLabel103.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel103.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel103.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel103.Location = New System.Drawing.Point(791, 57)
        Me.MetroLabel103.Name = "MetroLabel103"
        Me.MetroLabel103.Size = New System.Drawing.Size(40, 19)
        Me.MetroLabel103.TabIndex = 77948
        Me.MetroLabel103.Text = "CEP :"
        '
        'txtBairCob
        '
        Me.txtBairCob.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBairCob.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBairCob.ArrowPersonalized = False
        Me.txtBairCob.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Neutral
        Me.txtBairCob.BackColor = System.Drawing.SystemColors.Window
        Me.txtBairCob.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBairCob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBairCob.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBairCob.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBairCob.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtBairCob.Location = New System.Drawing.Point(510, 55)
        Me.txtBairCob.MaxLength = 888888
        Me.txtBairCob.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtBairCob.MEUDecimais = 2
        Me.txtBairCob.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBairCob.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBairCob.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtBairCob.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtBairCob.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtBairCob.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Generico
        Me.txtBairCob.Name = "txtBairCob"
        Me.txtBairCob.PassaFoco = Nothing
        Me.txtBairCob.Size = New System.Drawing.Size(275, 25)
        Me.txtBairCob.SizeHeight = 25
        Me.txtBairCob.TabIndex = 77938
        Me.txtBairCob.UF = Nothing
        Me.txtBairCob.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtBairCob.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostrar
        Me.txtBairCob.WaterMarkText = "Opcional"
        '
        'MetroLabel102
        '
        Me.MetroLabel102.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel102.AutoSize = True
        Me.MetroLabel102.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel102.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel102.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel102.Location = New System.Drawing.Point(452, 57)
        Me.MetroLabel102.Name = "MetroLabel102"
        Me.MetroLabel102.Size = New System.Drawing.Size(52, 19)
        Me.MetroLabel102.TabIndex = 77947
        Me.MetroLabel102.Text = "Bairro :"
        '
        'txtEndCob
        '
        Me.txtEndCob.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEndCob.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEndCob.ArrowPersonalized = False
        Me.txtEndCob.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Neutral
        Me.txtEndCob.BackColor = System.Drawing.Color.White
        Me.txtEndCob.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEndCob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEndCob.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEndCob.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEndCob.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtEndCob.Location = New System.Drawing.Point(123, 55)
        Me.txtEndCob.MaxLength = 888888
        Me.txtEndCob.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtEndCob.MEUDecimais = 2
        Me.txtEndCob.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEndCob.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEndCob.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEndCob.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtEndCob.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtEndCob.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Generico
        Me.txtEndCob.Name = "txtEndCob"
        Me.txtEndCob.PassaFoco = Nothing
        Me.txtEndCob.Size = New System.Drawing.Size(327, 25)
        Me.txtEndCob.SizeHeight = 25
        Me.txtEndCob.TabIndex = 77937
        Me.txtEndCob.UF = Nothing
        Me.txtEndCob.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtEndCob.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostrar
        Me.txtEndCob.WaterMarkText = "Opcional"
        '
        'MetroLabel101
        '
        Me.MetroLabel101.AutoSize = True
        Me.MetroLabel101.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel101.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel101.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel101.Location = New System.Drawing.Point(37, 57)
        Me.MetroLabel101.Name = "MetroLabel101"
        Me.MetroLabel101.Size = New System.Drawing.Size(72, 19)
        Me.MetroLabel101.TabIndex = 77946
        Me.MetroLabel101.Text = "Endereço :"
        '
        'MetroLabel100
        '
        Me.MetroLabel100.AutoSize = True
        Me.MetroLabel100.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel100.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel100.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel100.Location = New System.Drawing.Point(37, 23)
        Me.MetroLabel100.Name = "MetroLabel100"
        Me.MetroLabel100.Size = New System.Drawing.Size(193, 19)
        Me.MetroLabel100.TabIndex = 77945
        Me.MetroLabel100.Text = "Enredeço de Cobrança Padrão"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3})
        Me.ShapeContainer2.Size = New System.Drawing.Size(1079, 492)
        Me.ShapeContainer2.TabIndex = 77958
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = -28
        Me.LineShape4.X2 = 1107
        Me.LineShape4.Y1 = 118
        Me.LineShape4.Y2 = 118
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = -28
        Me.LineShape3.X2 = 1107
        Me.LineShape3.Y1 = 454
        Me.LineShape3.Y2 = 454
        '
        'tabVeiculos
        '
        Me.tabVeiculos.BackColor = System.Drawing.Color.White
        Me.tabVeiculos.Controls.Add(Me.lblMensagemVeiculosCLiente)
        Me.tabVeiculos.Controls.Add(Me.MetroLabel112)
        Me.tabVeiculos.Controls.Add(Me.gridVeiculosCliente)
        Me.tabVeiculos.Controls.Add(Me.MetroButton3)
        Me.tabVeiculos.Controls.Add(Me.ShapeContainer3)
        Me.tabVeiculos.Location = New System.Drawing.Point(4, 32)
        Me.tabVeiculos.Name = "tabVeiculos"
        Me.tabVeiculos.Padding = New System.Windows.Forms.Padding(3)
        Me.tabVeiculos.Size = New System.Drawing.Size(1085, 498)
        Me.tabVeiculos.TabIndex = 3
        Me.tabVeiculos.Text = "Veiculos e Outros Bens"
        '
        'lblMensagemVeiculosCLiente
        '
        Me.lblMensagemVeiculosCLiente.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemVeiculosCLiente.BackColor = System.Drawing.Color.White
        Me.lblMensagemVeiculosCLiente.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemVeiculosCLiente.FlatAppearance.BorderSize = 0
        Me.lblMensagemVeiculosCLiente.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemVeiculosCLiente.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemVeiculosCLiente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemVeiculosCLiente.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemVeiculosCLiente.Image = CType(resources.GetObject("lblMensagemVeiculosCLiente.Image"), System.Drawing.Image)
        Me.lblMensagemVeiculosCLiente.Location = New System.Drawing.Point(87, 88)
        Me.lblMensagemVeiculosCLiente.Name = "lblMensagemVeiculosCLiente"
        Me.lblMensagemVeiculosCLiente.Size = New System.Drawing.Size(900, 297)
        Me.lblMensagemVeiculosCLiente.TabIndex = 77938
        Me.lblMensagemVeiculosCLiente.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemVeiculosCLiente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemVeiculosCLiente.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemVeiculosCLiente.UseVisualStyleBackColor = False
        Me.lblMensagemVeiculosCLiente.Visible = False
        '
        'MetroLabel112
        '
        Me.MetroLabel112.AutoSize = True
        Me.MetroLabel112.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel112.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel112.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel112.Location = New System.Drawing.Point(30, 24)
        Me.MetroLabel112.Name = "MetroLabel112"
        Me.MetroLabel112.Size = New System.Drawing.Size(215, 19)
        Me.MetroLabel112.TabIndex = 77940
        Me.MetroLabel112.Text = "Veículos e Outros Bens do Cliente"
        '
        'gridVeiculosCliente
        '
        Me.gridVeiculosCliente.AllowUserToAddRows = False
        Me.gridVeiculosCliente.AllowUserToDeleteRows = False
        Me.gridVeiculosCliente.AllowUserToResizeRows = False
        Me.gridVeiculosCliente.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridVeiculosCliente.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.gridVeiculosCliente.BackgroundColor = System.Drawing.Color.White
        Me.gridVeiculosCliente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridVeiculosCliente.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridVeiculosCliente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.gridVeiculosCliente.ColumnHeadersHeight = 31
        Me.gridVeiculosCliente.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewImageColumn1, Me.CVeic, Me.NVeic, Me.Placa, Me.Ano})
        Me.gridVeiculosCliente.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridVeiculosCliente.DefaultCellStyle = DataGridViewCellStyle25
        Me.gridVeiculosCliente.EnableHeadersVisualStyles = False
        Me.gridVeiculosCliente.GridColor = System.Drawing.Color.White
        Me.gridVeiculosCliente.Location = New System.Drawing.Point(34, 46)
        Me.gridVeiculosCliente.MultiSelect = False
        Me.gridVeiculosCliente.Name = "gridVeiculosCliente"
        Me.gridVeiculosCliente.ReadOnly = True
        Me.gridVeiculosCliente.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridVeiculosCliente.RowHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.gridVeiculosCliente.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridVeiculosCliente.Size = New System.Drawing.Size(1019, 405)
        Me.gridVeiculosCliente.TabIndex = 77941
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewImageColumn1.DataPropertyName = "deletarEmail"
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.pencil_on_a_notes_paper_16
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 22
        '
        'CVeic
        '
        Me.CVeic.DataPropertyName = "CVeic"
        Me.CVeic.HeaderText = "Código"
        Me.CVeic.Name = "CVeic"
        Me.CVeic.ReadOnly = True
        Me.CVeic.Width = 84
        '
        'NVeic
        '
        Me.NVeic.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NVeic.DataPropertyName = "NVeic"
        Me.NVeic.HeaderText = "Descrição do Bem"
        Me.NVeic.Name = "NVeic"
        Me.NVeic.ReadOnly = True
        '
        'Placa
        '
        Me.Placa.DataPropertyName = "Placa"
        Me.Placa.HeaderText = "Placa"
        Me.Placa.Name = "Placa"
        Me.Placa.ReadOnly = True
        Me.Placa.Width = 72
        '
        'Ano
        '
        Me.Ano.DataPropertyName = "Ano"
        Me.Ano.HeaderText = "Ano"
        Me.Ano.Name = "Ano"
        Me.Ano.ReadOnly = True
        Me.Ano.Width = 60
        '
        'MetroButton3
        '
        Me.MetroButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroButton3.AutoSize = True
        Me.MetroButton3.BackColor = System.Drawing.Color.LightGray
        Me.MetroButton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MetroButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MetroButton3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.MetroButton3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.MetroButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroButton3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroButton3.ForeColor = System.Drawing.Color.Black
        Me.MetroButton3.Location = New System.Drawing.Point(935, 463)
        Me.MetroButton3.Name = "MetroButton3"
        Me.MetroButton3.Size = New System.Drawing.Size(118, 29)
        Me.MetroButton3.TabIndex = 77939
        Me.MetroButton3.Tag = "nao"
        Me.MetroButton3.Text = "Novo &Veículo/Bem"
        Me.MetroButton3.UseVisualStyleBackColor = False
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape5})
        Me.ShapeContainer3.Size = New System.Drawing.Size(1079, 492)
        Me.ShapeContainer3.TabIndex = 77942
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape5
        '
        Me.LineShape5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = -28
        Me.LineShape5.X2 = 1107
        Me.LineShape5.Y1 = 454
        Me.LineShape5.Y2 = 454
        '
        'tabFunOutros
        '
        Me.tabFunOutros.BackColor = System.Drawing.Color.White
        Me.tabFunOutros.Controls.Add(Me.dtDEnt)
        Me.tabFunOutros.Controls.Add(Me.txtCPDV)
        Me.tabFunOutros.Controls.Add(Me.SolarLabel15)
        Me.tabFunOutros.Controls.Add(Me.txtCCaixa)
        Me.tabFunOutros.Controls.Add(Me.SolarLabel14)
        Me.tabFunOutros.Controls.Add(Me.txtAComisG)
        Me.tabFunOutros.Controls.Add(Me.cboVendas)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel143)
        Me.tabFunOutros.Controls.Add(Me.txtSalRegF)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel141)
        Me.tabFunOutros.Controls.Add(Me.txtSalNorF)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel142)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel140)
        Me.tabFunOutros.Controls.Add(Me.cboCivil)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel139)
        Me.tabFunOutros.Controls.Add(Me.txtADescAV)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel138)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel137)
        Me.tabFunOutros.Controls.Add(Me.txtCargo)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel136)
        Me.tabFunOutros.Controls.Add(Me.txtCTrab)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel135)
        Me.tabFunOutros.Controls.Add(Me.txtPIS)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel134)
        Me.tabFunOutros.Controls.Add(Me.txtADescAP)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel133)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel132)
        Me.tabFunOutros.Controls.Add(Me.txtAComisAV)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel131)
        Me.tabFunOutros.Controls.Add(Me.txtAComisAP)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel130)
        Me.tabFunOutros.Controls.Add(Me.cboTComis)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel129)
        Me.tabFunOutros.Controls.Add(Me.cboTSal)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel128)
        Me.tabFunOutros.Controls.Add(Me.txtDUfer)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel127)
        Me.tabFunOutros.Controls.Add(Me.dtDFer)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel126)
        Me.tabFunOutros.Controls.Add(Me.dtDSai)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel125)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel124)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel123)
        Me.tabFunOutros.Controls.Add(Me.cboSexo)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel122)
        Me.tabFunOutros.Controls.Add(Me.txtDepFunc)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel121)
        Me.tabFunOutros.Controls.Add(Me.txtFonePais)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel120)
        Me.tabFunOutros.Controls.Add(Me.txtEndPais)
        Me.tabFunOutros.Controls.Add(Me.txtCidPais)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel118)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel119)
        Me.tabFunOutros.Controls.Add(Me.cboCasa)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel117)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel116)
        Me.tabFunOutros.Controls.Add(Me.txtMae)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel114)
        Me.tabFunOutros.Controls.Add(Me.txtPai)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel115)
        Me.tabFunOutros.Controls.Add(Me.MetroLabel113)
        Me.tabFunOutros.Location = New System.Drawing.Point(4, 32)
        Me.tabFunOutros.Name = "tabFunOutros"
        Me.tabFunOutros.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFunOutros.Size = New System.Drawing.Size(1099, 540)
        Me.tabFunOutros.TabIndex = 2
        Me.tabFunOutros.Text = "Outras de Funcionarios"
        '
        'dtDEnt
        '
        Me.dtDEnt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDEnt.Location = New System.Drawing.Point(101, 214)
        Me.dtDEnt.Name = "dtDEnt"
        Me.dtDEnt.Size = New System.Drawing.Size(102, 26)
        Me.dtDEnt.TabIndex = 78246
        '
        'SolarLabel15
        '
        Me.SolarLabel15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel15.AutoSize = True
        Me.SolarLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel15.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel15.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel15.Location = New System.Drawing.Point(926, 178)
        Me.SolarLabel15.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel15.Name = "SolarLabel15"
        Me.SolarLabel15.Size = New System.Drawing.Size(84, 19)
        Me.SolarLabel15.TabIndex = 78050
        Me.SolarLabel15.Text = "Código PDV"
        '
        'SolarLabel14
        '
        Me.SolarLabel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel14.AutoSize = True
        Me.SolarLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel14.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel14.Location = New System.Drawing.Point(926, 124)
        Me.SolarLabel14.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel14.Name = "SolarLabel14"
        Me.SolarLabel14.Size = New System.Drawing.Size(89, 19)
        Me.SolarLabel14.TabIndex = 78048
        Me.SolarLabel14.Text = "Código Caixa"
        '
        'txtAComisG
        '
        Me.txtAComisG.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAComisG.ArrowPersonalized = False
        Me.txtAComisG.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Neutral
        Me.txtAComisG.BackColor = System.Drawing.SystemColors.Window
        Me.txtAComisG.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAComisG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAComisG.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAComisG.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAComisG.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAComisG.Location = New System.Drawing.Point(904, 246)
        Me.txtAComisG.MaxLength = 7
        Me.txtAComisG.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtAComisG.MEUDecimais = 2
        Me.txtAComisG.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAComisG.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAComisG.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAComisG.MEUPassaFoco = Solar.Core.SimNao.[Nao]
        Me.txtAComisG.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtAComisG.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valor_monetario_positivo_negativo
        Me.txtAComisG.Name = "txtAComisG"
        Me.txtAComisG.PassaFoco = Me.txtPIS
        Me.txtAComisG.Size = New System.Drawing.Size(71, 25)
        Me.txtAComisG.SizeHeight = 25
        Me.txtAComisG.TabIndex = 78046
        Me.txtAComisG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAComisG.UF = Nothing
        Me.txtAComisG.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtAComisG.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostrar
        Me.txtAComisG.WaterMarkText = "Opcional"
        '
        'txtPIS
        '
        Me.txtPIS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPIS.ArrowPersonalized = False
        Me.txtPIS.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Neutral
        Me.txtPIS.BackColor = System.Drawing.SystemColors.Window
        Me.txtPIS.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPIS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPIS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPIS.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtPIS.Location = New System.Drawing.Point(101, 277)
        Me.txtPIS.MaxLength = 150
        Me.txtPIS.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtPIS.MEUDecimais = 2
        Me.txtPIS.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPIS.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPIS.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtPIS.MEUPassaFoco = Solar.Core.SimNao.[Nao]
        Me.txtPIS.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtPIS.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtPIS.Name = "txtPIS"
        Me.txtPIS.PassaFoco = Me.txtCTrab
        Me.txtPIS.Size = New System.Drawing.Size(131, 25)
        Me.txtPIS.SizeHeight = 25
        Me.txtPIS.TabIndex = 78009
        Me.txtPIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPIS.UF = Nothing
        Me.txtPIS.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtPIS.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostrar
        Me.txtPIS.WaterMarkText = "Opcional"
        '
        'txtCTrab
        '
        Me.txtCTrab.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCTrab.ArrowPersonalized = False
        Me.txtCTrab.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Neutral
        Me.txtCTrab.BackColor = System.Drawing.SystemColors.Window
        Me.txtCTrab.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCTrab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCTrab.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCTrab.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCTrab.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCTrab.Location = New System.Drawing.Point(390, 277)
        Me.txtCTrab.MaxLength = 150
        Me.txtCTrab.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtCTrab.MEUDecimais = 2
        Me.txtCTrab.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCTrab.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCTrab.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCTrab.MEUPassaFoco = Solar.Core.SimNao.[Nao]
        Me.txtCTrab.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCTrab.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtCTrab.Name = "txtCTrab"
        Me.txtCTrab.PassaFoco = Me.txtCargo
        Me.txtCTrab.Size = New System.Drawing.Size(131, 25)
        Me.txtCTrab.SizeHeight = 25
        Me.txtCTrab.TabIndex = 78010
        Me.txtCTrab.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCTrab.UF = Nothing
        Me.txtCTrab.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCTrab.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostrar
        Me.txtCTrab.WaterMarkText = "Opcional"
        '
        'cboVendas
        '
        Me.cboVendas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboVendas.ArrowPersonalized = False
        Me.cboVendas.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Neutral
        Me.cboVendas.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboVendas.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboVendas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVendas.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboVendas.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboVendas.FormattingEnabled = True
        Me.cboVendas.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboVendas.ItemHeight = 17
        Me.cboVendas.Items.AddRange(New Object() {"SIM", "NÃO"})
        Me.cboVendas.Location = New System.Drawing.Point(836, 145)
    End Sub

End Class
