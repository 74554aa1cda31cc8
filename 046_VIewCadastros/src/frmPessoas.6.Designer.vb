Partial Class frmPessoas
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPessoas))
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MetroLabel13.Size = New System.Drawing.Size(94, 19)
        Me.MetroLabel13.TabIndex = 77923
        Me.MetroLabel13.Text = "Naturalidade :"
        Me.MetroLabel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel11.AutoSize = True
        Me.MetroLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel11.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel11.Location = New System.Drawing.Point(948, 100)
        Me.MetroLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel11.Name = "MetroLabel11"
        Me.MetroLabel11.Size = New System.Drawing.Size(66, 19)
        Me.MetroLabel11.TabIndex = 77916
        Me.MetroLabel11.Text = "Suframa :"
        Me.MetroLabel10.AutoSize = True
        Me.MetroLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel10.Location = New System.Drawing.Point(8, 74)
        Me.MetroLabel10.Name = "MetroLabel10"
        Me.MetroLabel10.Size = New System.Drawing.Size(87, 19)
        Me.MetroLabel10.TabIndex = 77915
        Me.MetroLabel10.Text = "Documentos"
        Me.MetroLabel8.AutoSize = True
        Me.MetroLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel8.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel8.Location = New System.Drawing.Point(379, 100)
        Me.MetroLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel8.Name = "MetroLabel8"
        Me.MetroLabel8.Size = New System.Drawing.Size(40, 19)
        Me.MetroLabel8.TabIndex = 77912
        Me.MetroLabel8.Text = "R.G. :"
        Me.MetroLabel9.AutoSize = True
        Me.MetroLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel9.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel9.Location = New System.Drawing.Point(561, 100)
        Me.MetroLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel9.Name = "MetroLabel9"
        Me.MetroLabel9.Size = New System.Drawing.Size(76, 19)
        Me.MetroLabel9.TabIndex = 77913
        Me.MetroLabel9.Text = "Expedição :"
        Me.lblIE_RG.AutoSize = True
        Me.lblIE_RG.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblIE_RG.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblIE_RG.ForeColor = System.Drawing.Color.Navy
        Me.lblIE_RG.Location = New System.Drawing.Point(208, 100)
        Me.lblIE_RG.Margin = New System.Windows.Forms.Padding(3)
        Me.lblIE_RG.Name = "lblIE_RG"
        Me.lblIE_RG.Size = New System.Drawing.Size(33, 19)
        Me.lblIE_RG.TabIndex = 77902
        Me.lblIE_RG.Text = "I.E. :"
        Me.SolarLabel26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel26.AutoSize = True
        Me.SolarLabel26.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel26.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel26.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel26.Location = New System.Drawing.Point(658, 134)
        Me.SolarLabel26.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel26.Name = "SolarLabel26"
        Me.SolarLabel26.Size = New System.Drawing.Size(40, 19)
        Me.SolarLabel26.TabIndex = 78316
        Me.SolarLabel26.Text = "Pais :"
        Me.MetroLabel16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel16.AutoSize = True
        Me.MetroLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel16.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel16.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel16.Location = New System.Drawing.Point(241, 136)
        Me.MetroLabel16.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel16.Name = "MetroLabel16"
        Me.MetroLabel16.Size = New System.Drawing.Size(53, 19)
        Me.MetroLabel16.TabIndex = 77934
        Me.MetroLabel16.Text = "Home :"
        Me.MetroLabel12.AutoSize = True
        Me.MetroLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel12.Location = New System.Drawing.Point(10, 140)
        Me.MetroLabel12.Name = "MetroLabel12"
        Me.MetroLabel12.Size = New System.Drawing.Size(120, 19)
        Me.MetroLabel12.TabIndex = 77917
        Me.MetroLabel12.Text = "Endereço Principal"
        Me.MetroLabel24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel24.AutoSize = True
        Me.MetroLabel24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel24.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel24.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel24.Location = New System.Drawing.Point(658, 166)
        Me.MetroLabel24.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel24.Name = "MetroLabel24"
        Me.MetroLabel24.Size = New System.Drawing.Size(60, 19)
        Me.MetroLabel24.TabIndex = 77906
        Me.MetroLabel24.Text = "Bairro   :"
        Me.MetroLabel27.AutoSize = True
        Me.MetroLabel27.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel27.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel27.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel27.Location = New System.Drawing.Point(10, 166)
        Me.MetroLabel27.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel27.Name = "MetroLabel27"
        Me.MetroLabel27.Size = New System.Drawing.Size(72, 19)
        Me.MetroLabel27.TabIndex = 77905
        Me.MetroLabel27.Text = "Endereço :"
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel1.Location = New System.Drawing.Point(8, 100)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(42, 19)
        Me.SolarLabel1.TabIndex = 77954
        Me.SolarLabel1.Text = "Tipo :"
        Me.tabOutras.BackColor = System.Drawing.Color.White
        Me.tabOutras.Controls.Add(Me.tabControlCad)
        Me.tabOutras.Location = New System.Drawing.Point(4, 32)
        Me.tabOutras.Name = "tabOutras"
        Me.tabOutras.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOutras.Size = New System.Drawing.Size(1113, 582)
        Me.tabOutras.TabIndex = 1
        Me.tabOutras.Text = "Mais Informações"
        Me.tabControlCad.Controls.Add(Me.tabComum)
        Me.tabControlCad.Controls.Add(Me.tabCliOutros)
        Me.tabControlCad.Controls.Add(Me.tabFunOutros)
        Me.tabControlCad.Controls.Add(Me.tabFornOutros)
        Me.tabControlCad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControlCad.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabControlCad.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabControlCad.Location = New System.Drawing.Point(3, 3)
        Me.tabControlCad.Name = "tabControlCad"
        Me.tabControlCad.Padding = New System.Drawing.Point(24, 5)
        Me.tabControlCad.SelectedIndex = 0
        Me.tabControlCad.ShowToolTips = True
        Me.tabControlCad.Size = New System.Drawing.Size(1107, 576)
        Me.tabControlCad.TabIndex = 0
        Me.tabComum.BackColor = System.Drawing.Color.White
        Me.tabComum.Controls.Add(Me.MetroLabel34)
        Me.tabComum.Controls.Add(Me.txtLimite)
        Me.tabComum.Controls.Add(Me.txtCredito)
        Me.tabComum.Controls.Add(Me.SolarLabel25)
        Me.tabComum.Controls.Add(Me.SplitContainer1)
        Me.tabComum.Controls.Add(Me.txtCidRB3)
        Me.tabComum.Controls.Add(Me.MetroLabel64)
        Me.tabComum.Controls.Add(Me.txtFoneRB3)
        Me.tabComum.Controls.Add(Me.MetroLabel65)
        Me.tabComum.Controls.Add(Me.txtCCRB3)
        Me.tabComum.Controls.Add(Me.MetroLabel66)
        Me.tabComum.Controls.Add(Me.txtAgRB3)
        Me.tabComum.Controls.Add(Me.MetroLabel67)
        Me.tabComum.Controls.Add(Me.txtRB3)
        Me.tabComum.Controls.Add(Me.MetroLabel68)
        Me.tabComum.Controls.Add(Me.txtCidRB2)
        Me.tabComum.Controls.Add(Me.MetroLabel59)
        Me.tabComum.Controls.Add(Me.txtFoneRB2)
        Me.tabComum.Controls.Add(Me.MetroLabel60)
        Me.tabComum.Controls.Add(Me.txtCCRB2)
        Me.tabComum.Controls.Add(Me.MetroLabel61)
        Me.tabComum.Controls.Add(Me.txtAgRB2)
        Me.tabComum.Controls.Add(Me.MetroLabel62)
        Me.tabComum.Controls.Add(Me.txtRB2)
        Me.tabComum.Controls.Add(Me.MetroLabel63)
        Me.tabComum.Controls.Add(Me.txtCidRB1)
        Me.tabComum.Controls.Add(Me.MetroLabel58)
        Me.tabComum.Controls.Add(Me.txtFoneRB1)
        Me.tabComum.Controls.Add(Me.MetroLabel57)
        Me.tabComum.Controls.Add(Me.txtCCRB1)
        Me.tabComum.Controls.Add(Me.MetroLabel56)
        Me.tabComum.Controls.Add(Me.txtAgRB1)
        Me.tabComum.Controls.Add(Me.MetroLabel55)
        Me.tabComum.Controls.Add(Me.txtRB1)
        Me.tabComum.Controls.Add(Me.MetroLabel54)
        Me.tabComum.Controls.Add(Me.MetroLabel53)
        Me.tabComum.Controls.Add(Me.txtNConRC4)
        Me.tabComum.Controls.Add(Me.MetroLabel49)
        Me.tabComum.Controls.Add(Me.txtNConRC3)
        Me.tabComum.Controls.Add(Me.txtFoneRC4)
        Me.tabComum.Controls.Add(Me.MetroLabel45)
        Me.tabComum.Controls.Add(Me.txtRC4)
        Me.tabComum.Controls.Add(Me.MetroLabel44)
        Me.tabComum.Controls.Add(Me.MetroLabel52)
        Me.tabComum.Controls.Add(Me.txtNConRC2)
        Me.tabComum.Controls.Add(Me.MetroLabel51)
        Me.tabComum.Controls.Add(Me.txtNConRC1)
        Me.tabComum.Controls.Add(Me.MetroLabel50)
        Me.tabComum.Controls.Add(Me.MetroLabel46)
        Me.tabComum.Controls.Add(Me.txtFoneRC3)
        Me.tabComum.Controls.Add(Me.txtFoneRC2)
        Me.tabComum.Controls.Add(Me.MetroLabel47)
        Me.tabComum.Controls.Add(Me.MetroLabel36)
        Me.tabComum.Controls.Add(Me.txtFoneRC1)
        Me.tabComum.Controls.Add(Me.MetroLabel48)
        Me.tabComum.Controls.Add(Me.txtRC1)
        Me.tabComum.Controls.Add(Me.MetroLabel37)
        Me.tabComum.Controls.Add(Me.txtRC2)
        Me.tabComum.Controls.Add(Me.MetroLabel38)
        Me.tabComum.Controls.Add(Me.txtRC3)
        Me.tabComum.Controls.Add(Me.MetroLabel43)
        Me.tabComum.Location = New System.Drawing.Point(4, 32)
        Me.tabComum.Name = "tabComum"
        Me.tabComum.Padding = New System.Windows.Forms.Padding(3)
        Me.tabComum.Size = New System.Drawing.Size(1099, 540)
        Me.tabComum.TabIndex = 0
        Me.tabComum.Text = "Geral"
        Me.MetroLabel34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel34.AutoSize = True
        Me.MetroLabel34.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel34.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel34.ForeColor = System.Drawing.Color.Red
        Me.MetroLabel34.Location = New System.Drawing.Point(566, 11)
        Me.MetroLabel34.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel34.Name = "MetroLabel34"
        Me.MetroLabel34.Size = New System.Drawing.Size(121, 19)
        Me.MetroLabel34.TabIndex = 78044
        Me.MetroLabel34.Text = "Limite de Crédito :"
        Me.txtLimite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLimite.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtLimite.ArrowPersonalized = False
        Me.txtLimite.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtLimite.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLimite.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLimite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLimite.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLimite.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtLimite.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtLimite.ForeColor = System.Drawing.Color.White
        Me.txtLimite.Location = New System.Drawing.Point(693, 3)
        Me.txtLimite.MaxLength = 7
        Me.txtLimite.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SO_NUMEROS_COM_PONTO_VERGULA
        Me.txtLimite.MEUDecimais = CType(2, Byte)
        Me.txtLimite.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtLimite.MEULostFocusColor = System.Drawing.Color.White
        Me.txtLimite.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtLimite.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtLimite.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtLimite.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Monetario
        Me.txtLimite.Name = "txtLimite"
        Me.txtLimite.PassaFoco = Nothing
        Me.txtLimite.Size = New System.Drawing.Size(156, 34)
        Me.txtLimite.SizeHeight = 25
        Me.txtLimite.TabIndex = 78043
        Me.txtLimite.Text = "0,00"
        Me.txtLimite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLimite.UF = Nothing
        Me.txtLimite.WaterMarkColor = System.Drawing.Color.Black
        Me.txtLimite.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtLimite.WaterMarkText = "Opcional"
        Me.SolarLabel25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel25.AutoSize = True
        Me.SolarLabel25.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel25.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel25.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel25.Location = New System.Drawing.Point(861, 11)
        Me.SolarLabel25.Name = "SolarLabel25"
        Me.SolarLabel25.Size = New System.Drawing.Size(61, 19)
        Me.SolarLabel25.TabIndex = 78041
        Me.SolarLabel25.Text = "Crédito :"
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(6, 295)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Panel1.Controls.Add(Me.NsGroupBox3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.NsGroupBox4)
        Me.SplitContainer1.Size = New System.Drawing.Size(1090, 239)
        Me.SplitContainer1.SplitterDistance = 532
        Me.SplitContainer1.TabIndex = 78040
        Me.NsGroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox3.Controls.Add(Me.cboNR_CAMPO)
        Me.NsGroupBox3.Controls.Add(Me.lblMensagemAlteracao)
        Me.NsGroupBox3.Controls.Add(Me.dgAlteracao)
        Me.NsGroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(532, 239)
        Me.NsGroupBox3.TabIndex = 78039
        Me.NsGroupBox3.TabStop = False
        Me.NsGroupBox3.Text = "Alterações Relação de Alterações no Cadastro da Pessoa"
        Me.cboNR_CAMPO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboNR_CAMPO.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboNR_CAMPO.ArrowPersonalized = False
        Me.cboNR_CAMPO.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Default
        Me.cboNR_CAMPO.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboNR_CAMPO.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboNR_CAMPO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNR_CAMPO.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboNR_CAMPO.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboNR_CAMPO.FormattingEnabled = True
        Me.cboNR_CAMPO.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboNR_CAMPO.ItemHeight = 17
        Me.cboNR_CAMPO.Items.AddRange(New Object() {"", "02-Código de identificação do participante no arquivo.", "03-Nome pessoal ou empresarial do participante.", "04-Código do país do participante, conforme a tabela indicada no item 3.2.1.", "05-CNPJ do participante.", "06-CPF do participante.", "08-Código do Município", "09-Número de inscrição do participante na Suframa.", "10-Logradouro e endereço do imóvel.", "11-Número do imóvel.", "12-Dados complementares do endereço.", "13-Bairro em que o imóvel está situado.", "99-Alteração do Crédito disponível na Empresa"})
        Me.cboNR_CAMPO.Location = New System.Drawing.Point(232, 31)
        Me.cboNR_CAMPO.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Esquerda
        Me.cboNR_CAMPO.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboNR_CAMPO.MEULostFocusColor = System.Drawing.Color.White
        Me.cboNR_CAMPO.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboNR_CAMPO.MEUWatermark = "Opcional"
        Me.cboNR_CAMPO.Name = "cboNR_CAMPO"
        Me.cboNR_CAMPO.PassaFoco = Me.btnAddAnexo
        Me.cboNR_CAMPO.Size = New System.Drawing.Size(294, 25)
        Me.cboNR_CAMPO.SizeHeight = 25
        Me.cboNR_CAMPO.TabIndex = 78102
        Me.cboNR_CAMPO.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboNR_CAMPO.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nao
        Me.cboNR_CAMPO.WaterMarkText = "Opcional"
        Me.btnAddAnexo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddAnexo.AutoSize = True
        Me.btnAddAnexo.BackColor = System.Drawing.Color.LightGray
        Me.btnAddAnexo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddAnexo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddAnexo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnAddAnexo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnAddAnexo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddAnexo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAnexo.ForeColor = System.Drawing.Color.Black
        Me.btnAddAnexo.Image = My.Resources.Resources.add_to_queue_button_16
        Me.btnAddAnexo.Location = New System.Drawing.Point(524, 28)
        Me.btnAddAnexo.Name = "btnAddAnexo"
        Me.btnAddAnexo.Size = New System.Drawing.Size(24, 25)
        Me.btnAddAnexo.TabIndex = 78098
        Me.btnAddAnexo.UseVisualStyleBackColor = False
        Me.lblMensagemAlteracao.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemAlteracao.BackColor = System.Drawing.Color.White
        Me.lblMensagemAlteracao.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemAlteracao.FlatAppearance.BorderSize = 0
        Me.lblMensagemAlteracao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemAlteracao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemAlteracao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemAlteracao.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemAlteracao.Image = CType(resources.GetObject("lblMensagemAlteracao.Image"), System.Drawing.Image)
        Me.lblMensagemAlteracao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMensagemAlteracao.Location = New System.Drawing.Point(49, 98)
        Me.lblMensagemAlteracao.Name = "lblMensagemAlteracao"
        Me.lblMensagemAlteracao.Size = New System.Drawing.Size(452, 138)
        Me.lblMensagemAlteracao.TabIndex = 78101
        Me.lblMensagemAlteracao.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemAlteracao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMensagemAlteracao.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lblMensagemAlteracao.UseVisualStyleBackColor = False
        Me.lblMensagemAlteracao.Visible = False
        Me.dgAlteracao.AllowUserToAddRows = False
        Me.dgAlteracao.AllowUserToDeleteRows = False
        Me.dgAlteracao.AllowUserToResizeRows = False
        Me.dgAlteracao.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAlteracao.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgAlteracao.BackgroundColor = System.Drawing.Color.White
        Me.dgAlteracao.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgAlteracao.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgAlteracao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.dgAlteracao.ColumnHeadersHeight = 31
        Me.dgAlteracao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DT_ALT, Me.NR_CAMPO, Me.CONT_ANT, Me.CUsuario, Me.NUsuario, Me.InformouSped})
        Me.dgAlteracao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgAlteracao.EnableHeadersVisualStyles = False
        Me.dgAlteracao.GridColor = System.Drawing.Color.White
        Me.dgAlteracao.Location = New System.Drawing.Point(3, 62)
        Me.dgAlteracao.MultiSelect = False
        Me.dgAlteracao.Name = "dgAlteracao"
        Me.dgAlteracao.ReadOnly = True
        Me.dgAlteracao.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgAlteracao.RowHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.dgAlteracao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgAlteracao.Size = New System.Drawing.Size(526, 174)
        Me.dgAlteracao.TabIndex = 78100
        Me.DT_ALT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DT_ALT.DataPropertyName = "DT_ALT"
        DataGridViewCellStyle33.Format = "d"
        DataGridViewCellStyle33.NullValue = Nothing
        Me.DT_ALT.DefaultCellStyle = DataGridViewCellStyle33
        Me.DT_ALT.HeaderText = "Alteração"
        Me.DT_ALT.Name = "DT_ALT"
        Me.DT_ALT.ReadOnly = True
        Me.DT_ALT.Width = 90
        Me.NR_CAMPO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NR_CAMPO.DataPropertyName = "NR_CAMPO"
        Me.NR_CAMPO.HeaderText = "Campo"
        Me.NR_CAMPO.Name = "NR_CAMPO"
        Me.NR_CAMPO.ReadOnly = True
        Me.NR_CAMPO.Visible = False
        Me.NR_CAMPO.Width = 70
        Me.CONT_ANT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CONT_ANT.DataPropertyName = "CONT_ANT"
        Me.CONT_ANT.HeaderText = "Conteúdo Anterior"
        Me.CONT_ANT.Name = "CONT_ANT"
        Me.CONT_ANT.ReadOnly = True
        Me.CUsuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CUsuario.DataPropertyName = "CUsuario"
        Me.CUsuario.HeaderText = "Código"
        Me.CUsuario.Name = "CUsuario"
        Me.CUsuario.ReadOnly = True
        Me.CUsuario.Visible = False
        Me.CUsuario.Width = 80
        Me.NUsuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NUsuario.DataPropertyName = "NUsuario"
        Me.NUsuario.HeaderText = "Quem Alterou"
        Me.NUsuario.Name = "NUsuario"
        Me.NUsuario.ReadOnly = True
        Me.NUsuario.Width = 130
        Me.InformouSped.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.InformouSped.HeaderText = "Sped"
        Me.InformouSped.Name = "InformouSped"
        Me.InformouSped.ReadOnly = True
        Me.InformouSped.ToolTipText = "Informado no Sped"
        Me.InformouSped.Visible = False
        Me.InformouSped.Width = 90
        Me.NsGroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox4.Controls.Add(Me.SolarLabel21)
        Me.NsGroupBox4.Controls.Add(Me.txtDocAnexo)
        Me.NsGroupBox4.Controls.Add(Me.SolarLabel18)
        Me.NsGroupBox4.Controls.Add(Me.lblMensagemAnexos)
        Me.NsGroupBox4.Controls.Add(Me.btnAddAnexo)
        Me.NsGroupBox4.Controls.Add(Me.dgAnexos)
        Me.NsGroupBox4.Controls.Add(Me.cboTipoAnexo)
        Me.NsGroupBox4.Controls.Add(Me.SolarLabel19)
        Me.NsGroupBox4.Controls.Add(Me.SolarLabel20)
        Me.NsGroupBox4.Controls.Add(Me.txtOrigemAnexo)
        Me.NsGroupBox4.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.NsGroupBox4.Name = "NsGroupBox4"
        Me.NsGroupBox4.Size = New System.Drawing.Size(554, 239)
        Me.NsGroupBox4.TabIndex = 78040
        Me.NsGroupBox4.TabStop = False
        Me.NsGroupBox4.Text = "Digitalização Relação de Documentos Digitalizados do Cadastro"
        Me.SolarLabel21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel21.AutoSize = True
        Me.SolarLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel21.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel21.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel21.Location = New System.Drawing.Point(254, 29)
        Me.SolarLabel21.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel21.Name = "SolarLabel21"
        Me.SolarLabel21.Size = New System.Drawing.Size(88, 19)
        Me.SolarLabel21.TabIndex = 78102
        Me.SolarLabel21.Text = "Documento :"
        Me.txtDocAnexo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocAnexo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDocAnexo.ArrowPersonalized = False
        Me.txtDocAnexo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtDocAnexo.BackColor = System.Drawing.SystemColors.Window
        Me.txtDocAnexo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDocAnexo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDocAnexo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocAnexo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDocAnexo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDocAnexo.Location = New System.Drawing.Point(348, 28)
        Me.txtDocAnexo.MaxLength = 30
        Me.txtDocAnexo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SO_NUMEROS_COM_PONTO_VERGULA
        Me.txtDocAnexo.MEUDecimais = CType(2, Byte)
        Me.txtDocAnexo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDocAnexo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDocAnexo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtDocAnexo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDocAnexo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtDocAnexo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Codigo_Produto
        Me.txtDocAnexo.Name = "txtDocAnexo"
        Me.txtDocAnexo.PassaFoco = Me.cboTipoAnexo
        Me.txtDocAnexo.Size = New System.Drawing.Size(169, 25)
        Me.txtDocAnexo.SizeHeight = 25
        Me.txtDocAnexo.TabIndex = 78101
        Me.txtDocAnexo.UF = Nothing
        Me.txtDocAnexo.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDocAnexo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtDocAnexo.WaterMarkText = ""
        Me.cboTipoAnexo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTipoAnexo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipoAnexo.ArrowPersonalized = False
        Me.cboTipoAnexo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Default
        Me.cboTipoAnexo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipoAnexo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipoAnexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoAnexo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipoAnexo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipoAnexo.FormattingEnabled = True
        Me.cboTipoAnexo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipoAnexo.ItemHeight = 17
        Me.cboTipoAnexo.Items.AddRange(New Object() {"RG", "CPF", "CNPJ", "CONTRATO", "RESIDENCIA", "OUTROS"})
        Me.cboTipoAnexo.Location = New System.Drawing.Point(254, 56)
        Me.cboTipoAnexo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Esquerda
        Me.cboTipoAnexo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipoAnexo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipoAnexo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboTipoAnexo.MEUWatermark = "Opcional"
        Me.cboTipoAnexo.Name = "cboTipoAnexo"
        Me.cboTipoAnexo.PassaFoco = Me.btnAddAnexo
        Me.cboTipoAnexo.Size = New System.Drawing.Size(294, 25)
        Me.cboTipoAnexo.SizeHeight = 25
        Me.cboTipoAnexo.TabIndex = 78096
        Me.cboTipoAnexo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipoAnexo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nao
        Me.cboTipoAnexo.WaterMarkText = "Opcional"
        Me.SolarLabel18.AutoSize = True
        Me.SolarLabel18.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel18.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel18.Location = New System.Drawing.Point(588, 14)
        Me.SolarLabel18.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel18.Name = "SolarLabel18"
        Me.SolarLabel18.Size = New System.Drawing.Size(17, 19)
        Me.SolarLabel18.TabIndex = 78100
        Me.SolarLabel18.Text = "0"
        Me.SolarLabel18.Visible = False
        Me.lblMensagemAnexos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemAnexos.BackColor = System.Drawing.Color.White
        Me.lblMensagemAnexos.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemAnexos.FlatAppearance.BorderSize = 0
        Me.lblMensagemAnexos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemAnexos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemAnexos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemAnexos.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemAnexos.Image = CType(resources.GetObject("lblMensagemAnexos.Image"), System.Drawing.Image)
        Me.lblMensagemAnexos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMensagemAnexos.Location = New System.Drawing.Point(43, 127)
        Me.lblMensagemAnexos.Name = "lblMensagemAnexos"
        Me.lblMensagemAnexos.Size = New System.Drawing.Size(474, 106)
        Me.lblMensagemAnexos.TabIndex = 78099
        Me.lblMensagemAnexos.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemAnexos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMensagemAnexos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lblMensagemAnexos.UseVisualStyleBackColor = False
        Me.lblMensagemAnexos.Visible = False
        Me.dgAnexos.AllowUserToAddRows = False
        Me.dgAnexos.AllowUserToDeleteRows = False
        Me.dgAnexos.AllowUserToResizeRows = False
        Me.dgAnexos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAnexos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgAnexos.BackgroundColor = System.Drawing.Color.White
        Me.dgAnexos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgAnexos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgAnexos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.dgAnexos.ColumnHeadersHeight = 31
        Me.dgAnexos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoAnexo, Me.Doc, Me.Caminho, Me.DataGridViewImageColumn2, Me.Origem})
        Me.dgAnexos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgAnexos.EnableHeadersVisualStyles = False
        Me.dgAnexos.GridColor = System.Drawing.Color.White
        Me.dgAnexos.Location = New System.Drawing.Point(3, 87)
        Me.dgAnexos.MultiSelect = False
        Me.dgAnexos.Name = "dgAnexos"
        Me.dgAnexos.ReadOnly = True
        Me.dgAnexos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgAnexos.RowHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.dgAnexos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgAnexos.Size = New System.Drawing.Size(548, 149)
        Me.dgAnexos.TabIndex = 78097
        Me.TipoAnexo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TipoAnexo.DataPropertyName = "TipoAnexo"
        Me.TipoAnexo.HeaderText = "Tipo"
        Me.TipoAnexo.Name = "TipoAnexo"
        Me.TipoAnexo.ReadOnly = True
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Documento"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        Me.Caminho.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Caminho.DataPropertyName = "Caminho"
        Me.Caminho.HeaderText = "Caminho"
        Me.Caminho.Name = "Caminho"
        Me.Caminho.ReadOnly = True
        Me.DataGridViewImageColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn2.DataPropertyName = "deletarEmail"
        Me.DataGridViewImageColumn2.HeaderText = "#"
        Me.DataGridViewImageColumn2.Image = My.Resources.Resources.lixeira16Preto
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.Width = 40
        Me.Origem.DataPropertyName = "Origem"
        Me.Origem.HeaderText = "Origem"
        Me.Origem.Name = "Origem"
        Me.Origem.ReadOnly = True
        Me.Origem.Visible = False
        Me.Origem.Width = 85
        Me.SolarLabel19.AutoSize = True
        Me.SolarLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel19.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel19.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel19.Location = New System.Drawing.Point(206, 60)
        Me.SolarLabel19.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel19.Name = "SolarLabel19"
        Me.SolarLabel19.Size = New System.Drawing.Size(42, 19)
        Me.SolarLabel19.TabIndex = 78095
        Me.SolarLabel19.Text = "Tipo :"
        Me.SolarLabel20.AutoSize = True
        Me.SolarLabel20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel20.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel20.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel20.Location = New System.Drawing.Point(7, 60)
        Me.SolarLabel20.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel20.Name = "SolarLabel20"
        Me.SolarLabel20.Size = New System.Drawing.Size(62, 19)
        Me.SolarLabel20.TabIndex = 78094
        Me.SolarLabel20.Text = "Origem :"
        Me.txtOrigemAnexo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOrigemAnexo.ArrowPersonalized = False
        Me.txtOrigemAnexo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtOrigemAnexo.BackColor = System.Drawing.SystemColors.Window
        Me.txtOrigemAnexo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOrigemAnexo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrigemAnexo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOrigemAnexo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOrigemAnexo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtOrigemAnexo.Location = New System.Drawing.Point(75, 56)
        Me.txtOrigemAnexo.MaxLength = 50
        Me.txtOrigemAnexo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtOrigemAnexo.MEUDecimais = CType(2, Byte)
        Me.txtOrigemAnexo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOrigemAnexo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOrigemAnexo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtOrigemAnexo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtOrigemAnexo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtOrigemAnexo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Codigo_Produto
        Me.txtOrigemAnexo.Name = "txtOrigemAnexo"
        Me.txtOrigemAnexo.PassaFoco = Me.txtDocAnexo
        Me.txtOrigemAnexo.Size = New System.Drawing.Size(125, 25)
        Me.txtOrigemAnexo.SizeHeight = 25
        Me.txtOrigemAnexo.TabIndex = 78093
        Me.txtOrigemAnexo.UF = Nothing
        Me.txtOrigemAnexo.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtOrigemAnexo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtOrigemAnexo.WaterMarkText = ""
        Me.txtCidRB3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCidRB3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCidRB3.ArrowPersonalized = False
        Me.txtCidRB3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtCidRB3.BackColor = System.Drawing.SystemColors.Window
        Me.txtCidRB3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCidRB3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCidRB3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCidRB3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCidRB3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCidRB3.Location = New System.Drawing.Point(786, 264)
        Me.txtCidRB3.MaxLength = 88888
        Me.txtCidRB3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SO_NUMEROS_COM_PONTO_VERGULA
        Me.txtCidRB3.MEUDecimais = CType(2, Byte)
        Me.txtCidRB3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCidRB3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCidRB3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtCidRB3.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCidRB3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtCidRB3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Codigo_Produto
        Me.txtCidRB3.Name = "txtCidRB3"
        Me.txtCidRB3.PassaFoco = Nothing
        Me.txtCidRB3.Size = New System.Drawing.Size(290, 25)
        Me.txtCidRB3.SizeHeight = 25
        Me.txtCidRB3.TabIndex = 77948
        Me.txtCidRB3.UF = Nothing
        Me.txtCidRB3.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCidRB3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtCidRB3.WaterMarkText = "Opcional"
        Me.MetroLabel64.AutoSize = True
        Me.MetroLabel64.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel64.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel64.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel64.Location = New System.Drawing.Point(719, 267)
        Me.MetroLabel64.Name = "MetroLabel64"
        Me.MetroLabel64.Size = New System.Drawing.Size(70, 19)
        Me.MetroLabel64.TabIndex = 77976
        Me.MetroLabel64.Text = "Cidade 3 :"
        Me.txtFoneRB3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFoneRB3.ArrowPersonalized = False
        Me.txtFoneRB3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtFoneRB3.BackColor = System.Drawing.SystemColors.Window
        Me.txtFoneRB3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFoneRB3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFoneRB3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFoneRB3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFoneRB3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFoneRB3.Location = New System.Drawing.Point(612, 264)
        Me.txtFoneRB3.MaxLength = 88888
        Me.txtFoneRB3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SO_NUMEROS_COM_PONTO_VERGULA
        Me.txtFoneRB3.MEUDecimais = CType(2, Byte)
        Me.txtFoneRB3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFoneRB3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFoneRB3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtFoneRB3.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFoneRB3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtFoneRB3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Codigo_Produto
        Me.txtFoneRB3.Name = "txtFoneRB3"
        Me.txtFoneRB3.PassaFoco = Me.txtCidRB3
        Me.txtFoneRB3.Size = New System.Drawing.Size(101, 25)
        Me.txtFoneRB3.SizeHeight = 25
        Me.txtFoneRB3.TabIndex = 77947
        Me.txtFoneRB3.UF = Nothing
        Me.txtFoneRB3.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFoneRB3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtFoneRB3.WaterMarkText = "Opcional"
        Me.MetroLabel65.AutoSize = True
        Me.MetroLabel65.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel65.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel65.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel65.Location = New System.Drawing.Point(552, 267)
    End Sub

End Class
