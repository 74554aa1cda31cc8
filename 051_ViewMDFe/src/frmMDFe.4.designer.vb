Partial Class frmMDFe
    Inherits System.Windows.Forms.Form

    'AVISO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDFe))
        Me.txtIEEmit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtIEEmit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtIEEmit.Location = New System.Drawing.Point(818, 59)
        Me.txtIEEmit.MaxLength = 888888
        Me.txtIEEmit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtIEEmit.MEUDecimais = 2
        Me.txtIEEmit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtIEEmit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtIEEmit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.[Sim]
        Me.txtIEEmit.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtIEEmit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtIEEmit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Cadastro
        Me.txtIEEmit.Name = "txtIEEmit"
        Me.txtIEEmit.PassaFoco = Nothing
        Me.txtIEEmit.Size = New System.Drawing.Size(114, 25)
        Me.txtIEEmit.SizeHeight = 25
        Me.txtIEEmit.TabIndex = 78122
        Me.ToolTip1.SetToolTip(Me.txtIEEmit, "Inscrição do Emitente")
        Me.txtIEEmit.UF = Nothing
        Me.txtIEEmit.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtIEEmit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtIEEmit.WaterMarkText = "I.E do Emitente"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(766, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 14)
        Me.Label9.TabIndex = 78121
        Me.Label9.Text = "CNPJ"
        '
        'txtCNpjEmit
        '
        Me.txtCNpjEmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCNpjEmit.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCNpjEmit.ArrowPersonalized = False
        Me.txtCNpjEmit.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroTextBox
        Me.txtCNpjEmit.BackColor = System.Drawing.SystemColors.Window
        Me.txtCNpjEmit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCNpjEmit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCNpjEmit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCNpjEmit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCNpjEmit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCNpjEmit.Location = New System.Drawing.Point(689, 59)
        Me.txtCNpjEmit.MaxLength = 888888
        Me.txtCNpjEmit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCNpjEmit.MEUDecimais = 2
        Me.txtCNpjEmit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCNpjEmit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCNpjEmit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.[Sim]
        Me.txtCNpjEmit.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCNpjEmit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCNpjEmit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Cadastro
        Me.txtCNpjEmit.Name = "txtCNpjEmit"
        Me.txtCNpjEmit.PassaFoco = Nothing
        Me.txtCNpjEmit.Size = New System.Drawing.Size(123, 25)
        Me.txtCNpjEmit.SizeHeight = 25
        Me.txtCNpjEmit.TabIndex = 78120
        Me.ToolTip1.SetToolTip(Me.txtCNpjEmit, "CNPJ do Emitente")
        Me.txtCNpjEmit.UF = Nothing
        Me.txtCNpjEmit.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCNpjEmit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtCNpjEmit.WaterMarkText = "CNPJ do Emitente"
        '
        'txtFantEmit
        '
        Me.txtFantEmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFantEmit.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFantEmit.ArrowPersonalized = False
        Me.txtFantEmit.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroTextBox
        Me.txtFantEmit.BackColor = System.Drawing.SystemColors.Window
        Me.txtFantEmit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFantEmit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFantEmit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFantEmit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFantEmit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFantEmit.Location = New System.Drawing.Point(438, 59)
        Me.txtFantEmit.MaxLength = 888888
        Me.txtFantEmit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtFantEmit.MEUDecimais = 2
        Me.txtFantEmit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFantEmit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFantEmit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.[Sim]
        Me.txtFantEmit.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFantEmit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFantEmit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Cadastro
        Me.txtFantEmit.Name = "txtFantEmit"
        Me.txtFantEmit.PassaFoco = Nothing
        Me.txtFantEmit.Size = New System.Drawing.Size(245, 25)
        Me.txtFantEmit.SizeHeight = 25
        Me.txtFantEmit.TabIndex = 78119
        Me.ToolTip1.SetToolTip(Me.txtFantEmit, "Nome Fantasia do Emitente")
        Me.txtFantEmit.UF = Nothing
        Me.txtFantEmit.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFantEmit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtFantEmit.WaterMarkText = "Nome Fantasia do Emitente"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label6.Location = New System.Drawing.Point(10, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 78118
        Me.Label6.Text = "Razão Social"
        '
        'txtRazaoEmit
        '
        Me.txtRazaoEmit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRazaoEmit.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRazaoEmit.ArrowPersonalized = False
        Me.txtRazaoEmit.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroTextBox
        Me.txtRazaoEmit.BackColor = System.Drawing.SystemColors.Window
        Me.txtRazaoEmit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRazaoEmit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRazaoEmit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRazaoEmit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRazaoEmit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRazaoEmit.Location = New System.Drawing.Point(13, 59)
        Me.txtRazaoEmit.MaxLength = 888888
        Me.txtRazaoEmit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtRazaoEmit.MEUDecimais = 2
        Me.txtRazaoEmit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRazaoEmit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRazaoEmit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.[Sim]
        Me.txtRazaoEmit.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRazaoEmit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRazaoEmit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Cadastro
        Me.txtRazaoEmit.Name = "txtRazaoEmit"
        Me.txtRazaoEmit.PassaFoco = Nothing
        Me.txtRazaoEmit.Size = New System.Drawing.Size(419, 25)
        Me.txtRazaoEmit.SizeHeight = 25
        Me.txtRazaoEmit.TabIndex = 78117
        Me.ToolTip1.SetToolTip(Me.txtRazaoEmit, "Razão Social do Emitente")
        Me.txtRazaoEmit.UF = Nothing
        Me.txtRazaoEmit.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtRazaoEmit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtRazaoEmit.WaterMarkText = "Razão Social do Emitente"
        '
        'ShapeContainer9
        '
        Me.ShapeContainer9.Location = New System.Drawing.Point(3, 25)
        Me.ShapeContainer9.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer9.Name = "ShapeContainer9"
        Me.ShapeContainer9.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape14})
        Me.ShapeContainer9.Size = New System.Drawing.Size(943, 60)
        Me.ShapeContainer9.TabIndex = 78140
        Me.ShapeContainer9.TabStop = False
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.chkDeletar)
        Me.NsGroupBox2.Controls.Add(Me.txtSerie)
        Me.NsGroupBox2.Controls.Add(Me.Label5)
        Me.NsGroupBox2.Controls.Add(Me.Label4)
        Me.NsGroupBox2.Controls.Add(Me.txtDoc)
        Me.NsGroupBox2.Controls.Add(Me.lblTipoEmissao)
        Me.NsGroupBox2.Controls.Add(Me.lblAmbiente)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(955, 3)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(256, 88)
        Me.NsGroupBox2.TabIndex = 2
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Dados do Documento"
        '
        'chkDeletar
        '
        Me.chkDeletar.Checked = True
        Me.chkDeletar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDeletar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkDeletar.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkDeletar.Location = New System.Drawing.Point(119, 33)
        Me.chkDeletar.Name = "chkDeletar"
        Me.chkDeletar.Size = New System.Drawing.Size(132, 17)
        Me.chkDeletar.TabIndex = 78118
        Me.chkDeletar.Text = "Excluir XML's"
        Me.ToolTip1.SetToolTip(Me.chkDeletar, "Deleta os arquivos das pastas de processamento.")
        '
        'txtSerie
        '
        Me.txtSerie.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSerie.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSerie.ArrowPersonalized = False
        Me.txtSerie.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroTextBox
        Me.txtSerie.BackColor = System.Drawing.Color.Snow
        Me.txtSerie.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSerie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerie.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSerie.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtSerie.Location = New System.Drawing.Point(85, 53)
        Me.txtSerie.MaxLength = 3
        Me.txtSerie.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtSerie.MEUDecimais = 2
        Me.txtSerie.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSerie.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSerie.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtSerie.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtSerie.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtSerie.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoeNumero
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.PassaFoco = Nothing
        Me.txtSerie.Size = New System.Drawing.Size(25, 25)
        Me.txtSerie.SizeHeight = 25
        Me.txtSerie.TabIndex = 78115
        Me.txtSerie.Text = "001"
        Me.txtSerie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSerie, "Você pode alterar o valor padrão deste " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "campo, alterando o valor da ch" & _
                "ave de configuração = 599" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para o valor que desejar.")
        Me.txtSerie.UF = Nothing
        Me.txtSerie.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSerie.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtSerie.WaterMarkText = ""
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(81, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 14)
        Me.Label5.TabIndex = 78117
        Me.Label5.Text = "Série"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(7, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 14)
        Me.Label4.TabIndex = 78116
        Me.Label4.Text = "Documento"
        '
        'txtDoc
        '
        Me.txtDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDoc.ArrowPersonalized = False
        Me.txtDoc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroTextBox
        Me.txtDoc.BackColor = System.Drawing.Color.Snow
        Me.txtDoc.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDoc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDoc.Location = New System.Drawing.Point(10, 53)
        Me.txtDoc.MaxLength = 9
        Me.txtDoc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtDoc.MEUDecimais = 2
        Me.txtDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDoc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDoc.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtDoc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtDoc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoeNumero
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.PassaFoco = Nothing
        Me.txtDoc.Size = New System.Drawing.Size(70, 25)
        Me.txtDoc.SizeHeight = 25
        Me.txtDoc.TabIndex = 78114
        Me.txtDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDoc, "Número do Documento")
        Me.txtDoc.UF = Nothing
        Me.txtDoc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDoc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtDoc.WaterMarkText = ""
        '
        'lblTipoEmissao
        '
        Me.lblTipoEmissao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTipoEmissao.AutoSize = True
        Me.lblTipoEmissao.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblTipoEmissao.ForeColor = System.Drawing.Color.Red
        Me.lblTipoEmissao.Location = New System.Drawing.Point(117, 64)
        Me.lblTipoEmissao.Name = "lblTipoEmissao"
        Me.lblTipoEmissao.Size = New System.Drawing.Size(96, 14)
        Me.lblTipoEmissao.TabIndex = 78112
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
        Me.lblAmbiente.Location = New System.Drawing.Point(116, 50)
        Me.lblAmbiente.Name = "lblAmbiente"
        Me.lblAmbiente.Size = New System.Drawing.Size(136, 14)
        Me.lblAmbiente.TabIndex = 78111
        Me.lblAmbiente.Text = "Ambiente:  2-Homologação"
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape11, Me.LineShape10, Me.LineShape4})
        Me.ShapeContainer4.Size = New System.Drawing.Size(1215, 657)
        Me.ShapeContainer4.TabIndex = 78159
        Me.ShapeContainer4.TabStop = False
        '
        'NsLabel9
        '
        Me.NsLabel9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel9.ForeColor = System.Drawing.Color.Navy
        Me.NsLabel9.Location = New System.Drawing.Point(7, 533)
        Me.NsLabel9.Name = "NsLabel9"
        Me.NsLabel9.Size = New System.Drawing.Size(264, 26)
        Me.NsLabel9.TabIndex = 78133
        Me.NsLabel9.Text = "Totais e Informações Adicionais"
        '
        'txtProtocolo
        '
        Me.txtProtocolo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtProtocolo.ArrowPersonalized = False
        Me.txtProtocolo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroTextBox
        Me.txtProtocolo.BackColor = System.Drawing.SystemColors.Window
        Me.txtProtocolo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtProtocolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProtocolo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProtocolo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtProtocolo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Bigger
        Me.txtProtocolo.Location = New System.Drawing.Point(556, 42)
        Me.txtProtocolo.MaxLength = 44
        Me.txtProtocolo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtProtocolo.MEUDecimais = 2
        Me.txtProtocolo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtProtocolo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtProtocolo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.[Sim]
        Me.txtProtocolo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtProtocolo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtProtocolo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoeNumero
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.PassaFoco = Nothing
        Me.txtProtocolo.Size = New System.Drawing.Size(197, 27)
        Me.txtProtocolo.SizeHeight = 25
        Me.txtProtocolo.TabIndex = 78178
        Me.txtProtocolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtProtocolo, "Protocolo de Autorização do MDF-e")
        Me.txtProtocolo.UF = Nothing
        Me.txtProtocolo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtProtocolo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtProtocolo.WaterMarkText = "Protocolo"
        '
        'txtChaveMDFe
        '
        Me.txtChaveMDFe.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtChaveMDFe.ArrowPersonalized = False
        Me.txtChaveMDFe.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroTextBox
        Me.txtChaveMDFe.BackColor = System.Drawing.SystemColors.Window
        Me.txtChaveMDFe.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtChaveMDFe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChaveMDFe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChaveMDFe.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtChaveMDFe.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Bigger
        Me.txtChaveMDFe.Location = New System.Drawing.Point(76, 42)
        Me.txtChaveMDFe.MaxLength = 44
        Me.txtChaveMDFe.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtChaveMDFe.MEUDecimais = 2
        Me.txtChaveMDFe.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtChaveMDFe.MEULostFocusColor = System.Drawing.Color.White
        Me.txtChaveMDFe.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.[Sim]
        Me.txtChaveMDFe.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtChaveMDFe.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtChaveMDFe.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoeNumero
        Me.txtChaveMDFe.Name = "txtChaveMDFe"
        Me.txtChaveMDFe.PassaFoco = Me.btnAddMD
        Me.txtChaveMDFe.Size = New System.Drawing.Size(384, 27)
        Me.txtChaveMDFe.SizeHeight = 25
        Me.txtChaveMDFe.TabIndex = 78137
        Me.txtChaveMDFe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtChaveMDFe, resources.GetString("txtChaveMDFe.ToolTip"))
        Me.txtChaveMDFe.UF = Nothing
        Me.txtChaveMDFe.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtChaveMDFe.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtChaveMDFe.WaterMarkText = "Chave do Documento Eletrônico "
        '
        'txtCNPJEmitente
        '
        Me.txtCNPJEmitente.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCNPJEmitente.ArrowPersonalized = False
        Me.txtCNPJEmitente.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MetroTextBox
        Me.txtCNPJEmitente.BackColor = System.Drawing.SystemColors.Window
        Me.txtCNPJEmitente.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCNPJEmitente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCNPJEmitente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCNPJEmitente.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCNPJEmitente.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Bigger
        Me.txtCNPJEmitente.Location = New System.Drawing.Point(815, 42)
        Me.txtCNPJEmitente.MaxLength = 888888
        Me.txtCNPJEmitente.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCNPJEmitente.MEUDecimais = 2
        Me.txtCNPJEmitente.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCNPJEmitente.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCNPJEmitente.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.[Sim]
        Me.txtCNPJEmitente.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCNPJEmitente.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCNPJEmitente.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Cadastro
        Me.txtCNPJEmitente.Name = "txtCNPJEmitente"
        Me.txtCNPJEmitente.PassaFoco = Nothing
        Me.txtCNPJEmitente.Size = New System.Drawing.Size(156, 27)
        Me.txtCNPJEmitente.SizeHeight = 25
        Me.txtCNPJEmitente.TabIndex = 78139
        Me.ToolTip1.SetToolTip(Me.txtCNPJEmitente, "CNPJ do Emitente")
        Me.txtCNPJEmitente.UF = Nothing
        Me.txtCNPJEmitente.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCNPJEmitente.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtCNPJEmitente.WaterMarkText = "CNPJ do Emitente"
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1277, 42)
        Me.SolarBarraMenu.TabIndex = 77951
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(50, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(1108, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "MDF-e Manifesto Eletrônico de Documentos Fiscais"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1220, 9)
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
        Me.NsControlButton2.TabIndex = 78133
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
        Me.NsControlButton1.TabIndex = 78132
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.MDfe32Branco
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
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 752)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1277, 28)
        Me.SolarPanel1.TabIndex = 77950
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(926, 7)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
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
        'frmMDFe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1277, 780)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.tabMDFe)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.SolarPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMDFe"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MDF-e"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.dgNaoEncerrado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRelacao.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMDFe.ResumeLayout(False)
        Me.tabDados.ResumeLayout(False)
        Me.tabDados.PerformLayout()
        Me.pnZoon.ResumeLayout(False)
        Me.pnZoon.PerformLayout()
        Me.TabEncerramento.ResumeLayout(False)
        Me.NsGroupBox5.ResumeLayout(False)
        Me.NsGroupBox4.ResumeLayout(False)
        Me.NsGroupBox4.PerformLayout()
        Me.SolarPanel3.ResumeLayout(False)
        CType(Me.dgMDFe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        Me.SolarPanel4.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.NsGroupBox3.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.gridMCarrega, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridMDescarrega, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        CType(Me.picEnderecoCobranca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox2.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
