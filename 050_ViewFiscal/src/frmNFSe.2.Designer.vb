Partial Class frmNFSe
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNFSe))
        Me.txtNF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtNF.MEUDecimais = 2
        Me.txtNF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNF.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtNF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtNF.Name = "txtNF"
        Me.txtNF.PassaFoco = Nothing
        Me.txtNF.Size = New System.Drawing.Size(122, 25)
        Me.txtNF.SizeHeight = 25
        Me.txtNF.TabIndex = 78159
        Me.txtNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNF, "Número da NFS-e Controlado pela prefeitura")
        Me.txtNF.UF = Nothing
        Me.txtNF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtNF.WaterMarkText = "Número da NFS-e"
        '
        'cboBeneficioProcesso
        '
        Me.cboBeneficioProcesso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboBeneficioProcesso.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboBeneficioProcesso.ArrowPersonalized = False
        Me.cboBeneficioProcesso.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Microsoft
        Me.cboBeneficioProcesso.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboBeneficioProcesso.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboBeneficioProcesso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBeneficioProcesso.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboBeneficioProcesso.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Regular
        Me.cboBeneficioProcesso.FormattingEnabled = True
        Me.cboBeneficioProcesso.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboBeneficioProcesso.ItemHeight = 17
        Me.cboBeneficioProcesso.Items.AddRange(New Object() {"1-SIM", "2-Não"})
        Me.cboBeneficioProcesso.Location = New System.Drawing.Point(661, 573)
        Me.cboBeneficioProcesso.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboBeneficioProcesso.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboBeneficioProcesso.MEULostFocusColor = System.Drawing.Color.White
        Me.cboBeneficioProcesso.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboBeneficioProcesso.MEUWatermark = "Opcional"
        Me.cboBeneficioProcesso.Name = "cboBeneficioProcesso"
        Me.cboBeneficioProcesso.PassaFoco = Nothing
        Me.cboBeneficioProcesso.Size = New System.Drawing.Size(66, 25)
        Me.cboBeneficioProcesso.SizeHeight = 25
        Me.cboBeneficioProcesso.TabIndex = 78127
        Me.ToolTip1.SetToolTip(Me.cboBeneficioProcesso, "Identificação de contribuinte com incentivos fiscais")
        Me.cboBeneficioProcesso.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboBeneficioProcesso.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Dentro
        Me.cboBeneficioProcesso.WaterMarkText = "Opcional"
        '
        'cboRegimeEspecialTributacao
        '
        Me.cboRegimeEspecialTributacao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboRegimeEspecialTributacao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboRegimeEspecialTributacao.ArrowPersonalized = False
        Me.cboRegimeEspecialTributacao.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Microsoft
        Me.cboRegimeEspecialTributacao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboRegimeEspecialTributacao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboRegimeEspecialTributacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRegimeEspecialTributacao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboRegimeEspecialTributacao.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Regular
        Me.cboRegimeEspecialTributacao.FormattingEnabled = True
        Me.cboRegimeEspecialTributacao.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboRegimeEspecialTributacao.ItemHeight = 17
        Me.cboRegimeEspecialTributacao.Items.AddRange(New Object() {"1-Microempresa Municipal", "2-Estimativa", "3-Sociedade de profissionais", "4-Cooperativa", "5-Microempresário Individual (MEI)", "6-Microempresário e Empresa de Pequeno Porte (ME EPP)"})
        Me.cboRegimeEspecialTributacao.Location = New System.Drawing.Point(511, 573)
        Me.cboRegimeEspecialTributacao.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboRegimeEspecialTributacao.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboRegimeEspecialTributacao.MEULostFocusColor = System.Drawing.Color.White
        Me.cboRegimeEspecialTributacao.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboRegimeEspecialTributacao.MEUWatermark = "Opcional"
        Me.cboRegimeEspecialTributacao.Name = "cboRegimeEspecialTributacao"
        Me.cboRegimeEspecialTributacao.PassaFoco = Nothing
        Me.cboRegimeEspecialTributacao.Size = New System.Drawing.Size(144, 25)
        Me.cboRegimeEspecialTributacao.SizeHeight = 25
        Me.cboRegimeEspecialTributacao.TabIndex = 78126
        Me.ToolTip1.SetToolTip(Me.cboRegimeEspecialTributacao, "Código de identificação do regime especial de tributação")
        Me.cboRegimeEspecialTributacao.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboRegimeEspecialTributacao.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Dentro
        Me.cboRegimeEspecialTributacao.WaterMarkText = "Opcional"
        '
        'txtDOC
        '
        Me.txtDOC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDOC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDOC.ArrowPersonalized = False
        Me.txtDOC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtDOC.BackColor = System.Drawing.Color.Snow
        Me.txtDOC.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDOC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDOC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDOC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDOC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtDOC.Location = New System.Drawing.Point(1023, 108)
        Me.txtDOC.MaxLength = 9
        Me.txtDOC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtDOC.MEUDecimais = 2
        Me.txtDOC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDOC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDOC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtDOC.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtDOC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtDOC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtDOC.Name = "txtDOC"
        Me.txtDOC.PassaFoco = Nothing
        Me.txtDOC.Size = New System.Drawing.Size(73, 25)
        Me.txtDOC.SizeHeight = 25
        Me.txtDOC.TabIndex = 77872
        Me.txtDOC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDOC, "Número do Documento (Controle Interno)")
        Me.txtDOC.UF = Nothing
        Me.txtDOC.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDOC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtDOC.WaterMarkText = ""
        '
        'cboISSRetido
        '
        Me.cboISSRetido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboISSRetido.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboISSRetido.ArrowPersonalized = False
        Me.cboISSRetido.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Microsoft
        Me.cboISSRetido.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboISSRetido.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboISSRetido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboISSRetido.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboISSRetido.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Regular
        Me.cboISSRetido.FormattingEnabled = True
        Me.cboISSRetido.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboISSRetido.ItemHeight = 17
        Me.cboISSRetido.Items.AddRange(New Object() {"1-SIM", "2-Não"})
        Me.cboISSRetido.Location = New System.Drawing.Point(439, 573)
        Me.cboISSRetido.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboISSRetido.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboISSRetido.MEULostFocusColor = System.Drawing.Color.White
        Me.cboISSRetido.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboISSRetido.MEUWatermark = "Opcional"
        Me.cboISSRetido.Name = "cboISSRetido"
        Me.cboISSRetido.PassaFoco = Nothing
        Me.cboISSRetido.Size = New System.Drawing.Size(66, 25)
        Me.cboISSRetido.SizeHeight = 25
        Me.cboISSRetido.TabIndex = 78125
        Me.ToolTip1.SetToolTip(Me.cboISSRetido, "Determina se o ISS será retido na fonte ")
        Me.cboISSRetido.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboISSRetido.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Dentro
        Me.cboISSRetido.WaterMarkText = "Opcional"
        '
        'cboExigibilidadeISS
        '
        Me.cboExigibilidadeISS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboExigibilidadeISS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboExigibilidadeISS.ArrowPersonalized = False
        Me.cboExigibilidadeISS.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Microsoft
        Me.cboExigibilidadeISS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboExigibilidadeISS.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboExigibilidadeISS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExigibilidadeISS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboExigibilidadeISS.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Regular
        Me.cboExigibilidadeISS.FormattingEnabled = True
        Me.cboExigibilidadeISS.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboExigibilidadeISS.ItemHeight = 17
        Me.cboExigibilidadeISS.Items.AddRange(New Object() {"1-Exigível", "2-Não incidência", "3-Isenção", "4-Exportação", "5-Imunidade", "6-Exigibilidade Suspensa por Decisão Judicial", "7-Exigibilidade Suspensa por Processo Administrativo"})
        Me.cboExigibilidadeISS.Location = New System.Drawing.Point(233, 573)
        Me.cboExigibilidadeISS.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboExigibilidadeISS.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboExigibilidadeISS.MEULostFocusColor = System.Drawing.Color.White
        Me.cboExigibilidadeISS.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboExigibilidadeISS.MEUWatermark = "Opcional"
        Me.cboExigibilidadeISS.Name = "cboExigibilidadeISS"
        Me.cboExigibilidadeISS.PassaFoco = Nothing
        Me.cboExigibilidadeISS.Size = New System.Drawing.Size(200, 25)
        Me.cboExigibilidadeISS.SizeHeight = 25
        Me.cboExigibilidadeISS.TabIndex = 78124
        Me.ToolTip1.SetToolTip(Me.cboExigibilidadeISS, "Código da natureza da operação")
        Me.cboExigibilidadeISS.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboExigibilidadeISS.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Dentro
        Me.cboExigibilidadeISS.WaterMarkText = "Opcional"
        '
        'btnParcelamento
        '
        Me.btnParcelamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnParcelamento.BackColor = System.Drawing.Color.SteelBlue
        Me.btnParcelamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnParcelamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnParcelamento.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.btnParcelamento.ForeColor = System.Drawing.Color.White
        Me.btnParcelamento.Image = CType(resources.GetObject("btnParcelamento.Image"), System.Drawing.Image)
        Me.btnParcelamento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnParcelamento.Location = New System.Drawing.Point(836, 539)
        Me.btnParcelamento.Name = "btnParcelamento"
        Me.btnParcelamento.Size = New System.Drawing.Size(86, 65)
        Me.btnParcelamento.TabIndex = 18
        Me.btnParcelamento.Text = "Recebimento"
        Me.btnParcelamento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnParcelamento, "identificação de contribuinte com incentivos fiscais")
        Me.btnParcelamento.UseVisualStyleBackColor = False
        '
        'btnPbs
        '
        Me.btnPbs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPbs.BackColor = System.Drawing.Color.SteelBlue
        Me.btnPbs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPbs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPbs.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.btnPbs.ForeColor = System.Drawing.Color.White
        Me.btnPbs.Image = CType(resources.GetObject("btnPbs.Image"), System.Drawing.Image)
        Me.btnPbs.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPbs.Location = New System.Drawing.Point(923, 539)
        Me.btnPbs.Name = "btnPbs"
        Me.btnPbs.Size = New System.Drawing.Size(91, 65)
        Me.btnPbs.TabIndex = 19
        Me.btnPbs.Text = "Observações"
        Me.btnPbs.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnPbs, "Observações do Documento")
        Me.btnPbs.UseVisualStyleBackColor = False
        '
        'SolarUIButtonRodape4
        '
        Me.SolarUIButtonRodape4.AutoSize = True
        Me.SolarUIButtonRodape4.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape4.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape4.Image = Global.View.Fiscal.My.Resources.Resources.lixeira16Vermeho
        Me.SolarUIButtonRodape4.Location = New System.Drawing.Point(101, 135)
        Me.SolarUIButtonRodape4.Name = "SolarUIButtonRodape4"
        Me.SolarUIButtonRodape4.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape4.TabIndex = 78144
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape4, resources.GetString("SolarUIButtonRodape4.ToolTip"))
        Me.SolarUIButtonRodape4.UseVisualStyleBackColor = False
        '
        'ChromeCheckbox1
        '
        Me.ChromeCheckbox1.Checked = True
        Me.ChromeCheckbox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChromeCheckbox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ChromeCheckbox1.Location = New System.Drawing.Point(379, 169)
        Me.ChromeCheckbox1.Name = "ChromeCheckbox1"
        Me.ChromeCheckbox1.Size = New System.Drawing.Size(15, 17)
        Me.ChromeCheckbox1.TabIndex = 78142
        Me.ToolTip1.SetToolTip(Me.ChromeCheckbox1, "Saltar direto para o Botão de  Adicionar Serviços")
        '
        'txtValorIss
        '
        Me.txtValorIss.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValorIss.ArrowPersonalized = False
        Me.txtValorIss.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtValorIss.BackColor = System.Drawing.SystemColors.Window
        Me.txtValorIss.BorderColor = System.Drawing.Color.Olive
        Me.txtValorIss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValorIss.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValorIss.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtValorIss.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtValorIss.Location = New System.Drawing.Point(856, 189)
        Me.txtValorIss.MaxLength = 888888
        Me.txtValorIss.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtValorIss.MEUDecimais = 2
        Me.txtValorIss.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValorIss.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValorIss.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtValorIss.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtValorIss.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtValorIss.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtValorIss.Name = "txtValorIss"
        Me.txtValorIss.PassaFoco = Me.txtItemLei
        Me.txtValorIss.Size = New System.Drawing.Size(70, 25)
        Me.txtValorIss.SizeHeight = 25
        Me.txtValorIss.TabIndex = 14
        Me.txtValorIss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtValorIss, "Valor do ISS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lembrando que este valor em alguns casos é" & _
        " Calculado pela prefeitura" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "podendo deixar o mesmo em branco pois ele será completado c" & _
        "om o retorno da transmissão.")
        Me.txtValorIss.UF = Nothing
        Me.txtValorIss.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtValorIss.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtValorIss.WaterMarkText = "0,00"
        '
        'txtDeducoes
        '
        Me.txtDeducoes.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDeducoes.ArrowPersonalized = False
        Me.txtDeducoes.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtDeducoes.BackColor = System.Drawing.SystemColors.Window
        Me.txtDeducoes.BorderColor = System.Drawing.Color.Red
        Me.txtDeducoes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeducoes.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDeducoes.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDeducoes.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtDeducoes.Location = New System.Drawing.Point(321, 189)
        Me.txtDeducoes.MaxLength = 888888
        Me.txtDeducoes.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtDeducoes.MEUDecimais = 2
        Me.txtDeducoes.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDeducoes.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDeducoes.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtDeducoes.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtDeducoes.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtDeducoes.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtDeducoes.Name = "txtDeducoes"
        Me.txtDeducoes.PassaFoco = Me.txtValorPis
        Me.txtDeducoes.Size = New System.Drawing.Size(70, 25)
        Me.txtDeducoes.SizeHeight = 25
        Me.txtDeducoes.TabIndex = 7
        Me.txtDeducoes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtDeducoes, "Valor de abatimento da base de cálculo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ISTO NÃO É DESCONTO DO SUBTOTAL DA OPERAÇÃO")
        Me.txtDeducoes.UF = Nothing
        Me.txtDeducoes.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDeducoes.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtDeducoes.WaterMarkText = "0,00"
        '
        'txtVTotal
        '
        Me.txtVTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtVTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVTotal.ArrowPersonalized = False
        Me.txtVTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtVTotal.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.txtVTotal.BorderColor = System.Drawing.Color.Olive
        Me.txtVTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtVTotal.Location = New System.Drawing.Point(5, 573)
        Me.txtVTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtVTotal.MEUDecimais = 2
        Me.txtVTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVTotal.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtVTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtVTotal.Name = "txtVTotal"
        Me.txtVTotal.PassaFoco = Nothing
        Me.txtVTotal.Size = New System.Drawing.Size(121, 25)
        Me.txtVTotal.SizeHeight = 25
        Me.txtVTotal.TabIndex = 78123
        Me.txtVTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVTotal, "Valor Total da Nota Fiscal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Es" & _
        "te valor pode ser Alterado de Acordo com o Retorno da Prefeitura.")
        Me.txtVTotal.UF = Nothing
        Me.txtVTotal.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtVTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtVTotal.WaterMarkText = "0,00"
        '
        'txtVTotProd
        '
        Me.txtVTotProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVTotProd.ArrowPersonalized = False
        Me.txtVTotProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtVTotProd.BackColor = System.Drawing.SystemColors.Window
        Me.txtVTotProd.BorderColor = System.Drawing.Color.Olive
        Me.txtVTotProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVTotProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVTotProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtVTotProd.Location = New System.Drawing.Point(169, 189)
        Me.txtVTotProd.MaxLength = 888888
        Me.txtVTotProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtVTotProd.MEUDecimais = 2
        Me.txtVTotProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVTotProd.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVTotProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtVTotProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtVTotProd.Name = "txtVTotProd"
        Me.txtVTotProd.PassaFoco = Me.txtvDesc
        Me.txtVTotProd.Size = New System.Drawing.Size(70, 25)
        Me.txtVTotProd.SizeHeight = 25
        Me.txtVTotProd.TabIndex = 5
        Me.txtVTotProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtVTotProd, "Valor Total do Produto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.txtVTotProd.UF = Nothing
        Me.txtVTotProd.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtVTotProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtVTotProd.WaterMarkText = "0,00"
        '
        'txtvDesc
        '
        Me.txtvDesc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvDesc.ArrowPersonalized = False
        Me.txtvDesc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtvDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtvDesc.BorderColor = System.Drawing.Color.Red
        Me.txtvDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvDesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvDesc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvDesc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtvDesc.Location = New System.Drawing.Point(245, 189)
        Me.txtvDesc.MaxLength = 888888
        Me.txtvDesc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtvDesc.MEUDecimais = 2
        Me.txtvDesc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvDesc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvDesc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvDesc.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtvDesc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtvDesc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtvDesc.Name = "txtvDesc"
        Me.txtvDesc.PassaFoco = Me.txtDeducoes
        Me.txtvDesc.Size = New System.Drawing.Size(70, 25)
        Me.txtvDesc.SizeHeight = 25
        Me.txtvDesc.TabIndex = 6
        Me.txtvDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtvDesc, "Valor do desconto do serviço para abater do subtotal")
        Me.txtvDesc.UF = Nothing
        Me.txtvDesc.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvDesc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtvDesc.WaterMarkText = "0,00"
        '
        'txtQuant
        '
        Me.txtQuant.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtQuant.ArrowPersonalized = False
        Me.txtQuant.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtQuant.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuant.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtQuant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuant.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQuant.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtQuant.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQuant.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtQuant.Location = New System.Drawing.Point(9, 189)
        Me.txtQuant.MaxLength = 888888
        Me.txtQuant.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtQuant.MEUDecimais = 2
        Me.txtQuant.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtQuant.MEULostFocusColor = System.Drawing.Color.White
        Me.txtQuant.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtQuant.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtQuant.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtQuant.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtQuant.Name = "txtQuant"
        Me.txtQuant.PassaFoco = Me.txtValor
        Me.txtQuant.Size = New System.Drawing.Size(77, 25)
        Me.txtQuant.SizeHeight = 25
        Me.txtQuant.TabIndex = 3
        Me.txtQuant.Text = "1,00"
        Me.txtQuant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtQuant, "Quantidade de comercialização do produto ")
        Me.txtQuant.UF = Nothing
        Me.txtQuant.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtQuant.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtQuant.WaterMarkText = "Código"
        '
        'txtValor
        '
        Me.txtValor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValor.ArrowPersonalized = False
        Me.txtValor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtValor.BackColor = System.Drawing.SystemColors.Window
        Me.txtValor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtValor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtValor.Location = New System.Drawing.Point(92, 189)
        Me.txtValor.MaxLength = 888888
        Me.txtValor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtValor.MEUDecimais = 2
        Me.txtValor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtValor.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtValor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtValor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtValor.Name = "txtValor"
        Me.txtValor.PassaFoco = Me.txtvDesc
        Me.txtValor.Size = New System.Drawing.Size(70, 25)
        Me.txtValor.SizeHeight = 25
        Me.txtValor.TabIndex = 4
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtValor, "Valor do do Serviço Prestado")
        Me.txtValor.UF = Nothing
        Me.txtValor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtValor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtValor.WaterMarkText = "0,00"
        '
        'txtNProd
        '
        Me.txtNProd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNProd.ArrowPersonalized = False
        Me.txtNProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtNProd.BackColor = System.Drawing.SystemColors.Window
        Me.txtNProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtNProd.Location = New System.Drawing.Point(133, 135)
        Me.txtNProd.MaxLength = 888888
        Me.txtNProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtNProd.MEUDecimais = 2
        Me.txtNProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNProd.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtNProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtNProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtNProd.Name = "txtNProd"
        Me.txtNProd.PassaFoco = Me.txtQuant
        Me.txtNProd.Size = New System.Drawing.Size(963, 25)
        Me.txtNProd.SizeHeight = 25
        Me.txtNProd.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtNProd, "Descrição / Nome que dá ao Serviço Prestado")
        Me.txtNProd.UF = Nothing
        Me.txtNProd.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtNProd.WaterMarkText = "Descrição do Serviço"
        '
        'txtCProd
        '
        Me.txtCProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCProd.ArrowPersonalized = False
        Me.txtCProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtCProd.BackColor = System.Drawing.SystemColors.Window
        Me.txtCProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtCProd.Location = New System.Drawing.Point(9, 135)
        Me.txtCProd.MaxLength = 888888
        Me.txtCProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCProd.MEUDecimais = 2
        Me.txtCProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCProd.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtCProd.Name = "txtCProd"
        Me.txtCProd.PassaFoco = Nothing
        Me.txtCProd.Size = New System.Drawing.Size(55, 25)
        Me.txtCProd.SizeHeight = 25
        Me.txtCProd.TabIndex = 1
        Me.txtCProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCProd, "Código interno do Produto")
        Me.txtCProd.UF = Nothing
        Me.txtCProd.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtCProd.WaterMarkText = "Código"
        '
        'txtCVend
        '
        Me.txtCVend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCVend.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCVend.ArrowPersonalized = False
        Me.txtCVend.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtCVend.BackColor = System.Drawing.Color.Snow
        Me.txtCVend.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCVend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCVend.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCVend.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCVend.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtCVend.Location = New System.Drawing.Point(647, 80)
        Me.txtCVend.MaxLength = 888888
        Me.txtCVend.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCVend.MEUDecimais = 2
        Me.txtCVend.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCVend.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCVend.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCVend.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCVend.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCVend.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtCVend.Name = "txtCVend"
        Me.txtCVend.PassaFoco = Me.txtCProd
        Me.txtCVend.Size = New System.Drawing.Size(262, 25)
        Me.txtCVend.SizeHeight = 25
        Me.txtCVend.TabIndex = 0
        Me.txtCVend.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCVend, resources.GetString("txtCVend.ToolTip"))
        Me.txtCVend.UF = Nothing
        Me.txtCVend.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCVend.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtCVend.WaterMarkText = "Defina o Vendedor. (Obrigarório)"
        '
        'txtCClifor
        '
        Me.txtCClifor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtCClifor.BackColor = System.Drawing.Color.Snow
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtCClifor.Location = New System.Drawing.Point(9, 38)
        Me.txtCClifor.MaxLength = 888888
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Me.txtCVend
        Me.txtCClifor.Size = New System.Drawing.Size(421, 25)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 0
        Me.txtCClifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Você pode alterar o valor padrão deste " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "campo, alterando o valor d" & _
        "a chave de configuração = 573" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para o valor que desejar.")
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtCClifor.WaterMarkText = "Obrigatório (Escolha um Destinatário para sua Nota Fiscal)"
        '
        'cboCOi
        '
        Me.cboCOi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCOi.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCOi.ArrowPersonalized = False
        Me.cboCOi.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.cboCOi.BackColor = System.Drawing.Color.Snow
        Me.cboCOi.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCOi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cboCOi.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cboCOi.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCOi.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.cboCOi.Location = New System.Drawing.Point(9, 38)
        Me.cboCOi.MaxLength = 888888
        Me.cboCOi.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.cboCOi.MEUDecimais = 2
        Me.cboCOi.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCOi.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCOi.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.cboCOi.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboCOi.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.cboCOi.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.cboCOi.Name = "cboCOi"
        Me.cboCOi.PassaFoco = Me.txtCClifor
        Me.cboCOi.Size = New System.Drawing.Size(313, 25)
        Me.cboCOi.SizeHeight = 25
        Me.cboCOi.TabIndex = 0
        Me.cboCOi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.cboCOi, "Você pode alterar o valor padrão deste " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "campo, alterando o valor d" & _
        "a chave de configuração = 539" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para o valor que desejar.")
        Me.cboCOi.UF = Nothing
        Me.cboCOi.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cboCOi.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.cboCOi.WaterMarkText = "Obrigatório (Escolha a Operação Interna)"
        '
        'txtRPS
        '
        Me.txtRPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRPS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRPS.ArrowPersonalized = False
        Me.txtRPS.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtRPS.BackColor = System.Drawing.Color.Snow
        Me.txtRPS.BorderColor = System.Drawing.Color.DarkRed
        Me.txtRPS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRPS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRPS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRPS.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtRPS.Location = New System.Drawing.Point(8, 39)
        Me.txtRPS.MaxLength = 9
        Me.txtRPS.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtRPS.MEUDecimais = 2
        Me.txtRPS.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRPS.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRPS.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtRPS.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtRPS.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtRPS.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtRPS.Name = "txtRPS"
        Me.txtRPS.PassaFoco = Nothing
        Me.txtRPS.Size = New System.Drawing.Size(73, 25)
        Me.txtRPS.SizeHeight = 25
        Me.txtRPS.TabIndex = 78158
        Me.txtRPS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRPS, "Controle de RPS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este controle é da Empresa." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O Sistema tentará atr" & _
        "ibuir para este campo o mesmo valor do Campo Documento")
        Me.txtRPS.UF = Nothing
        Me.txtRPS.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtRPS.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtRPS.WaterMarkText = ""
        '
        'chkProcessar
        '
        Me.chkProcessar.Checked = True
        Me.chkProcessar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkProcessar.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.chkProcessar.Location = New System.Drawing.Point(115, 25)
        Me.chkProcessar.Name = "chkProcessar"
        Me.chkProcessar.Size = New System.Drawing.Size(149, 17)
        Me.chkProcessar.TabIndex = 78095
        Me.chkProcessar.Tag = "processar"
        Me.chkProcessar.Text = "Processar Imediatamente"
        Me.ToolTip1.SetToolTip(Me.chkProcessar, "Se DESMARCADO significa que não quer transmitir a nota para prefeitura" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e neste momento quer apenas que" & _
        " ela fique registrada em seu sistema.")
        '
        'lblTipoEmissao
        '
        Me.lblTipoEmissao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTipoEmissao.AutoSize = True
        Me.lblTipoEmissao.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblTipoEmissao.ForeColor = System.Drawing.Color.Red
        Me.lblTipoEmissao.Location = New System.Drawing.Point(120, 54)
        Me.lblTipoEmissao.Name = "lblTipoEmissao"
        Me.lblTipoEmissao.Size = New System.Drawing.Size(96, 14)
        Me.lblTipoEmissao.TabIndex = 77877
        Me.lblTipoEmissao.Text = "Emissão: 1-Normal"
        Me.ToolTip1.SetToolTip(Me.lblTipoEmissao, resources.GetString("lblTipoEmissao.ToolTip"))
        '
        'txtSerie
        '
        Me.txtSerie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSerie.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSerie.ArrowPersonalized = False
        Me.txtSerie.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Microsoft
        Me.txtSerie.BackColor = System.Drawing.Color.Snow
        Me.txtSerie.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSerie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerie.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSerie.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtSerie.Location = New System.Drawing.Point(83, 39)
        Me.txtSerie.MaxLength = 3
        Me.txtSerie.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtSerie.MEUDecimais = 2
        Me.txtSerie.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSerie.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSerie.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtSerie.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtSerie.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtSerie.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.PassaFoco = Nothing
        Me.txtSerie.Size = New System.Drawing.Size(28, 25)
        Me.txtSerie.SizeHeight = 25
        Me.txtSerie.TabIndex = 77873
        Me.txtSerie.Text = "001"
        Me.txtSerie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSerie, "Você pode alterar o valor padrão deste " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "campo, alterando o valor d" & _
        "a chave de configuração = 580" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para o valor que desejar.")
        Me.txtSerie.UF = Nothing
        Me.txtSerie.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSerie.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.DeFora
        Me.txtSerie.WaterMarkText = ""
        '
        'NsControlButton2
        '
        Me.NsControlButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Image = Global.View.Fiscal.My.Resources.Resources.minimize16Branco1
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
        Me.NsControlButton1.Image = Global.View.Fiscal.My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78130
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'SolarUIButtonRodape5
        '
        Me.SolarUIButtonRodape5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape5.AutoSize = True
        Me.SolarUIButtonRodape5.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape5.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape5.Image = CType(resources.GetObject("SolarUIButtonRodape5.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape5.Location = New System.Drawing.Point(1071, 163)
        Me.SolarUIButtonRodape5.Name = "SolarUIButtonRodape5"
        Me.SolarUIButtonRodape5.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape5.TabIndex = 78311
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape5, "Abrir Cadastro de Serviços")
    End Sub

End Class
