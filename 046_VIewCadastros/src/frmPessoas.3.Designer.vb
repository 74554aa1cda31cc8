Partial Class frmPessoas
    Inherits System.Windows.Forms.Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.txtADescAV.MEUFocusColor = System.Drawing.Color.Red
        Me.txtADescAV.MEULostFocusColor = System.Drawing.Color.Red
        Me.txtADescAV.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtADescAV.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtADescAV.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtADescAV.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfanumerico_sem_caixa_alta
        Me.txtADescAV.Name = "txtADescAV"
        Me.txtADescAV.PassaFoco = Me.txtSalNor
        Me.txtADescAV.Size = New System.Drawing.Size(106, 25)
        Me.txtADescAV.SizeHeight = 25
        Me.txtADescAV.TabIndex = 78013
        Me.txtADescAV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtADescAV.UF = Nothing
        Me.txtADescAV.WaterMarkColor = System.Drawing.Color.White
        Me.txtADescAV.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtADescAV.WaterMarkText = "Opcional"
        '
        'txtSalNor
        '
        Me.txtSalNor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSalNor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSalNor.ArrowPersonalized = False
        Me.txtSalNor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtSalNor.BackColor = System.Drawing.SystemColors.Window
        Me.txtSalNor.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSalNor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalNor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSalNor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSalNor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtSalNor.Location = New System.Drawing.Point(149, 455)
        Me.txtSalNor.MaxLength = 7
        Me.txtSalNor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitos
        Me.txtSalNor.MEUDecimais = 2
        Me.txtSalNor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSalNor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSalNor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSalNor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSalNor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSalNor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfanumerico_sem_caixa_alta
        Me.txtSalNor.Name = "txtSalNor"
        Me.txtSalNor.PassaFoco = Me.txtFaturarAcimade
        Me.txtSalNor.Size = New System.Drawing.Size(110, 25)
        Me.txtSalNor.SizeHeight = 25
        Me.txtSalNor.TabIndex = 78037
        Me.txtSalNor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSalNor.UF = Nothing
        Me.txtSalNor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtSalNor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtSalNor.WaterMarkText = "Opcional"
        '
        'txtFaturarAcimade
        '
        Me.txtFaturarAcimade.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFaturarAcimade.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFaturarAcimade.ArrowPersonalized = False
        Me.txtFaturarAcimade.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtFaturarAcimade.BackColor = System.Drawing.SystemColors.Window
        Me.txtFaturarAcimade.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFaturarAcimade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFaturarAcimade.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFaturarAcimade.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFaturarAcimade.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtFaturarAcimade.Location = New System.Drawing.Point(400, 454)
        Me.txtFaturarAcimade.MaxLength = 7
        Me.txtFaturarAcimade.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitos
        Me.txtFaturarAcimade.MEUDecimais = 2
        Me.txtFaturarAcimade.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFaturarAcimade.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFaturarAcimade.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFaturarAcimade.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFaturarAcimade.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFaturarAcimade.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfanumerico_sem_caixa_alta
        Me.txtFaturarAcimade.Name = "txtFaturarAcimade"
        Me.txtFaturarAcimade.PassaFoco = Nothing
        Me.txtFaturarAcimade.Size = New System.Drawing.Size(106, 25)
        Me.txtFaturarAcimade.SizeHeight = 25
        Me.txtFaturarAcimade.TabIndex = 78010
        Me.txtFaturarAcimade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFaturarAcimade.UF = Nothing
        Me.txtFaturarAcimade.WaterMarkColor = System.Drawing.Color.White
        Me.txtFaturarAcimade.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtFaturarAcimade.WaterMarkText = "Opcional"
        '
        'txtCCaixa
        '
        Me.txtCCaixa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCCaixa.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCaixa.ArrowPersonalized = False
        Me.txtCCaixa.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCCaixa.BackColor = System.Drawing.SystemColors.Window
        Me.txtCCaixa.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCaixa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCaixa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCaixa.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCaixa.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCCaixa.Location = New System.Drawing.Point(930, 147)
        Me.txtCCaixa.MaxLength = 150
        Me.txtCCaixa.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Digitos
        Me.txtCCaixa.MEUDecimais = 2
        Me.txtCCaixa.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCaixa.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCaixa.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCCaixa.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCCaixa.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCaixa.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtCCaixa.Name = "txtCCaixa"
        Me.txtCCaixa.PassaFoco = Me.txtCargo
        Me.txtCCaixa.Size = New System.Drawing.Size(85, 25)
        Me.txtCCaixa.SizeHeight = 25
        Me.txtCCaixa.TabIndex = 78047
        Me.txtCCaixa.Text = "0"
        Me.txtCCaixa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCCaixa, "Código Atribuído ao caixa do Funcionário")
        Me.txtCCaixa.UF = Nothing
        Me.txtCCaixa.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCCaixa.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtCCaixa.WaterMarkText = "Opcional"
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
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78134
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'tmControleThread
        '
        Me.tmControleThread.Interval = 20000
        '
        'tabControl1
        '
        Me.tabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabControl1.Controls.Add(Me.TabRelacao)
        Me.tabControl1.Controls.Add(Me.tabCadastro)
        Me.tabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabControl1.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabControl1.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabControl1.Location = New System.Drawing.Point(0, 43)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.Padding = New System.Drawing.Point(24, 5)
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(1135, 660)
        Me.tabControl1.TabIndex = 77948
        '
        'TabRelacao
        '
        Me.TabRelacao.BackColor = System.Drawing.Color.White
        Me.TabRelacao.Controls.Add(Me.SolarLabel24)
        Me.TabRelacao.Controls.Add(Me.txtCid_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel23)
        Me.TabRelacao.Controls.Add(Me.txtEnd_)
        Me.TabRelacao.Controls.Add(Me.SolarLabel22)
        Me.TabRelacao.Controls.Add(Me.txtCCLifor)
        Me.TabRelacao.Controls.Add(Me.SolarLabel13)
        Me.TabRelacao.Controls.Add(Me.SolarLabel7)
        Me.TabRelacao.Controls.Add(Me.txtFaxa)
        Me.TabRelacao.Controls.Add(Me.SolarLabel9)
        Me.TabRelacao.Controls.Add(Me.txtCelulara)
        Me.TabRelacao.Controls.Add(Me.SolarLabel10)
        Me.TabRelacao.Controls.Add(Me.txtFonea3)
        Me.TabRelacao.Controls.Add(Me.SolarLabel11)
        Me.TabRelacao.Controls.Add(Me.txtFonea2)
        Me.TabRelacao.Controls.Add(Me.SolarLabel12)
        Me.TabRelacao.Controls.Add(Me.txtFonea)
        Me.TabRelacao.Controls.Add(Me.txtIE)
        Me.TabRelacao.Controls.Add(Me.txtRG2)
        Me.TabRelacao.Controls.Add(Me.SolarLabel6)
        Me.TabRelacao.Controls.Add(Me.txtCGCCPF)
        Me.TabRelacao.Controls.Add(Me.lblCPFCNPJ2)
        Me.TabRelacao.Controls.Add(Me.SolarLabel8)
        Me.TabRelacao.Controls.Add(Me.SolarLabel4)
        Me.TabRelacao.Controls.Add(Me.txtFant)
        Me.TabRelacao.Controls.Add(Me.SolarLabel5)
        Me.TabRelacao.Controls.Add(Me.txtNClifor)
        Me.TabRelacao.Controls.Add(Me.PN1)
        Me.TabRelacao.Controls.Add(Me.lblMensagem)
        Me.TabRelacao.Controls.Add(Me.lstResultado)
        Me.TabRelacao.Controls.Add(Me.MetroPanel2)
        Me.TabRelacao.Controls.Add(Me.ShapeContainer1)
        Me.TabRelacao.Location = New System.Drawing.Point(4, 32)
        Me.TabRelacao.Name = "TabRelacao"
        Me.TabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRelacao.Size = New System.Drawing.Size(1127, 624)
        Me.TabRelacao.TabIndex = 0
        Me.TabRelacao.Text = "Relação de Pessoas"
        '
        'SolarLabel24
        '
        Me.SolarLabel24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel24.AutoSize = True
        Me.SolarLabel24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel24.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel24.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel24.Location = New System.Drawing.Point(534, 520)
        Me.SolarLabel24.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel24.Name = "SolarLabel24"
        Me.SolarLabel24.Size = New System.Drawing.Size(62, 19)
        Me.SolarLabel24.TabIndex = 77984
        Me.SolarLabel24.Text = "Cidade : "
        '
        'txtCid_
        '
        Me.txtCid_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCid_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCid_.ArrowPersonalized = False
        Me.txtCid_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCid_.BackColor = System.Drawing.SystemColors.Window
        Me.txtCid_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCid_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCid_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCid_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCid_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCid_.Location = New System.Drawing.Point(596, 519)
        Me.txtCid_.MaxLength = 140
        Me.txtCid_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtCid_.MEUDecimais = 2
        Me.txtCid_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCid_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCid_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCid_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCid_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCid_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Apenas_Caixa_Alta
        Me.txtCid_.Name = "txtCid_"
        Me.txtCid_.PassaFoco = Nothing
        Me.txtCid_.Size = New System.Drawing.Size(522, 25)
        Me.txtCid_.SizeHeight = 25
        Me.txtCid_.TabIndex = 77982
        Me.txtCid_.UF = Nothing
        Me.txtCid_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCid_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtCid_.WaterMarkText = ""
        '
        'SolarLabel23
        '
        Me.SolarLabel23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel23.AutoSize = True
        Me.SolarLabel23.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel23.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel23.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel23.Location = New System.Drawing.Point(8, 551)
        Me.SolarLabel23.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel23.Name = "SolarLabel23"
        Me.SolarLabel23.Size = New System.Drawing.Size(72, 19)
        Me.SolarLabel23.TabIndex = 77983
        Me.SolarLabel23.Text = "Endereço :"
        '
        'txtEnd_
        '
        Me.txtEnd_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEnd_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEnd_.ArrowPersonalized = False
        Me.txtEnd_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtEnd_.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnd_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEnd_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEnd_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEnd_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtEnd_.Location = New System.Drawing.Point(88, 549)
        Me.txtEnd_.MaxLength = 140
        Me.txtEnd_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtEnd_.MEUDecimais = 2
        Me.txtEnd_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEnd_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEnd_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEnd_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtEnd_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtEnd_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Apenas_Caixa_Alta
        Me.txtEnd_.Multiline = True
        Me.txtEnd_.Name = "txtEnd_"
        Me.txtEnd_.PassaFoco = Nothing
        Me.txtEnd_.Size = New System.Drawing.Size(1030, 38)
        Me.txtEnd_.SizeHeight = 25
        Me.txtEnd_.TabIndex = 77982
        Me.txtEnd_.UF = Nothing
        Me.txtEnd_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtEnd_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtEnd_.WaterMarkText = ""
        '
        'SolarLabel22
        '
        Me.SolarLabel22.AutoSize = True
        Me.SolarLabel22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel22.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel22.Location = New System.Drawing.Point(10, 551)
        Me.SolarLabel22.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel22.Name = "SolarLabel22"
        Me.SolarLabel22.Size = New System.Drawing.Size(0, 19)
        Me.SolarLabel22.TabIndex = 77983
        '
        'txtCCLifor
        '
        Me.txtCCLifor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCCLifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCLifor.ArrowPersonalized = False
        Me.txtCCLifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCCLifor.BackColor = System.Drawing.SystemColors.Window
        Me.txtCCLifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCLifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCLifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCLifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCLifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCCLifor.Location = New System.Drawing.Point(73, 487)
        Me.txtCCLifor.MaxLength = 14
        Me.txtCCLifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtCCLifor.MEUDecimais = 2
        Me.txtCCLifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCLifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCLifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCCLifor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCCLifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCLifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Apenas_Caixa_Alta
        Me.txtCCLifor.Name = "txtCCLifor"
        Me.txtCCLifor.PassaFoco = Nothing
        Me.txtCCLifor.Size = New System.Drawing.Size(92, 25)
        Me.txtCCLifor.SizeHeight = 25
        Me.txtCCLifor.TabIndex = 77980
        Me.txtCCLifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCCLifor.UF = Nothing
        Me.txtCCLifor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCCLifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtCCLifor.WaterMarkText = ""
        '
        'SolarLabel13
        '
        Me.SolarLabel13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel13.AutoSize = True
        Me.SolarLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel13.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel13.Location = New System.Drawing.Point(8, 489)
        Me.SolarLabel13.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel13.Name = "SolarLabel13"
        Me.SolarLabel13.Size = New System.Drawing.Size(64, 19)
        Me.SolarLabel13.TabIndex = 77979
        Me.SolarLabel13.Text = "Código : "
        '
        'SolarLabel7
        '
        Me.SolarLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(890, 595)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(36, 19)
        Me.SolarLabel7.TabIndex = 77978
        Me.SolarLabel7.Text = "Fax :"
        Me.SolarLabel7.Visible = False
        '
        'txtFaxa
        '
        Me.txtFaxa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFaxa.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFaxa.ArrowPersonalized = False
        Me.txtFaxa.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtFaxa.BackColor = System.Drawing.SystemColors.Window
        Me.txtFaxa.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFaxa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFaxa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFaxa.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFaxa.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtFaxa.Location = New System.Drawing.Point(931, 593)
        Me.txtFaxa.MaxLength = 20
        Me.txtFaxa.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtFaxa.MEUDecimais = 2
        Me.txtFaxa.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFaxa.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFaxa.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFaxa.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFaxa.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFaxa.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Apenas_Caixa_Alta
        Me.txtFaxa.Name = "txtFaxa"
        Me.txtFaxa.PassaFoco = Me.txtHome
        Me.txtFaxa.Size = New System.Drawing.Size(187, 25)
        Me.txtFaxa.SizeHeight = 25
        Me.txtFaxa.TabIndex = 77973
        Me.txtFaxa.UF = Nothing
        Me.txtFaxa.Visible = False
        Me.txtFaxa.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFaxa.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtFaxa.WaterMarkText = ""
        '
        'SolarLabel9
        '
        Me.SolarLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel9.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel9.Location = New System.Drawing.Point(674, 595)
        Me.SolarLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(58, 19)
        Me.SolarLabel9.TabIndex = 77977
        Me.SolarLabel9.Text = "Celular :"
        Me.SolarLabel9.Visible = False
        '
        'txtCelulara
        '
        Me.txtCelulara.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCelulara.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCelulara.ArrowPersonalized = False
        Me.txtCelulara.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCelulara.BackColor = System.Drawing.SystemColors.Window
        Me.txtCelulara.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCelulara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCelulara.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCelulara.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCelulara.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCelulara.Location = New System.Drawing.Point(734, 593)
        Me.txtCelulara.MaxLength = 20
        Me.txtCelulara.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtCelulara.MEUDecimais = 2
        Me.txtCelulara.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCelulara.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCelulara.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCelulara.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCelulara.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCelulara.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Apenas_Caixa_Alta
        Me.txtCelulara.Name = "txtCelulara"
        Me.txtCelulara.PassaFoco = Me.txtFaxa
        Me.txtCelulara.Size = New System.Drawing.Size(147, 25)
        Me.txtCelulara.SizeHeight = 25
        Me.txtCelulara.TabIndex = 77969
        Me.txtCelulara.UF = Nothing
        Me.txtCelulara.Visible = False
        Me.txtCelulara.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCelulara.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtCelulara.WaterMarkText = ""
        '
        'SolarLabel10
        '
        Me.SolarLabel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel10.AutoSize = True
        Me.SolarLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel10.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel10.Location = New System.Drawing.Point(447, 595)
        Me.SolarLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel10.Name = "SolarLabel10"
        Me.SolarLabel10.Size = New System.Drawing.Size(58, 19)
        Me.SolarLabel10.TabIndex = 77976
        Me.SolarLabel10.Text = "Fone 3 :"
        Me.SolarLabel10.Visible = False
        '
        'txtFonea3
        '
        Me.txtFonea3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFonea3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFonea3.ArrowPersonalized = False
        Me.txtFonea3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtFonea3.BackColor = System.Drawing.SystemColors.Window
        Me.txtFonea3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFonea3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFonea3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFonea3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFonea3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtFonea3.Location = New System.Drawing.Point(507, 593)
        Me.txtFonea3.MaxLength = 20
        Me.txtFonea3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtFonea3.MEUDecimais = 2
        Me.txtFonea3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFonea3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFonea3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFonea3.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFonea3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFonea3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Apenas_Caixa_Alta
        Me.txtFonea3.Name = "txtFonea3"
        Me.txtFonea3.PassaFoco = Me.txtCelulara
        Me.txtFonea3.Size = New System.Drawing.Size(157, 25)
        Me.txtFonea3.SizeHeight = 25
        Me.txtFonea3.TabIndex = 77972
        Me.txtFonea3.UF = Nothing
        Me.txtFonea3.Visible = False
        Me.txtFonea3.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFonea3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtFonea3.WaterMarkText = ""
        '
        'SolarLabel11
        '
        Me.SolarLabel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel11.AutoSize = True
        Me.SolarLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel11.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel11.Location = New System.Drawing.Point(227, 595)
        Me.SolarLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel11.Name = "SolarLabel11"
        Me.SolarLabel11.Size = New System.Drawing.Size(58, 19)
        Me.SolarLabel11.TabIndex = 77975
        Me.SolarLabel11.Text = "Fone 2 :"
        Me.SolarLabel11.Visible = False
        '
        'txtFonea2
        '
        Me.txtFonea2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFonea2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFonea2.ArrowPersonalized = False
        Me.txtFonea2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtFonea2.BackColor = System.Drawing.SystemColors.Window
        Me.txtFonea2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFonea2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFonea2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFonea2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFonea2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtFonea2.Location = New System.Drawing.Point(291, 593)
        Me.txtFonea2.MaxLength = 20
        Me.txtFonea2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtFonea2.MEUDecimais = 2
        Me.txtFonea2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFonea2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFonea2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFonea2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFonea2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFonea2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Apenas_Caixa_Alta
        Me.txtFonea2.Name = "txtFonea2"
        Me.txtFonea2.PassaFoco = Me.txtFonea3
        Me.txtFonea2.Size = New System.Drawing.Size(150, 25)
        Me.txtFonea2.SizeHeight = 25
        Me.txtFonea2.TabIndex = 77971
        Me.txtFonea2.UF = Nothing
        Me.txtFonea2.Visible = False
        Me.txtFonea2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFonea2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtFonea2.WaterMarkText = ""
        '
        'SolarLabel12
        '
        Me.SolarLabel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel12.AutoSize = True
        Me.SolarLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel12.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel12.Location = New System.Drawing.Point(9, 595)
        Me.SolarLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel12.Name = "SolarLabel12"
        Me.SolarLabel12.Size = New System.Drawing.Size(58, 19)
        Me.SolarLabel12.TabIndex = 77974
        Me.SolarLabel12.Text = "Fone 1 :"
        '
        'txtFonea
        '
        Me.txtFonea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFonea.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFonea.ArrowPersonalized = False
        Me.txtFonea.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtFonea.BackColor = System.Drawing.SystemColors.Window
        Me.txtFonea.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFonea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFonea.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFonea.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFonea.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtFonea.Location = New System.Drawing.Point(73, 593)
        Me.txtFonea.MaxLength = 20
        Me.txtFonea.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtFonea.MEUDecimais = 2
        Me.txtFonea.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFonea.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFonea.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFonea.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFonea.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFonea.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Apenas_Caixa_Alta
        Me.txtFonea.Name = "txtFonea"
        Me.txtFonea.PassaFoco = Me.txtFonea2
        Me.txtFonea.Size = New System.Drawing.Size(148, 25)
        Me.txtFonea.SizeHeight = 25
        Me.txtFonea.TabIndex = 77970
        Me.txtFonea.UF = Nothing
        Me.txtFonea.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFonea.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtFonea.WaterMarkText = ""
        '
        'txtIE
        '
        Me.txtIE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtIE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtIE.ArrowPersonalized = False
        Me.txtIE.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtIE.BackColor = System.Drawing.SystemColors.Window
        Me.txtIE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtIE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtIE.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtIE.Location = New System.Drawing.Point(223, 518)
        Me.txtIE.MaxLength = 14
        Me.txtIE.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtIE.MEUDecimais = 2
        Me.txtIE.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtIE.MEULostFocusColor = System.Drawing.Color.White
        Me.txtIE.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtIE.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtIE.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtIE.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtIE.Name = "txtIE"
        Me.txtIE.PassaFoco = Nothing
        Me.txtIE.Size = New System.Drawing.Size(119, 25)
        Me.txtIE.SizeHeight = 25
        Me.txtIE.TabIndex = 77965
        Me.txtIE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIE.UF = Nothing
        Me.txtIE.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtIE.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtIE.WaterMarkText = ""
        '
        'txtRG2
        '
        Me.txtRG2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRG2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRG2.ArrowPersonalized = False
        Me.txtRG2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtRG2.BackColor = System.Drawing.SystemColors.Window
        Me.txtRG2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRG2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRG2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRG2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRG2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtRG2.Location = New System.Drawing.Point(394, 518)
        Me.txtRG2.MaxLength = 14
        Me.txtRG2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtRG2.MEUDecimais = 2
        Me.txtRG2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRG2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRG2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRG2.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtRG2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRG2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtRG2.Name = "txtRG2"
        Me.txtRG2.PassaFoco = Nothing
        Me.txtRG2.Size = New System.Drawing.Size(134, 25)
        Me.txtRG2.SizeHeight = 25
        Me.txtRG2.TabIndex = 77964
        Me.txtRG2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRG2.UF = Nothing
        Me.txtRG2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtRG2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtRG2.WaterMarkText = ""
        '
        'SolarLabel6
        '
        Me.SolarLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel6.Location = New System.Drawing.Point(348, 520)
        Me.SolarLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(40, 19)
        Me.SolarLabel6.TabIndex = 77968
        Me.SolarLabel6.Text = "R.G. :"
        '
        'txtCGCCPF
        '
        Me.txtCGCCPF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCGCCPF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCGCCPF.ArrowPersonalized = False
        Me.txtCGCCPF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCGCCPF.BackColor = System.Drawing.SystemColors.Window
        Me.txtCGCCPF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCGCCPF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCGCCPF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCGCCPF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCGCCPF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCGCCPF.Location = New System.Drawing.Point(65, 518)
        Me.txtCGCCPF.MaxLength = 14
        Me.txtCGCCPF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtCGCCPF.MEUDecimais = 2
        Me.txtCGCCPF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCGCCPF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCGCCPF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCGCCPF.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCGCCPF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCGCCPF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Apenas_Caixa_Alta
        Me.txtCGCCPF.Name = "txtCGCCPF"
        Me.txtCGCCPF.PassaFoco = Nothing
        Me.txtCGCCPF.Size = New System.Drawing.Size(113, 25)
        Me.txtCGCCPF.SizeHeight = 25
        Me.txtCGCCPF.TabIndex = 77963
        Me.txtCGCCPF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCGCCPF.UF = Nothing
        Me.txtCGCCPF.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCGCCPF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtCGCCPF.WaterMarkText = ""
        '
        'lblCPFCNPJ2
        '
        Me.lblCPFCNPJ2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCPFCNPJ2.AutoSize = True
        Me.lblCPFCNPJ2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCPFCNPJ2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.lblCPFCNPJ2.ForeColor = System.Drawing.Color.Navy
        Me.lblCPFCNPJ2.Location = New System.Drawing.Point(8, 521)
        Me.lblCPFCNPJ2.Name = "lblCPFCNPJ2"
        Me.lblCPFCNPJ2.Size = New System.Drawing.Size(40, 19)
        Me.lblCPFCNPJ2.TabIndex = 77966
        Me.lblCPFCNPJ2.Text = "CPF :"
        '
        'SolarLabel8
        '
        Me.SolarLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(184, 521)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(33, 19)
        Me.SolarLabel8.TabIndex = 77967
        Me.SolarLabel8.Text = "I.E. :"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(629, 489)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(66, 19)
        Me.SolarLabel4.TabIndex = 77962
        Me.SolarLabel4.Text = "Fantasia :"
        '
        'txtFant
        '
        Me.txtFant.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFant.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFant.ArrowPersonalized = False
        Me.txtFant.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtFant.BackColor = System.Drawing.SystemColors.Window
        Me.txtFant.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFant.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFant.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFant.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtFant.Location = New System.Drawing.Point(697, 487)
        Me.txtFant.MaxLength = 150
        Me.txtFant.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtFant.MEUDecimais = 2
        Me.txtFant.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFant.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFant.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFant.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFant.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFant.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Apenas_Caixa_Alta
        Me.txtFant.Name = "txtFant"
        Me.txtFant.PassaFoco = Nothing
        Me.txtFant.Size = New System.Drawing.Size(421, 25)
        Me.txtFant.SizeHeight = 25
        Me.txtFant.TabIndex = 77960
        Me.txtFant.UF = Nothing
        Me.txtFant.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFant.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Preenchimento_Padrao
        Me.txtFant.WaterMarkText = ""
        '
        'SolarLabel5
        '
        Me.SolarLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel5.Location = New System.Drawing.Point(168, 489)
        Me.SolarLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(53, 19)
        Me.SolarLabel5.TabIndex = 77961
        Me.SolarLabel5.Text = "Nome :"
        '
        'txtNClifor
        '
        Me.txtNClifor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNClifor.ArrowPersonalized = False
        Me.txtNClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtNClifor.BackColor = System.Drawing.SystemColors.Window
        Me.txtNClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtNClifor.Location = New System.Drawing.Point(223, 487)
    End Sub

End Class
