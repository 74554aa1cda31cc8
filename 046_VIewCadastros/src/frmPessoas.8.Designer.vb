Partial Class frmPessoas
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Me.txtFoneRC3.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFoneRC3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtFoneRC3.WaterMarkText = "Opcional"
        Me.MetroLabel51.AutoSize = True
        Me.MetroLabel51.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel51.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel51.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel51.Location = New System.Drawing.Point(513, 74)
        Me.MetroLabel51.Name = "MetroLabel51"
        Me.MetroLabel51.Size = New System.Drawing.Size(65, 19)
        Me.MetroLabel51.TabIndex = 77958
        Me.MetroLabel51.Text = "Nome 2 :"
        Me.txtNConRC1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNConRC1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNConRC1.ArrowPersonalized = False
        Me.txtNConRC1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtNConRC1.BackColor = System.Drawing.SystemColors.Window
        Me.txtNConRC1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNConRC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNConRC1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNConRC1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNConRC1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtNConRC1.Location = New System.Drawing.Point(586, 40)
        Me.txtNConRC1.MaxLength = 88888
        Me.txtNConRC1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNConRC1.MEUDecimais = 2
        Me.txtNConRC1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNConRC1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNConRC1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNConRC1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNConRC1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNConRC1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Mix
        Me.txtNConRC1.Name = "txtNConRC1"
        Me.txtNConRC1.PassaFoco = Me.txtRC2
        Me.txtNConRC1.Size = New System.Drawing.Size(490, 25)
        Me.txtNConRC1.SizeHeight = 25
        Me.txtNConRC1.TabIndex = 77923
        Me.txtNConRC1.UF = Nothing
        Me.txtNConRC1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNConRC1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtNConRC1.WaterMarkText = "Opcional"
        Me.txtRC2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRC2.ArrowPersonalized = False
        Me.txtRC2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtRC2.BackColor = System.Drawing.SystemColors.Window
        Me.txtRC2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRC2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRC2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRC2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtRC2.Location = New System.Drawing.Point(122, 71)
        Me.txtRC2.MaxLength = 88888
        Me.txtRC2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtRC2.MEUDecimais = 2
        Me.txtRC2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRC2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRC2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtRC2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRC2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRC2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Mix
        Me.txtRC2.Name = "txtRC2"
        Me.txtRC2.PassaFoco = Me.txtFoneRC2
        Me.txtRC2.Size = New System.Drawing.Size(160, 25)
        Me.txtRC2.SizeHeight = 25
        Me.txtRC2.TabIndex = 77924
        Me.txtRC2.UF = Nothing
        Me.txtRC2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRC2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtRC2.WaterMarkText = "Opcional"
        Me.txtFoneRC2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFoneRC2.ArrowPersonalized = False
        Me.txtFoneRC2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtFoneRC2.BackColor = System.Drawing.SystemColors.Window
        Me.txtFoneRC2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFoneRC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFoneRC2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFoneRC2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFoneRC2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtFoneRC2.Location = New System.Drawing.Point(350, 71)
        Me.txtFoneRC2.MaxLength = 88888
        Me.txtFoneRC2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtFoneRC2.MEUDecimais = 2
        Me.txtFoneRC2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFoneRC2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFoneRC2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtFoneRC2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFoneRC2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFoneRC2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Mix
        Me.txtFoneRC2.Name = "txtFoneRC2"
        Me.txtFoneRC2.PassaFoco = Me.txtNConRC2
        Me.txtFoneRC2.Size = New System.Drawing.Size(157, 25)
        Me.txtFoneRC2.SizeHeight = 25
        Me.txtFoneRC2.TabIndex = 77925
        Me.txtFoneRC2.UF = Nothing
        Me.txtFoneRC2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFoneRC2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtFoneRC2.WaterMarkText = "Opcional"
        Me.MetroLabel50.AutoSize = True
        Me.MetroLabel50.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel50.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel50.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel50.Location = New System.Drawing.Point(513, 43)
        Me.MetroLabel50.Name = "MetroLabel50"
        Me.MetroLabel50.Size = New System.Drawing.Size(65, 19)
        Me.MetroLabel50.TabIndex = 77956
        Me.MetroLabel50.Text = "Nome 1 :"
        Me.MetroLabel46.AutoSize = True
        Me.MetroLabel46.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel46.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel46.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel46.Location = New System.Drawing.Point(288, 102)
        Me.MetroLabel46.Name = "MetroLabel46"
        Me.MetroLabel46.Size = New System.Drawing.Size(58, 19)
        Me.MetroLabel46.TabIndex = 77955
        Me.MetroLabel46.Text = "Fone 3 :"
        Me.MetroLabel47.AutoSize = True
        Me.MetroLabel47.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel47.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel47.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel47.Location = New System.Drawing.Point(288, 74)
        Me.MetroLabel47.Name = "MetroLabel47"
        Me.MetroLabel47.Size = New System.Drawing.Size(58, 19)
        Me.MetroLabel47.TabIndex = 77954
        Me.MetroLabel47.Text = "Fone 2 :"
        Me.MetroLabel36.AutoSize = True
        Me.MetroLabel36.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel36.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel36.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel36.Location = New System.Drawing.Point(27, 12)
        Me.MetroLabel36.Name = "MetroLabel36"
        Me.MetroLabel36.Size = New System.Drawing.Size(267, 19)
        Me.MetroLabel36.TabIndex = 77934
        Me.MetroLabel36.Text = "Informações da(s) Referência(s) Comerciais"
        Me.txtFoneRC1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFoneRC1.ArrowPersonalized = False
        Me.txtFoneRC1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtFoneRC1.BackColor = System.Drawing.SystemColors.Window
        Me.txtFoneRC1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFoneRC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFoneRC1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFoneRC1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFoneRC1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtFoneRC1.Location = New System.Drawing.Point(350, 40)
        Me.txtFoneRC1.MaxLength = 88888
        Me.txtFoneRC1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtFoneRC1.MEUDecimais = 2
        Me.txtFoneRC1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFoneRC1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFoneRC1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtFoneRC1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFoneRC1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFoneRC1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Mix
        Me.txtFoneRC1.Name = "txtFoneRC1"
        Me.txtFoneRC1.PassaFoco = Me.txtNConRC1
        Me.txtFoneRC1.Size = New System.Drawing.Size(157, 25)
        Me.txtFoneRC1.SizeHeight = 25
        Me.txtFoneRC1.TabIndex = 77922
        Me.txtFoneRC1.UF = Nothing
        Me.txtFoneRC1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFoneRC1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtFoneRC1.WaterMarkText = "Opcional"
        Me.MetroLabel48.AutoSize = True
        Me.MetroLabel48.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel48.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel48.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel48.Location = New System.Drawing.Point(288, 43)
        Me.MetroLabel48.Name = "MetroLabel48"
        Me.MetroLabel48.Size = New System.Drawing.Size(58, 19)
        Me.MetroLabel48.TabIndex = 77953
        Me.MetroLabel48.Text = "Fone 1 :"
        Me.txtRC1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRC1.ArrowPersonalized = False
        Me.txtRC1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtRC1.BackColor = System.Drawing.Color.White
        Me.txtRC1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRC1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRC1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRC1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtRC1.Location = New System.Drawing.Point(122, 40)
        Me.txtRC1.MaxLength = 88888
        Me.txtRC1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtRC1.MEUDecimais = 2
        Me.txtRC1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRC1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRC1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtRC1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRC1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRC1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Mix
        Me.txtRC1.Name = "txtRC1"
        Me.txtRC1.PassaFoco = Me.txtFoneRC1
        Me.txtRC1.Size = New System.Drawing.Size(160, 25)
        Me.txtRC1.SizeHeight = 25
        Me.txtRC1.TabIndex = 77921
        Me.txtRC1.UF = Nothing
        Me.txtRC1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRC1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtRC1.WaterMarkText = "Opcional"
        Me.MetroLabel37.AutoSize = True
        Me.MetroLabel37.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel37.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel37.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel37.Location = New System.Drawing.Point(30, 43)
        Me.MetroLabel37.Name = "MetroLabel37"
        Me.MetroLabel37.Size = New System.Drawing.Size(90, 19)
        Me.MetroLabel37.TabIndex = 77949
        Me.MetroLabel37.Text = "Referência 1 :"
        Me.MetroLabel38.AutoSize = True
        Me.MetroLabel38.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel38.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel38.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel38.Location = New System.Drawing.Point(30, 74)
        Me.MetroLabel38.Name = "MetroLabel38"
        Me.MetroLabel38.Size = New System.Drawing.Size(90, 19)
        Me.MetroLabel38.TabIndex = 77950
        Me.MetroLabel38.Text = "Referência 2 :"
        Me.MetroLabel43.AutoSize = True
        Me.MetroLabel43.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel43.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel43.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel43.Location = New System.Drawing.Point(30, 102)
        Me.MetroLabel43.Name = "MetroLabel43"
        Me.MetroLabel43.Size = New System.Drawing.Size(90, 19)
        Me.MetroLabel43.TabIndex = 77951
        Me.MetroLabel43.Text = "Referência 3 :"
        Me.tabCliOutros.BackColor = System.Drawing.Color.White
        Me.tabCliOutros.Controls.Add(Me.tabOutrasCli)
        Me.tabCliOutros.Location = New System.Drawing.Point(4, 32)
        Me.tabCliOutros.Name = "tabCliOutros"
        Me.tabCliOutros.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCliOutros.Size = New System.Drawing.Size(1099, 540)
        Me.tabCliOutros.TabIndex = 1
        Me.tabCliOutros.Text = "Outras de Clientes"
        Me.tabOutrasCli.Controls.Add(Me.tabAutoContato)
        Me.tabOutrasCli.Controls.Add(Me.txbAvalistaOutras)
        Me.tabOutrasCli.Controls.Add(Me.txbEndereços)
        Me.tabOutrasCli.Controls.Add(Me.tabVeiculos)
        Me.tabOutrasCli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabOutrasCli.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabOutrasCli.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabOutrasCli.Location = New System.Drawing.Point(3, 3)
        Me.tabOutrasCli.Name = "tabOutrasCli"
        Me.tabOutrasCli.Padding = New System.Drawing.Point(24, 5)
        Me.tabOutrasCli.SelectedIndex = 0
        Me.tabOutrasCli.Size = New System.Drawing.Size(1093, 534)
        Me.tabOutrasCli.TabIndex = 0
        Me.tabAutoContato.BackColor = System.Drawing.Color.White
        Me.tabAutoContato.Controls.Add(Me.dtDNascCon2)
        Me.tabAutoContato.Controls.Add(Me.MetroLabel78)
        Me.tabAutoContato.Controls.Add(Me.dtDNascCon1)
        Me.tabAutoContato.Controls.Add(Me.MetroLabel77)
        Me.tabAutoContato.Controls.Add(Me.txtNCon2)
        Me.tabAutoContato.Controls.Add(Me.MetroLabel76)
        Me.tabAutoContato.Controls.Add(Me.txtNCon1)
        Me.tabAutoContato.Controls.Add(Me.MetroLabel75)
        Me.tabAutoContato.Controls.Add(Me.MetroLabel74)
        Me.tabAutoContato.Controls.Add(Me.txtNAut4)
        Me.tabAutoContato.Controls.Add(Me.MetroLabel70)
        Me.tabAutoContato.Controls.Add(Me.txtNAut3)
        Me.tabAutoContato.Controls.Add(Me.MetroLabel71)
        Me.tabAutoContato.Controls.Add(Me.txtNAut2)
        Me.tabAutoContato.Controls.Add(Me.MetroLabel72)
        Me.tabAutoContato.Controls.Add(Me.txtNAut1)
        Me.tabAutoContato.Controls.Add(Me.MetroLabel73)
        Me.tabAutoContato.Controls.Add(Me.MetroLabel69)
        Me.tabAutoContato.Location = New System.Drawing.Point(4, 32)
        Me.tabAutoContato.Name = "tabAutoContato"
        Me.tabAutoContato.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAutoContato.Size = New System.Drawing.Size(1085, 498)
        Me.tabAutoContato.TabIndex = 0
        Me.tabAutoContato.Text = "Autorizados e Contatos"
        Me.dtDNascCon2.AccessibleDescription = ""
        Me.dtDNascCon2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtDNascCon2.ArrowPersonalized = False
        Me.dtDNascCon2.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Basico
        Me.dtDNascCon2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtDNascCon2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtDNascCon2.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtDNascCon2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDNascCon2.Location = New System.Drawing.Point(714, 286)
        Me.dtDNascCon2.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtDNascCon2.MEULostFocusColor = System.Drawing.Color.White
        Me.dtDNascCon2.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtDNascCon2.MinimumSize = New System.Drawing.Size(4, 25)
        Me.dtDNascCon2.Name = "dtDNascCon2"
        Me.dtDNascCon2.Size = New System.Drawing.Size(88, 25)
        Me.dtDNascCon2.SizeHeight = 25
        Me.dtDNascCon2.TabIndex = 77915
        Me.dtDNascCon2.Value = New Date(2017, 4, 24, 0, 0, 0, 0)
        Me.dtDNascCon2.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtDNascCon2.WaterMarkText = "Opcional"
        Me.MetroLabel78.AutoSize = True
        Me.MetroLabel78.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel78.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel78.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel78.Location = New System.Drawing.Point(620, 290)
        Me.MetroLabel78.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel78.Name = "MetroLabel78"
        Me.MetroLabel78.Size = New System.Drawing.Size(88, 19)
        Me.MetroLabel78.TabIndex = 77924
        Me.MetroLabel78.Text = "Nascimento :"
        Me.dtDNascCon1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtDNascCon1.ArrowPersonalized = False
        Me.dtDNascCon1.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Basico
        Me.dtDNascCon1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtDNascCon1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtDNascCon1.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtDNascCon1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDNascCon1.Location = New System.Drawing.Point(714, 255)
        Me.dtDNascCon1.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtDNascCon1.MEULostFocusColor = System.Drawing.Color.White
        Me.dtDNascCon1.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtDNascCon1.MinimumSize = New System.Drawing.Size(4, 25)
        Me.dtDNascCon1.Name = "dtDNascCon1"
        Me.dtDNascCon1.Size = New System.Drawing.Size(88, 25)
        Me.dtDNascCon1.SizeHeight = 25
        Me.dtDNascCon1.TabIndex = 77913
        Me.dtDNascCon1.Value = New Date(2017, 4, 24, 0, 0, 0, 0)
        Me.dtDNascCon1.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtDNascCon1.WaterMarkText = "Opcional"
        Me.MetroLabel77.AutoSize = True
        Me.MetroLabel77.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel77.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel77.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel77.Location = New System.Drawing.Point(620, 259)
        Me.MetroLabel77.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel77.Name = "MetroLabel77"
        Me.MetroLabel77.Size = New System.Drawing.Size(88, 19)
        Me.MetroLabel77.TabIndex = 77922
        Me.MetroLabel77.Text = "Nascimento :"
        Me.txtNCon2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNCon2.ArrowPersonalized = False
        Me.txtNCon2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtNCon2.BackColor = System.Drawing.SystemColors.Window
        Me.txtNCon2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNCon2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNCon2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNCon2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNCon2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtNCon2.Location = New System.Drawing.Point(139, 286)
        Me.txtNCon2.MaxLength = 88888
        Me.txtNCon2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNCon2.MEUDecimais = 2
        Me.txtNCon2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNCon2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNCon2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNCon2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNCon2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNCon2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Mix
        Me.txtNCon2.Name = "txtNCon2"
        Me.txtNCon2.PassaFoco = Nothing
        Me.txtNCon2.Size = New System.Drawing.Size(475, 25)
        Me.txtNCon2.SizeHeight = 25
        Me.txtNCon2.TabIndex = 77914
        Me.txtNCon2.UF = Nothing
        Me.txtNCon2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNCon2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtNCon2.WaterMarkText = "Opcional"
        Me.MetroLabel76.AutoSize = True
        Me.MetroLabel76.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel76.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel76.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel76.Location = New System.Drawing.Point(59, 290)
        Me.MetroLabel76.Name = "MetroLabel76"
        Me.MetroLabel76.Size = New System.Drawing.Size(74, 19)
        Me.MetroLabel76.TabIndex = 77920
        Me.MetroLabel76.Text = "Contato 2:"
        Me.txtNCon1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNCon1.ArrowPersonalized = False
        Me.txtNCon1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtNCon1.BackColor = System.Drawing.SystemColors.Window
        Me.txtNCon1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNCon1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNCon1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNCon1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNCon1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtNCon1.Location = New System.Drawing.Point(139, 255)
        Me.txtNCon1.MaxLength = 88888
        Me.txtNCon1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNCon1.MEUDecimais = 2
        Me.txtNCon1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNCon1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNCon1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNCon1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNCon1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNCon1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Mix
        Me.txtNCon1.Name = "txtNCon1"
        Me.txtNCon1.PassaFoco = Nothing
        Me.txtNCon1.Size = New System.Drawing.Size(475, 25)
        Me.txtNCon1.SizeHeight = 25
        Me.txtNCon1.TabIndex = 77912
        Me.txtNCon1.UF = Nothing
        Me.txtNCon1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNCon1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtNCon1.WaterMarkText = "Opcional"
        Me.MetroLabel75.AutoSize = True
        Me.MetroLabel75.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel75.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel75.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel75.Location = New System.Drawing.Point(59, 259)
        Me.MetroLabel75.Name = "MetroLabel75"
        Me.MetroLabel75.Size = New System.Drawing.Size(74, 19)
        Me.MetroLabel75.TabIndex = 77918
        Me.MetroLabel75.Text = "Contato 1:"
        Me.MetroLabel74.AutoSize = True
        Me.MetroLabel74.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel74.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel74.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel74.Location = New System.Drawing.Point(40, 221)
        Me.MetroLabel74.Name = "MetroLabel74"
        Me.MetroLabel74.Size = New System.Drawing.Size(65, 19)
        Me.MetroLabel74.TabIndex = 77916
        Me.MetroLabel74.Text = "Contatos"
        Me.txtNAut4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNAut4.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNAut4.ArrowPersonalized = False
        Me.txtNAut4.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtNAut4.BackColor = System.Drawing.SystemColors.Window
        Me.txtNAut4.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNAut4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNAut4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNAut4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNAut4.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtNAut4.Location = New System.Drawing.Point(126, 189)
        Me.txtNAut4.MaxLength = 88888
        Me.txtNAut4.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNAut4.MEUDecimais = 2
        Me.txtNAut4.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNAut4.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNAut4.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNAut4.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNAut4.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNAut4.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Mix
        Me.txtNAut4.Name = "txtNAut4"
        Me.txtNAut4.PassaFoco = Nothing
        Me.txtNAut4.Size = New System.Drawing.Size(918, 25)
        Me.txtNAut4.SizeHeight = 25
        Me.txtNAut4.TabIndex = 77911
        Me.txtNAut4.UF = Nothing
        Me.txtNAut4.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNAut4.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtNAut4.WaterMarkText = "Opcional"
        Me.MetroLabel70.AutoSize = True
        Me.MetroLabel70.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel70.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel70.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel70.Location = New System.Drawing.Point(59, 192)
        Me.MetroLabel70.Name = "MetroLabel70"
        Me.MetroLabel70.Size = New System.Drawing.Size(61, 19)
        Me.MetroLabel70.TabIndex = 77915
        Me.MetroLabel70.Text = "Nome 4:"
        Me.txtNAut3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNAut3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNAut3.ArrowPersonalized = False
        Me.txtNAut3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtNAut3.BackColor = System.Drawing.SystemColors.Window
        Me.txtNAut3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNAut3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNAut3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNAut3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNAut3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtNAut3.Location = New System.Drawing.Point(126, 158)
        Me.txtNAut3.MaxLength = 88888
        Me.txtNAut3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNAut3.MEUDecimais = 2
        Me.txtNAut3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNAut3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNAut3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNAut3.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNAut3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNAut3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Mix
        Me.txtNAut3.Name = "txtNAut3"
        Me.txtNAut3.PassaFoco = Nothing
        Me.txtNAut3.Size = New System.Drawing.Size(918, 25)
        Me.txtNAut3.SizeHeight = 25
        Me.txtNAut3.TabIndex = 77910
        Me.txtNAut3.UF = Nothing
        Me.txtNAut3.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNAut3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtNAut3.WaterMarkText = "Opcional"
        Me.MetroLabel71.AutoSize = True
        Me.MetroLabel71.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel71.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel71.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel71.Location = New System.Drawing.Point(59, 161)
        Me.MetroLabel71.Name = "MetroLabel71"
        Me.MetroLabel71.Size = New System.Drawing.Size(61, 19)
        Me.MetroLabel71.TabIndex = 77914
        Me.MetroLabel71.Text = "Nome 3:"
        Me.txtNAut2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNAut2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNAut2.ArrowPersonalized = False
        Me.txtNAut2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtNAut2.BackColor = System.Drawing.SystemColors.Window
        Me.txtNAut2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNAut2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNAut2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNAut2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNAut2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtNAut2.Location = New System.Drawing.Point(126, 127)
        Me.txtNAut2.MaxLength = 88888
        Me.txtNAut2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNAut2.MEUDecimais = 2
        Me.txtNAut2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNAut2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNAut2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNAut2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNAut2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNAut2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Mix
        Me.txtNAut2.Name = "txtNAut2"
        Me.txtNAut2.PassaFoco = Nothing
        Me.txtNAut2.Size = New System.Drawing.Size(918, 25)
        Me.txtNAut2.SizeHeight = 25
        Me.txtNAut2.TabIndex = 77909
        Me.txtNAut2.UF = Nothing
        Me.txtNAut2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNAut2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtNAut2.WaterMarkText = "Opcional"
        Me.MetroLabel72.AutoSize = True
        Me.MetroLabel72.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel72.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel72.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel72.Location = New System.Drawing.Point(59, 130)
        Me.MetroLabel72.Name = "MetroLabel72"
        Me.MetroLabel72.Size = New System.Drawing.Size(61, 19)
        Me.MetroLabel72.TabIndex = 77913
        Me.MetroLabel72.Text = "Nome 2:"
        Me.txtNAut1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNAut1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNAut1.ArrowPersonalized = False
        Me.txtNAut1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtNAut1.BackColor = System.Drawing.Color.White
        Me.txtNAut1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNAut1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNAut1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNAut1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNAut1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtNAut1.Location = New System.Drawing.Point(126, 96)
        Me.txtNAut1.MaxLength = 88888
        Me.txtNAut1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNAut1.MEUDecimais = 2
        Me.txtNAut1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNAut1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNAut1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNAut1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNAut1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNAut1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Mix
        Me.txtNAut1.Name = "txtNAut1"
        Me.txtNAut1.PassaFoco = Nothing
        Me.txtNAut1.Size = New System.Drawing.Size(918, 25)
        Me.txtNAut1.SizeHeight = 25
        Me.txtNAut1.TabIndex = 77908
        Me.txtNAut1.UF = Nothing
        Me.txtNAut1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNAut1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtNAut1.WaterMarkText = "Opcional"
        Me.MetroLabel73.AutoSize = True
        Me.MetroLabel73.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel73.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel73.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel73.Location = New System.Drawing.Point(59, 99)
        Me.MetroLabel73.Name = "MetroLabel73"
        Me.MetroLabel73.Size = New System.Drawing.Size(61, 19)
        Me.MetroLabel73.TabIndex = 77912
        Me.MetroLabel73.Text = "Nome 1:"
        Me.MetroLabel69.AutoSize = True
        Me.MetroLabel69.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel69.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel69.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel69.Location = New System.Drawing.Point(40, 65)
        Me.MetroLabel69.Name = "MetroLabel69"
        Me.MetroLabel69.Size = New System.Drawing.Size(240, 19)
        Me.MetroLabel69.TabIndex = 77907
        Me.MetroLabel69.Text = "Autorizados a Comprar em seu Nome"
        Me.txbAvalistaOutras.BackColor = System.Drawing.Color.White
        Me.txbAvalistaOutras.Controls.Add(Me.txtSalNor)
        Me.txbAvalistaOutras.Controls.Add(Me.txtADesc)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel98)
        Me.txbAvalistaOutras.Controls.Add(Me.txtDiA2)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel97)
        Me.txbAvalistaOutras.Controls.Add(Me.txtDia)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel96)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel95)
        Me.txbAvalistaOutras.Controls.Add(Me.txtDep)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel94)
        Me.txbAvalistaOutras.Controls.Add(Me.txtCpfConj)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel93)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel92)
        Me.txbAvalistaOutras.Controls.Add(Me.txtNConj)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel91)
        Me.txbAvalistaOutras.Controls.Add(Me.txtCepAval)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel90)
        Me.txbAvalistaOutras.Controls.Add(Me.txtUFAval)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel89)
        Me.txbAvalistaOutras.Controls.Add(Me.txtCidAval)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel88)
        Me.txbAvalistaOutras.Controls.Add(Me.txtBairAval)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel87)
        Me.txbAvalistaOutras.Controls.Add(Me.txtEndAval)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel86)
        Me.txbAvalistaOutras.Controls.Add(Me.txtCeluAval)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel85)
        Me.txbAvalistaOutras.Controls.Add(Me.txtFoneAval)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel84)
        Me.txbAvalistaOutras.Controls.Add(Me.dtDNascAval)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel83)
        Me.txbAvalistaOutras.Controls.Add(Me.txtRGAval)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel82)
        Me.txbAvalistaOutras.Controls.Add(Me.txtCPFAval)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel81)
        Me.txbAvalistaOutras.Controls.Add(Me.txtNAval)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel80)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel79)
        Me.txbAvalistaOutras.Controls.Add(Me.txtFaturarAcimade)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel35)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel32)
        Me.txbAvalistaOutras.Controls.Add(Me.MetroLabel33)
        Me.txbAvalistaOutras.Location = New System.Drawing.Point(4, 32)
        Me.txbAvalistaOutras.Name = "txbAvalistaOutras"
        Me.txbAvalistaOutras.Padding = New System.Windows.Forms.Padding(3)
        Me.txbAvalistaOutras.Size = New System.Drawing.Size(1085, 498)
        Me.txbAvalistaOutras.TabIndex = 1
        Me.txbAvalistaOutras.Text = "Avalista / Outras"
        Me.txtADesc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtADesc.ArrowPersonalized = False
        Me.txtADesc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtADesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtADesc.BorderColor = System.Drawing.Color.Red
        Me.txtADesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtADesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtADesc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtADesc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtADesc.Location = New System.Drawing.Point(314, 254)
        Me.txtADesc.MaxLength = 14
        Me.txtADesc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtADesc.MEUDecimais = 2
        Me.txtADesc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtADesc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtADesc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtADesc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtADesc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtADesc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.[Decimal]
        Me.txtADesc.Name = "txtADesc"
        Me.txtADesc.PassaFoco = Nothing
        Me.txtADesc.Size = New System.Drawing.Size(57, 25)
        Me.txtADesc.SizeHeight = 25
        Me.txtADesc.TabIndex = 78006
        Me.txtADesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtADesc.UF = Nothing
        Me.txtADesc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtADesc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtADesc.WaterMarkText = "Opcional"
        Me.MetroLabel98.AutoSize = True
        Me.MetroLabel98.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel98.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel98.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel98.Location = New System.Drawing.Point(223, 256)
        Me.MetroLabel98.Name = "MetroLabel98"
        Me.MetroLabel98.Size = New System.Drawing.Size(85, 19)
        Me.MetroLabel98.TabIndex = 78034
        Me.MetroLabel98.Text = "Desconto% :"
        Me.txtDiA2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDiA2.ArrowPersonalized = False
        Me.txtDiA2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtDiA2.BackColor = System.Drawing.SystemColors.Window
        Me.txtDiA2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDiA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiA2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDiA2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDiA2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtDiA2.Location = New System.Drawing.Point(180, 254)
        Me.txtDiA2.MaxLength = 14
        Me.txtDiA2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtDiA2.MEUDecimais = 2
        Me.txtDiA2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDiA2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDiA2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDiA2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDiA2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDiA2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Efetivo
        Me.txtDiA2.Name = "txtDiA2"
        Me.txtDiA2.PassaFoco = Me.txtDiA2
        Me.txtDiA2.Size = New System.Drawing.Size(41, 25)
        Me.txtDiA2.SizeHeight = 25
        Me.txtDiA2.TabIndex = 78005
        Me.txtDiA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDiA2.UF = Nothing
        Me.txtDiA2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtDiA2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.OPCIONAL
        Me.txtDiA2.WaterMarkText = "Opcional"
        Me.MetroLabel97.AutoSize = True
        Me.MetroLabel97.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel97.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel97.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel97.Location = New System.Drawing.Point(145, 256)
        Me.MetroLabel97.Name = "MetroLabel97"
        Me.MetroLabel97.Size = New System.Drawing.Size(36, 19)
        Me.MetroLabel97.TabIndex = 78033
        Me.MetroLabel97.Text = "Dia :"
        Me.txtDia.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDia.ArrowPersonalized = False
        Me.txtDia.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Basico
        Me.txtDia.BackColor = System.Drawing.SystemColors.Window
        Me.txtDia.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDia.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDia.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtDia.Location = New System.Drawing.Point(96, 254)
        Me.txtDia.MaxLength = 14
        Me.txtDia.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtDia.MEUDecimais = 2
        Me.txtDia.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDia.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDia.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDia.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDia.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDia.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Efetivo
        Me.txtDia.Name = "txtDia"
        Me.txtDia.PassaFoco = Nothing
    End Sub

End Class
