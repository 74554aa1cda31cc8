Imports Key.Entidades
Partial Class frmProduto
    Inherits System.Windows.Forms.Form

    'OBS: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProduto))
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'txtSecao_
        '
        Me.txtSecao_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSecao_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSecao_.Enabled = False
        Me.txtSecao_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSecao_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtSecao_.Location = New System.Drawing.Point(446, 438)
        Me.txtSecao_.MaxLength = 8
        Me.txtSecao_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Caracter
        Me.txtSecao_.MEUDecimais = 2
        Me.txtSecao_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSecao_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSecao_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Null
        Me.txtSecao_.MEUPassaFoco = Solar.Core.SimNao.SIM
        Me.txtSecao_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtSecao_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Null
        Me.txtSecao_.Name = "txtSecao_"
        Me.txtSecao_.PassaFoco = Nothing
        Me.txtSecao_.Size = New System.Drawing.Size(191, 25)
        Me.txtSecao_.SizeHeight = 25
        Me.txtSecao_.TabIndex = 77978
        Me.txtSecao_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSecao_.UF = Nothing
        Me.txtSecao_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSecao_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtSecao_.WaterMarkText = ""
        '
        'SolarLabel3
        '
        Me.SolarLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(442, 419)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(44, 19)
        Me.SolarLabel3.TabIndex = 77977
        Me.SolarLabel3.Text = "Seção"
        '
        'txtSubGrupo
        '
        Me.txtSubGrupo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSubGrupo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSubGrupo.ArrowPersonalized = False
        Me.txtSubGrupo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoDropDown
        Me.txtSubGrupo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubGrupo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSubGrupo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubGrupo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSubGrupo.Enabled = False
        Me.txtSubGrupo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSubGrupo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtSubGrupo.Location = New System.Drawing.Point(249, 438)
        Me.txtSubGrupo.MaxLength = 8
        Me.txtSubGrupo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Caracter
        Me.txtSubGrupo.MEUDecimais = 2
        Me.txtSubGrupo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSubGrupo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSubGrupo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Null
        Me.txtSubGrupo.MEUPassaFoco = Solar.Core.SimNao.SIM
        Me.txtSubGrupo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtSubGrupo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Null
        Me.txtSubGrupo.Name = "txtSubGrupo"
        Me.txtSubGrupo.PassaFoco = Nothing
        Me.txtSubGrupo.Size = New System.Drawing.Size(191, 25)
        Me.txtSubGrupo.SizeHeight = 25
        Me.txtSubGrupo.TabIndex = 77976
        Me.txtSubGrupo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSubGrupo.UF = Nothing
        Me.txtSubGrupo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSubGrupo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtSubGrupo.WaterMarkText = ""
        '
        'SolarLabel2
        '
        Me.SolarLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(245, 419)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(71, 19)
        Me.SolarLabel2.TabIndex = 77975
        Me.SolarLabel2.Text = "SubGrupo"
        '
        'txtGrupo_
        '
        Me.txtGrupo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtGrupo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtGrupo_.ArrowPersonalized = False
        Me.txtGrupo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoDropDown
        Me.txtGrupo_.BackColor = System.Drawing.SystemColors.Window
        Me.txtGrupo_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtGrupo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrupo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGrupo_.Enabled = False
        Me.txtGrupo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtGrupo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtGrupo_.Location = New System.Drawing.Point(52, 438)
        Me.txtGrupo_.MaxLength = 8
        Me.txtGrupo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Caracter
        Me.txtGrupo_.MEUDecimais = 2
        Me.txtGrupo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtGrupo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtGrupo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Null
        Me.txtGrupo_.MEUPassaFoco = Solar.Core.SimNao.SIM
        Me.txtGrupo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtGrupo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Null
        Me.txtGrupo_.Name = "txtGrupo_"
        Me.txtGrupo_.PassaFoco = Nothing
        Me.txtGrupo_.Size = New System.Drawing.Size(191, 25)
        Me.txtGrupo_.SizeHeight = 25
        Me.txtGrupo_.TabIndex = 77974
        Me.txtGrupo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGrupo_.UF = Nothing
        Me.txtGrupo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtGrupo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtGrupo_.WaterMarkText = ""
        '
        'SolarLabel1
        '
        Me.SolarLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(48, 419)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(48, 19)
        Me.SolarLabel1.TabIndex = 77973
        Me.SolarLabel1.Text = "Grupo"
        '
        'txtUN_
        '
        Me.txtUN_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtUN_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUN_.ArrowPersonalized = False
        Me.txtUN_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoDropDown
        Me.txtUN_.BackColor = System.Drawing.SystemColors.Window
        Me.txtUN_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUN_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUN_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUN_.Enabled = False
        Me.txtUN_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUN_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtUN_.Location = New System.Drawing.Point(9, 438)
        Me.txtUN_.MaxLength = 8
        Me.txtUN_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Caracter
        Me.txtUN_.MEUDecimais = 2
        Me.txtUN_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUN_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUN_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Null
        Me.txtUN_.MEUPassaFoco = Solar.Core.SimNao.SIM
        Me.txtUN_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtUN_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Null
        Me.txtUN_.Name = "txtUN_"
        Me.txtUN_.PassaFoco = Nothing
        Me.txtUN_.Size = New System.Drawing.Size(37, 25)
        Me.txtUN_.SizeHeight = 25
        Me.txtUN_.TabIndex = 77972
        Me.txtUN_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtUN_.UF = Nothing
        Me.txtUN_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUN_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtUN_.WaterMarkText = ""
        '
        'MetroLabel5
        '
        Me.MetroLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel5.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel5.Location = New System.Drawing.Point(5, 419)
        Me.MetroLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(29, 19)
        Me.MetroLabel5.TabIndex = 77971
        Me.MetroLabel5.Text = "UN"
        '
        'pnBusca
        '
        Me.pnBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.pnEnterRefina)
        Me.pnBusca.Controls.Add(Me.SolarPanel5)
        Me.pnBusca.Controls.Add(Me.lblTempo)
        Me.pnBusca.Controls.Add(Me.lblResult)
        Me.pnBusca.Controls.Add(Me.SolarPanel3)
        Me.pnBusca.Controls.Add(Me.txtParametro2)
        Me.pnBusca.Controls.Add(Me.NsGroupBox2)
        Me.pnBusca.Controls.Add(Me.NsGroupBox1)
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Location = New System.Drawing.Point(3, 3)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(1151, 88)
        Me.pnBusca.TabIndex = 77949
        '
        'pnEnterRefina
        '
        Me.pnEnterRefina.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnEnterRefina.BackColor = System.Drawing.Color.White
        Me.pnEnterRefina.Controls.Add(Me.optEnterN)
        Me.pnEnterRefina.Controls.Add(Me.optEnterS)
        Me.pnEnterRefina.Enabled = False
        Me.pnEnterRefina.Location = New System.Drawing.Point(881, 3)
        Me.pnEnterRefina.Name = "pnEnterRefina"
        Me.pnEnterRefina.Size = New System.Drawing.Size(54, 41)
        Me.pnEnterRefina.TabIndex = 78124
        '
        'optEnterN
        '
        Me.optEnterN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optEnterN.ForeColor = System.Drawing.Color.Red
        Me.optEnterN.Location = New System.Drawing.Point(3, 23)
        Me.optEnterN.Name = "optEnterN"
        Me.optEnterN.Size = New System.Drawing.Size(49, 16)
        Me.optEnterN.TabIndex = 77980
        Me.optEnterN.Text = "Não"
        Me.ToolTip1.SetToolTip(Me.optEnterN, "Buscar por Caracter quando a opção Refinar estiver marcada como (Não Refinar)")
        '
        'optEnterS
        '
        Me.optEnterS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optEnterS.ForeColor = System.Drawing.Color.Red
        Me.optEnterS.Location = New System.Drawing.Point(3, 1)
        Me.optEnterS.Name = "optEnterS"
        Me.optEnterS.Size = New System.Drawing.Size(49, 16)
        Me.optEnterS.TabIndex = 77981
        Me.optEnterS.Text = "Sim"
        Me.ToolTip1.SetToolTip(Me.optEnterS, "Usar ENTER quando a opção Refinar estiver como (Não Refinar)")
        '
        'SolarPanel5
        '
        Me.SolarPanel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel5.BackColor = System.Drawing.Color.White
        Me.SolarPanel5.Controls.Add(Me.chkRefinaN)
        Me.SolarPanel5.Controls.Add(Me.chkRefinaS)
        Me.SolarPanel5.Location = New System.Drawing.Point(938, 3)
        Me.SolarPanel5.Name = "SolarPanel5"
        Me.SolarPanel5.Size = New System.Drawing.Size(103, 41)
        Me.SolarPanel5.TabIndex = 78123
        '
        'chkRefinaN
        '
        Me.chkRefinaN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkRefinaN.ForeColor = System.Drawing.Color.Red
        Me.chkRefinaN.Location = New System.Drawing.Point(3, 23)
        Me.chkRefinaN.Name = "chkRefinaN"
        Me.chkRefinaN.Size = New System.Drawing.Size(98, 16)
        Me.chkRefinaN.TabIndex = 77980
        Me.chkRefinaN.Text = "Não Refinar"
        Me.ToolTip1.SetToolTip(Me.chkRefinaN, "Busca APENAS com critérios que INICIAM com o parâmetro digitado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chave de Configuração 179 e " & _
                " em alguns casos relacionados a produtos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "196")
        '
        'chkRefinaS
        '
        Me.chkRefinaS.Checked = True
        Me.chkRefinaS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkRefinaS.ForeColor = System.Drawing.Color.Red
        Me.chkRefinaS.Location = New System.Drawing.Point(3, 1)
        Me.chkRefinaS.Name = "chkRefinaS"
        Me.chkRefinaS.Size = New System.Drawing.Size(87, 16)
        Me.chkRefinaS.TabIndex = 77981
        Me.chkRefinaS.TabStop = True
        Me.chkRefinaS.Text = "Refinar"
        Me.ToolTip1.SetToolTip(Me.chkRefinaS, "Buscar por QUALQUER PARTE " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chave de Configura" & _
                "ção 179 e  em alguns casos relacionados a produtos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "196")
        '
        'lblTempo
        '
        Me.lblTempo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTempo.AutoSize = True
        Me.lblTempo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblTempo.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblTempo.ForeColor = System.Drawing.Color.Navy
        Me.lblTempo.Location = New System.Drawing.Point(832, 45)
        Me.lblTempo.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTempo.Name = "lblTempo"
        Me.lblTempo.Size = New System.Drawing.Size(0, 19)
        Me.lblTempo.TabIndex = 78122
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResult.BackColor = System.Drawing.Color.White
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblResult.Location = New System.Drawing.Point(832, 60)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(301, 23)
        Me.lblResult.TabIndex = 77982
        Me.lblResult.Text = "Aguarde Carregando !!!"
        Me.lblResult.Visible = False
        '
        'SolarPanel3
        '
        Me.SolarPanel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.Controls.Add(Me.chkDesab)
        Me.SolarPanel3.Controls.Add(Me.chkTodos)
        Me.SolarPanel3.Location = New System.Drawing.Point(1043, 3)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(103, 41)
        Me.SolarPanel3.TabIndex = 77981
        '
        'chkDesab
        '
        Me.chkDesab.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkDesab.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkDesab.Location = New System.Drawing.Point(3, 23)
        Me.chkDesab.Name = "chkDesab"
        Me.chkDesab.Size = New System.Drawing.Size(98, 16)
        Me.chkDesab.TabIndex = 77980
        Me.chkDesab.Text = "Desabilitados"
        '
        'chkTodos
        '
        Me.chkTodos.Checked = True
        Me.chkTodos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkTodos.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkTodos.Location = New System.Drawing.Point(3, 1)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(87, 17)
        Me.chkTodos.TabIndex = 77981
        Me.chkTodos.TabStop = True
        Me.chkTodos.Text = "Habilitados"
        '
        'txtParametro2
        '
        Me.txtParametro2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro2.ArrowPersonalized = False
        Me.txtParametro2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoDropDown
        Me.txtParametro2.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtParametro2.Location = New System.Drawing.Point(512, 48)
        Me.txtParametro2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numeros
        Me.txtParametro2.MEUDecimais = 2
        Me.txtParametro2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Null
        Me.txtParametro2.MEUPassaFoco = Solar.Core.SimNao.SIM
        Me.txtParametro2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtParametro2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtParametro2.Name = "txtParametro2"
        Me.txtParametro2.PassaFoco = Nothing
        Me.txtParametro2.Size = New System.Drawing.Size(300, 27)
        Me.txtParametro2.SizeHeight = 25
        Me.txtParametro2.TabIndex = 77980
        Me.txtParametro2.UF = Nothing
        Me.txtParametro2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtParametro2.WaterMarkText = "Filtro 2 (Informe o critério para sua Busca.)"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Controls.Add(Me.optpessoa)
        Me.NsGroupBox2.Controls.Add(Me.chkNao)
        Me.NsGroupBox2.Controls.Add(Me.optObs)
        Me.NsGroupBox2.Controls.Add(Me.optLocal)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(294, 1)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(188, 84)
        Me.NsGroupBox2.TabIndex = 77979
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Filtro 2 (F9 para trocar)"
        '
        'optpessoa
        '
        Me.optpessoa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optpessoa.ForeColor = System.Drawing.Color.Red
        Me.optpessoa.Location = New System.Drawing.Point(79, 38)
        Me.optpessoa.Name = "optpessoa"
        Me.optpessoa.Size = New System.Drawing.Size(109, 19)
        Me.optpessoa.TabIndex = 77982
        Me.optpessoa.Text = "Pessoa"
        Me.ToolTip1.SetToolTip(Me.optpessoa, resources.GetString("optpessoa.ToolTip"))
        '
        'chkNao
        '
        Me.chkNao.Checked = True
        Me.chkNao.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkNao.Location = New System.Drawing.Point(98, 21)
        Me.chkNao.Name = "chkNao"
        Me.chkNao.Size = New System.Drawing.Size(87, 17)
        Me.chkNao.TabIndex = 77980
        Me.chkNao.TabStop = True
        Me.chkNao.Text = "Não Usar"
        Me.ToolTip1.SetToolTip(Me.chkNao, "Pressione F9 para trocar." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Desabilita o uso deste Filtro")
        '
        'optObs
        '
        Me.optObs.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optObs.Location = New System.Drawing.Point(5, 59)
        Me.optObs.Name = "optObs"
        Me.optObs.Size = New System.Drawing.Size(87, 21)
        Me.optObs.TabIndex = 77978
        Me.optObs.Text = "Aplicação"
        Me.ToolTip1.SetToolTip(Me.optObs, "Pressione F9 para trocar.")
        '
        'optLocal
        '
        Me.optLocal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optLocal.Location = New System.Drawing.Point(5, 37)
        Me.optLocal.Name = "optLocal"
        Me.optLocal.Size = New System.Drawing.Size(87, 21)
        Me.optLocal.TabIndex = 77979
        Me.optLocal.Text = "Locação"
        Me.ToolTip1.SetToolTip(Me.optLocal, "Pressione F9 para trocar.")
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.optOriginal)
        Me.NsGroupBox1.Controls.Add(Me.optNProd)
        Me.NsGroupBox1.Controls.Add(Me.optMarca)
        Me.NsGroupBox1.Controls.Add(Me.optCProd)
        Me.NsGroupBox1.Controls.Add(Me.optRef)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(105, 1)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(188, 84)
        Me.NsGroupBox1.TabIndex = 77978
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Filtro 1 (F8 para trocar)"
        '
        'optOriginal
        '
        Me.optOriginal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optOriginal.Location = New System.Drawing.Point(96, 60)
        Me.optOriginal.Name = "optOriginal"
        Me.optOriginal.Size = New System.Drawing.Size(87, 21)
        Me.optOriginal.TabIndex = 77976
        Me.optOriginal.Text = "Original"
        Me.ToolTip1.SetToolTip(Me.optOriginal, "Pressione F8 para trocar.")
        '
        'optNProd
        '
        Me.optNProd.Checked = True
        Me.optNProd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNProd.Location = New System.Drawing.Point(3, 60)
        Me.optNProd.Name = "optNProd"
        Me.optNProd.Size = New System.Drawing.Size(121, 21)
        Me.optNProd.TabIndex = 24
        Me.optNProd.TabStop = True
        Me.optNProd.Text = "Descrição"
        Me.ToolTip1.SetToolTip(Me.optNProd, "Pressione F8 para trocar.")
        '
        'optMarca
        '
        Me.optMarca.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optMarca.Location = New System.Drawing.Point(96, 21)
        Me.optMarca.Name = "optMarca"
        Me.optMarca.Size = New System.Drawing.Size(87, 17)
        Me.optMarca.TabIndex = 77977
        Me.optMarca.Text = "Marca"
        Me.ToolTip1.SetToolTip(Me.optMarca, "Pressione F8 para trocar.")
        '
        'optCProd
        '
        Me.optCProd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCProd.Location = New System.Drawing.Point(3, 38)
        Me.optCProd.Name = "optCProd"
        Me.optCProd.Size = New System.Drawing.Size(92, 21)
        Me.optCProd.TabIndex = 22
        Me.optCProd.Text = "Código"
        Me.ToolTip1.SetToolTip(Me.optCProd, "Pressione F8 para trocar.")
        '
        'optRef
        '
        Me.optRef.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optRef.Location = New System.Drawing.Point(96, 38)
        Me.optRef.Name = "optRef"
        Me.optRef.Size = New System.Drawing.Size(87, 21)
        Me.optRef.TabIndex = 77975
        Me.optRef.Text = "Referência"
        Me.ToolTip1.SetToolTip(Me.optRef, "Pressione F8 para trocar." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(493, 17)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator1.TabIndex = 77974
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
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoDropDown
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtParametro.Location = New System.Drawing.Point(512, 15)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numeros
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Null
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.SIM
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(300, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtParametro.WaterMarkText = "Filtro 1 (Informe o critério para sua Busca.)"
        '
        'SolarLabel18
        '
        Me.SolarLabel18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel18.AutoSize = True
        Me.SolarLabel18.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel18.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel18.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel18.Location = New System.Drawing.Point(5, 361)
        Me.SolarLabel18.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel18.Name = "SolarLabel18"
        Me.SolarLabel18.Size = New System.Drawing.Size(53, 19)
        Me.SolarLabel18.TabIndex = 78004
        Me.SolarLabel18.Text = "Código"
        '
        'SolarLabel19
        '
        Me.SolarLabel19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel19.AutoSize = True
        Me.SolarLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel19.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel19.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel19.Location = New System.Drawing.Point(81, 361)
        Me.SolarLabel19.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel19.Name = "SolarLabel19"
        Me.SolarLabel19.Size = New System.Drawing.Size(71, 19)
        Me.SolarLabel19.TabIndex = 78006
        Me.SolarLabel19.Text = "Referencia"
        '
        'SolarLabel20
        '
        Me.SolarLabel20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel20.AutoSize = True
        Me.SolarLabel20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel20.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel20.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel20.Location = New System.Drawing.Point(245, 361)
        Me.SolarLabel20.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel20.Name = "SolarLabel20"
        Me.SolarLabel20.Size = New System.Drawing.Size(57, 19)
        Me.SolarLabel20.TabIndex = 78008
        Me.SolarLabel20.Text = "Original"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1148, 589)
        Me.ShapeContainer1.TabIndex = 78067
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = -12
        Me.LineShape3.X2 = 1160
        Me.LineShape3.Y1 = 468
        Me.LineShape3.Y2 = 468
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -12
        Me.LineShape1.X2 = 1160
        Me.LineShape1.Y1 = 412
        Me.LineShape1.Y2 = 412
        '
        'lstResultado
        '
        Me.lstResultado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstResultado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstResultado.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultado.FormattingEnabled = True
        Me.lstResultado.ItemHeight = 18
        Me.lstResultado.Location = New System.Drawing.Point(1138, 95)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(13, 198)
        Me.lstResultado.TabIndex = 77947
        Me.lstResultado.Visible = False
        '
        'dgProdutos
        '
        Me.dgProdutos.AllowUserToAddRows = False
        Me.dgProdutos.AllowUserToDeleteRows = False
        Me.dgProdutos.AllowUserToResizeRows = False
        Me.dgProdutos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgProdutos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgProdutos.BackgroundColor = System.Drawing.Color.White
        Me.dgProdutos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgProdutos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgProdutos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.mCprod, Me.Ref, Me.Original, Me.mNProd, Me.UN, Me.Venda, Me.DataGridViewTextBoxColumn1, Me.mNClifor, Me.Obs, Me.Cgru, Me.CSub, Me.CSec, Me.Local, Me.QMinimo, Me.QMaximo, Me.Fisico, Me.Peso, Me.NCM, Me.Empres, Me.Consig, Me.Reserva, Me.Depos, Me.CSTPIS, Me.CSTCOFINS, Me.CST, Me.VVista, Me.VMinimo, Me.VPromo, Me.DUReaj, Me.CMC, Me.Fabrica, Me.Fiscal, Me.NGru, Me.NSub, Me.NSec})
        Me.dgProdutos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgProdutos.EnableHeadersVisualStyles = False
        Me.dgProdutos.GridColor = System.Drawing.Color.White
        Me.dgProdutos.Location = New System.Drawing.Point(3, 92)
        Me.dgProdutos.MultiSelect = False
        Me.dgProdutos.Name = "dgProdutos"
        Me.dgProdutos.ReadOnly = True
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgProdutos.Size = New System.Drawing.Size(1147, 205)
        Me.dgProdutos.TabIndex = 78340
        '
        'mCprod
        '
        Me.mCprod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.mCprod.DataPropertyName = "Cprod"
        Me.mCprod.HeaderText = "Código"
        Me.mCprod.Name = "mCprod"
        Me.mCprod.ReadOnly = True
        Me.mCprod.Width = 60
        '
        'Ref
        '
        Me.Ref.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ref.DataPropertyName = "Ref"
        Me.Ref.HeaderText = "Referência"
        Me.Ref.Name = "Ref"
        Me.Ref.ReadOnly = True
        Me.Ref.Width = 150
        '
        'Original
        '
        Me.Original.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Original.DataPropertyName = "Original"
        Me.Original.HeaderText = "Original"
        Me.Original.Name = "Original"
        Me.Original.ReadOnly = True
        Me.Original.Width = 150
        '
        'mNProd
        '
        Me.mNProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.mNProd.DataPropertyName = "NProd"
        Me.mNProd.HeaderText = "Descrição"
        Me.mNProd.Name = "mNProd"
        Me.mNProd.ReadOnly = True
        '
        'UN
        '
        Me.UN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UN.DataPropertyName = "UN"
        Me.UN.HeaderText = "UN"
        Me.UN.Name = "UN"
        Me.UN.ReadOnly = True
        Me.UN.Width = 30
        '
        'Venda
        '
        Me.Venda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Venda.DataPropertyName = "Venda"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = "0,00"
        Me.Venda.DefaultCellStyle = DataGridViewCellStyle20
        Me.Venda.HeaderText = "R$ Valor"
        Me.Venda.Name = "Venda"
        Me.Venda.ReadOnly = True
        Me.Venda.Width = 120
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "CClifor"
        Me.DataGridViewTextBoxColumn1.HeaderText = "CClifor"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 80
        '
        'mNClifor
        '
        Me.mNClifor.DataPropertyName = "NClifor"
        Me.mNClifor.HeaderText = "NClifor"
        Me.mNClifor.Name = "mNClifor"
        Me.mNClifor.ReadOnly = True
        Me.mNClifor.Visible = False
        Me.mNClifor.Width = 79
        '
        'Obs
        '
        Me.Obs.DataPropertyName = "Obs"
        Me.Obs.HeaderText = "Obs"
        Me.Obs.Name = "Obs"
        Me.Obs.ReadOnly = True
        Me.Obs.Visible = False
        Me.Obs.Width = 60
        '
        'Cgru
        '
        Me.Cgru.DataPropertyName = "Cgru"
        Me.Cgru.HeaderText = "Grupo"
        Me.Cgru.Name = "Cgru"
        Me.Cgru.ReadOnly = True
        Me.Cgru.Visible = False
        Me.Cgru.Width = 74
        '
        'CSub
        '
        Me.CSub.DataPropertyName = "CSub"
        Me.CSub.HeaderText = "SubGrupo"
        Me.CSub.Name = "CSub"
        Me.CSub.ReadOnly = True
        Me.CSub.Visible = False
        Me.CSub.Width = 102
        '
        'CSec
        '
        Me.CSec.DataPropertyName = "CSec"
        Me.CSec.HeaderText = "Secao"
        Me.CSec.Name = "CSec"
        Me.CSec.ReadOnly = True
        Me.CSec.Visible = False
        Me.CSec.Width = 77
        '
        'Local
        '
        Me.Local.DataPropertyName = "Local"
        Me.Local.HeaderText = "Local"
        Me.Local.Name = "Local"
        Me.Local.ReadOnly = True
        Me.Local.Visible = False
        Me.Local.Width = 69
        '
        'QMinimo
        '
        Me.QMinimo.DataPropertyName = "QMinimo"
        Me.QMinimo.HeaderText = "QMinimo"
        Me.QMinimo.Name = "QMinimo"
        Me.QMinimo.ReadOnly = True
        Me.QMinimo.Visible = False
        Me.QMinimo.Width = 94
        '
        'QMaximo
        '
        Me.QMaximo.DataPropertyName = "QMaximo"
        Me.QMaximo.HeaderText = "QMaximo"
        Me.QMaximo.Name = "QMaximo"
        Me.QMaximo.ReadOnly = True
        Me.QMaximo.Visible = False
        Me.QMaximo.Width = 98
        '
        'Fisico
        '
        Me.Fisico.DataPropertyName = "Fisico"
        Me.Fisico.HeaderText = "Fisico"
        Me.Fisico.Name = "Fisico"
        Me.Fisico.ReadOnly = True
        Me.Fisico.Visible = False
        Me.Fisico.Width = 74
        '
        'Peso
        '
        Me.Peso.DataPropertyName = "Peso"
        Me.Peso.HeaderText = "Vencimento"
        Me.Peso.Name = "Peso"
        Me.Peso.ReadOnly = True
        Me.Peso.Visible = False
        Me.Peso.Width = 113
        '
        'NCM
        '
        Me.NCM.DataPropertyName = "NCM"
        Me.NCM.HeaderText = "NCM"
        Me.NCM.Name = "NCM"
        Me.NCM.ReadOnly = True
        Me.NCM.Visible = False
        Me.NCM.Width = 67
        '
        'Empres
        '
        Me.Empres.DataPropertyName = "Empres"
        Me.Empres.HeaderText = "Empres"
        Me.Empres.Name = "Empres"
        Me.Empres.ReadOnly = True
        Me.Empres.Visible = False
        Me.Empres.Width = 86
        '
        'Consig
        '
        Me.Consig.DataPropertyName = "Consig"
        Me.Consig.HeaderText = "Consig"
        Me.Consig.Name = "Consig"
        Me.Consig.ReadOnly = True
        Me.Consig.Visible = False
        Me.Consig.Width = 81
        '
        'Reserva
        '
        Me.Reserva.DataPropertyName = "Reserva"
        Me.Reserva.HeaderText = "Reserva"
        Me.Reserva.Name = "Reserva"
        Me.Reserva.ReadOnly = True
        Me.Reserva.Visible = False
        Me.Reserva.Width = 89
        '
        'Depos
        '
        Me.Depos.DataPropertyName = "Depos"
        Me.Depos.HeaderText = "Depos"
        Me.Depos.Name = "Depos"
        Me.Depos.ReadOnly = True
        Me.Depos.Visible = False
        Me.Depos.Width = 78
        '
        'CSTPIS
        '
        Me.CSTPIS.DataPropertyName = "CSTPIS"
        Me.CSTPIS.HeaderText = "CSTPIS"
        Me.CSTPIS.Name = "CSTPIS"
        Me.CSTPIS.ReadOnly = True
        Me.CSTPIS.Visible = False
        Me.CSTPIS.Width = 88
        '
        'CSTCOFINS
        '
        Me.CSTCOFINS.DataPropertyName = "CSTCOFINS"
        Me.CSTCOFINS.HeaderText = "CSTCOFINS"
        Me.CSTCOFINS.Name = "CSTCOFINS"
        Me.CSTCOFINS.ReadOnly = True
        Me.CSTCOFINS.Visible = False
        Me.CSTCOFINS.Width = 122
        '
        'CST
        '
        Me.CST.DataPropertyName = "CST"
        Me.CST.HeaderText = "CST"
        Me.CST.Name = "CST"
        Me.CST.ReadOnly = True
        Me.CST.Visible = False
        Me.CST.Width = 63
        '
        'VVista
        '
        Me.VVista.DataPropertyName = "VVista"
        Me.VVista.HeaderText = "VVista"
        Me.VVista.Name = "VVista"
        Me.VVista.ReadOnly = True
        Me.VVista.Visible = False
        Me.VVista.Width = 78
        '
        'VMinimo
        '
        Me.VMinimo.DataPropertyName = "VMinimo"
        Me.VMinimo.HeaderText = "VMinimo"
        Me.VMinimo.Name = "VMinimo"
        Me.VMinimo.ReadOnly = True
        Me.VMinimo.Visible = False
        Me.VMinimo.Width = 93
        '
        'VPromo
        '
        Me.VPromo.DataPropertyName = "VPromo"
        Me.VPromo.HeaderText = "VPromo"
        Me.VPromo.Name = "VPromo"
        Me.VPromo.ReadOnly = True
        Me.VPromo.Visible = False
        Me.VPromo.Width = 89
        '
        'DUReaj
        '
        Me.DUReaj.DataPropertyName = "DUReaj"
        Me.DUReaj.HeaderText = "DUReaj"
        Me.DUReaj.Name = "DUReaj"
        Me.DUReaj.ReadOnly = True
        Me.DUReaj.Visible = False
        Me.DUReaj.Width = 86
        '
        'CMC
        '
        Me.CMC.DataPropertyName = "CMC"
        Me.CMC.HeaderText = "CMC"
        Me.CMC.Name = "CMC"
        Me.CMC.ReadOnly = True
        Me.CMC.Visible = False
        Me.CMC.Width = 68
        '
        'Fabrica
        '
        Me.Fabrica.DataPropertyName = "Fabrica"
        Me.Fabrica.HeaderText = "Fabrica"
        Me.Fabrica.Name = "Fabrica"
        Me.Fabrica.ReadOnly = True
        Me.Fabrica.Visible = False
        Me.Fabrica.Width = 85
        '
        'Fiscal
        '
        Me.Fiscal.DataPropertyName = "Fiscal"
        Me.Fiscal.HeaderText = "Fiscal"
        Me.Fiscal.Name = "Fiscal"
        Me.Fiscal.ReadOnly = True
        Me.Fiscal.Visible = False
        Me.Fiscal.Width = 73
        '
        'NGru
        '
        Me.NGru.DataPropertyName = "NGru"
        Me.NGru.HeaderText = "NGru"
        Me.NGru.Name = "NGru"
        Me.NGru.ReadOnly = True
        Me.NGru.Visible = False
        Me.NGru.Width = 67
        '
        'NSub
        '
        Me.NSub.DataPropertyName = "NSub"
        Me.NSub.HeaderText = "NSub"
        Me.NSub.Name = "NSub"
        Me.NSub.ReadOnly = True
        Me.NSub.Visible = False
        Me.NSub.Width = 70
        '
        'NSec
        '
        Me.NSec.DataPropertyName = "NSec"
        Me.NSec.HeaderText = "NSec"
        Me.NSec.Name = "NSec"
        Me.NSec.ReadOnly = True
        Me.NSec.Visible = False
        Me.NSec.Width = 70
        '
        'TabCadastro
        '
        Me.TabCadastro.BackColor = System.Drawing.Color.White
        Me.TabCadastro.Controls.Add(Me.pnCadastros)
        Me.TabCadastro.Location = New System.Drawing.Point(4, 37)
        Me.TabCadastro.Name = "TabCadastro"
        Me.TabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastro.Size = New System.Drawing.Size(1154, 595)
        Me.TabCadastro.TabIndex = 1
        Me.TabCadastro.Text = "Dados do Cadastro"
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.PictureBox6)
        Me.pnCadastros.Controls.Add(Me.PictureBox5)
        Me.pnCadastros.Controls.Add(Me.PictureBox4)
        Me.pnCadastros.Controls.Add(Me.PictureBox11)
        Me.pnCadastros.Controls.Add(Me.txtFabrica)
        Me.pnCadastros.Controls.Add(Me.SolarLabel62)
        Me.pnCadastros.Controls.Add(Me.txtUVen)
        Me.pnCadastros.Controls.Add(Me.SolarLabel61)
        Me.pnCadastros.Controls.Add(Me.SolarLabel60)
        Me.pnCadastros.Controls.Add(Me.txtCMC)
        Me.pnCadastros.Controls.Add(Me.txtUCompra)
        Me.pnCadastros.Controls.Add(Me.SolarLabel59)
        Me.pnCadastros.Controls.Add(Me.SplitContainer1)
        Me.pnCadastros.Controls.Add(Me.PictureBox3)
        Me.pnCadastros.Controls.Add(Me.SolarUIButton3)
        Me.pnCadastros.Controls.Add(Me.chkFilizola)
        Me.pnCadastros.Controls.Add(Me.chkTledo)
        Me.pnCadastros.Controls.Add(Me.lblCargaBalanca)
        Me.pnCadastros.Controls.Add(Me.SolarUIButton2)
        Me.pnCadastros.Controls.Add(Me.lstDados)
        Me.pnCadastros.Controls.Add(Me.NsGroupBox5)
        Me.pnCadastros.Controls.Add(Me.cboOrigemMerc)
        Me.pnCadastros.Controls.Add(Me.SolarLabel55)
        Me.pnCadastros.Controls.Add(Me.SolarUIButton1)
        Me.pnCadastros.Controls.Add(Me.btnPreco)
        Me.pnCadastros.Controls.Add(Me.lblDCad)
        Me.pnCadastros.Controls.Add(Me.SolarLabel52)
        Me.pnCadastros.Controls.Add(Me.SolarLabel51)
        Me.pnCadastros.Controls.Add(Me.txtObs)
        Me.pnCadastros.Controls.Add(Me.txtBarras2)
        Me.pnCadastros.Controls.Add(Me.SolarLabel50)
        Me.pnCadastros.Controls.Add(Me.txtBarr)
        Me.pnCadastros.Controls.Add(Me.SolarLabel49)
        Me.pnCadastros.Controls.Add(Me.txtVencimento)
        Me.pnCadastros.Controls.Add(Me.SolarLabel48)
        Me.pnCadastros.Controls.Add(Me.txtComiAP)
        Me.pnCadastros.Controls.Add(Me.SolarLabel46)
        Me.pnCadastros.Controls.Add(Me.SolarLabel42)
        Me.pnCadastros.Controls.Add(Me.SolarLabel40)
        Me.pnCadastros.Controls.Add(Me.cboCOFINS)
        Me.pnCadastros.Controls.Add(Me.SolarLabel41)
        Me.pnCadastros.Controls.Add(Me.cboPIS)
        Me.pnCadastros.Controls.Add(Me.SolarUIButtonRodape4)
        Me.pnCadastros.Controls.Add(Me.txtANP)
        Me.pnCadastros.Controls.Add(Me.SolarLabel39)
        Me.pnCadastros.Controls.Add(Me.SolarUIButtonRodape3)
        Me.pnCadastros.Controls.Add(Me.txtlegal_tbc)
        Me.pnCadastros.Controls.Add(Me.SolarLabel38)
        Me.pnCadastros.Controls.Add(Me.SolarUIButtonRodape1)
        Me.pnCadastros.Controls.Add(Me.text30)
        Me.pnCadastros.Controls.Add(Me.SolarLabel37)
        Me.pnCadastros.Controls.Add(Me.btnCtrib)
        Me.pnCadastros.Controls.Add(Me.txtCTri)
        Me.pnCadastros.Controls.Add(Me.MetroLabel9)
        Me.pnCadastros.Controls.Add(Me.SolarLabel36)
        Me.pnCadastros.Controls.Add(Me.txtCForn)
        Me.pnCadastros.Controls.Add(Me.SolarLabel35)
        Me.pnCadastros.Controls.Add(Me.txtMarca)
        Me.pnCadastros.Controls.Add(Me.SolarLabel34)
        Me.pnCadastros.Controls.Add(Me.txtEmax)
        Me.pnCadastros.Controls.Add(Me.SolarLabel33)
        Me.pnCadastros.Controls.Add(Me.txtEmin)
        Me.pnCadastros.Controls.Add(Me.SolarLabel32)
        Me.pnCadastros.Controls.Add(Me.btnVerListaXML)
    End Sub

End Class
