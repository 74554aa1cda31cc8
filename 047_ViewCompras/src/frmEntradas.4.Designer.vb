Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradas))
        Me.TabDados.Controls.Add(Me.txtvOutro)
        Me.TabDados.Controls.Add(Me.Label35)
        Me.TabDados.Controls.Add(Me.txtvFrete)
        Me.TabDados.Controls.Add(Me.Label30)
        Me.TabDados.Controls.Add(Me.txtvDesc)
        Me.TabDados.Controls.Add(Me.Label29)
        Me.TabDados.Controls.Add(Me.txtvUnCOM)
        Me.TabDados.Controls.Add(Me.Label28)
        Me.TabDados.Controls.Add(Me.txtQuant)
        Me.TabDados.Controls.Add(Me.txtUN2)
        Me.TabDados.Controls.Add(Me.txtQEmb)
        Me.TabDados.Controls.Add(Me.Label27)
        Me.TabDados.Controls.Add(Me.txtNProd)
        Me.TabDados.Controls.Add(Me.Label25)
        Me.TabDados.Controls.Add(Me.txtRef)
        Me.TabDados.Controls.Add(Me.Label26)
        Me.TabDados.Controls.Add(Me.txtCProd)
        Me.TabDados.Controls.Add(Me.txtTprod)
        Me.TabDados.Controls.Add(Me.Label21)
        Me.TabDados.Controls.Add(Me.Label20)
        Me.TabDados.Controls.Add(Me.txtCClifor)
        Me.TabDados.Controls.Add(Me.Label17)
        Me.TabDados.Controls.Add(Me.cboCOi)
        Me.TabDados.Controls.Add(Me.Label16)
        Me.TabDados.Controls.Add(Me.cboTipo)
        Me.TabDados.Controls.Add(Me.Label15)
        Me.TabDados.Controls.Add(Me.Label14)
        Me.TabDados.Controls.Add(Me.Label13)
        Me.TabDados.Controls.Add(Me.txtSerie)
        Me.TabDados.Controls.Add(Me.Label12)
        Me.TabDados.Controls.Add(Me.txtDoc)
        Me.TabDados.Controls.Add(Me.Label11)
        Me.TabDados.Controls.Add(Me.Label10)
        Me.TabDados.Controls.Add(Me.ShapeContainer3)
        Me.TabDados.Controls.Add(Me.dgvProdutos)
        Me.TabDados.Controls.Add(Me.picInfoCliente)
        Me.TabDados.Controls.Add(Me.picInfoCoi)
        Me.TabDados.Controls.Add(Me.Button1)
        Me.TabDados.Controls.Add(Me.SolarUIButtonRodape6)
        Me.TabDados.Controls.Add(Me.btnAddGuiaST)
        Me.TabDados.Controls.Add(Me.SolarLabel66)
        Me.TabDados.Controls.Add(Me.SolarLabel64)
        Me.TabDados.Controls.Add(Me.SolarLabel1)
        Me.TabDados.Controls.Add(Me.SolarLabel30)
        Me.TabDados.Controls.Add(Me.dtEmis)
        Me.TabDados.Controls.Add(Me.dtMov)
        Me.TabDados.Controls.Add(Me.SolarUIButtonRodape2)
        Me.TabDados.Controls.Add(Me.SolarUIButtonRodape4)
        Me.TabDados.Controls.Add(Me.SolarUIButtonRodape1)
        Me.TabDados.Controls.Add(Me.SolarUIButtonRodape5)
        Me.TabDados.Controls.Add(Me.SolarUIButtonRodape3)
        Me.TabDados.ImageIndex = 1
        Me.TabDados.Location = New System.Drawing.Point(4, 39)
        Me.TabDados.Name = "TabDados"
        Me.TabDados.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDados.Size = New System.Drawing.Size(1003, 607)
        Me.TabDados.TabIndex = 1
        Me.TabDados.Text = "Dados da Nota"
        Me.TabDados.UseVisualStyleBackColor = True
        '
        'btnAttChave
        '
        Me.btnAttChave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAttChave.AutoSize = True
        Me.btnAttChave.BackColor = System.Drawing.Color.Yellow
        Me.btnAttChave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAttChave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAttChave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnAttChave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnAttChave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAttChave.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttChave.ForeColor = System.Drawing.Color.Black
        Me.btnAttChave.Image = CType(resources.GetObject("btnAttChave.Image"), System.Drawing.Image)
        Me.btnAttChave.Location = New System.Drawing.Point(543, 229)
        Me.btnAttChave.Name = "btnAttChave"
        Me.btnAttChave.Size = New System.Drawing.Size(25, 25)
        Me.btnAttChave.TabIndex = 111129
        Me.ToolTip1.SetToolTip(Me.btnAttChave, "Se estiver em modo de Edição." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ao clicar neste campo estará" & _
                " atualizando os seguintes dados de sua nota." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Data de Emissão" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Data de " & _
                "Movimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dados de Guia de DAR ST" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e Chave de Nota Fiscal.")
        Me.btnAttChave.UseVisualStyleBackColor = False
        '
        'txtChaveEditar
        '
        Me.txtChaveEditar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChaveEditar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtChaveEditar.ArrowPersonalized = False
        Me.txtChaveEditar.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtChaveEditar.BackColor = System.Drawing.Color.Yellow
        Me.txtChaveEditar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtChaveEditar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChaveEditar.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChaveEditar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtChaveEditar.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtChaveEditar.ForeColor = System.Drawing.Color.Red
        Me.txtChaveEditar.Location = New System.Drawing.Point(377, 229)
        Me.txtChaveEditar.MaxLength = 44
        Me.txtChaveEditar.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUSoLetrasMaiusculas
        Me.txtChaveEditar.MEUDecimais = 2
        Me.txtChaveEditar.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtChaveEditar.MEULostFocusColor = System.Drawing.Color.White
        Me.txtChaveEditar.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtChaveEditar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtChaveEditar.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUNão
        Me.txtChaveEditar.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUChaveNFe_CTe
        Me.txtChaveEditar.Name = "txtChaveEditar"
        Me.txtChaveEditar.PassaFoco = Nothing
        Me.txtChaveEditar.Size = New System.Drawing.Size(164, 25)
        Me.txtChaveEditar.SizeHeight = 25
        Me.txtChaveEditar.TabIndex = 111127
        Me.txtChaveEditar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtChaveEditar.UF = Nothing
        Me.txtChaveEditar.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtChaveEditar.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MEUOPCIONAL
        Me.txtChaveEditar.WaterMarkText = "Chave de NF-e ou CT-e"
        '
        'Label93
        '
        Me.Label93.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label93.BackColor = System.Drawing.Color.Red
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.White
        Me.Label93.Location = New System.Drawing.Point(377, 210)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(191, 16)
        Me.Label93.TabIndex = 111128
        Me.Label93.Text = "Chave documento Fiscal"
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.Red
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label92.Location = New System.Drawing.Point(23, 229)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(4, 25)
        Me.Label92.TabIndex = 111126
        '
        'txtGuiaGNRE
        '
        Me.txtGuiaGNRE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtGuiaGNRE.FormattingEnabled = True
        Me.txtGuiaGNRE.Location = New System.Drawing.Point(30, 229)
        Me.txtGuiaGNRE.Name = "txtGuiaGNRE"
        Me.txtGuiaGNRE.Size = New System.Drawing.Size(272, 28)
        Me.txtGuiaGNRE.TabIndex = 111125
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label64)
        Me.GroupBox1.Controls.Add(Me.cbtTpGNRE)
        Me.GroupBox1.Controls.Add(Me.Label63)
        Me.GroupBox1.Controls.Add(Me.cboUFGNRE)
        Me.GroupBox1.Controls.Add(Me.Label61)
        Me.GroupBox1.Controls.Add(Me.dtPagGNRE)
        Me.GroupBox1.Controls.Add(Me.dtVenciGNRE)
        Me.GroupBox1.Controls.Add(Me.Label62)
        Me.GroupBox1.Location = New System.Drawing.Point(699, 429)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox1.TabIndex = 111121
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Visible = False
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.SteelBlue
        Me.Label64.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label64.ForeColor = System.Drawing.Color.White
        Me.Label64.Location = New System.Drawing.Point(91, 29)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(81, 14)
        Me.Label64.TabIndex = 78407
        Me.Label64.Text = "Tipo"
        '
        'cbtTpGNRE
        '
        Me.cbtTpGNRE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbtTpGNRE.ArrowPersonalized = False
        Me.cbtTpGNRE.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.MEUCaixaSeta
        Me.cbtTpGNRE.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbtTpGNRE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbtTpGNRE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbtTpGNRE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cbtTpGNRE.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cbtTpGNRE.FormattingEnabled = True
        Me.cbtTpGNRE.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbtTpGNRE.ItemHeight = 17
        Me.cbtTpGNRE.Items.AddRange(New Object() {"", "GNRE", "Outros"})
        Me.cbtTpGNRE.Location = New System.Drawing.Point(91, 47)
        Me.cbtTpGNRE.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.MEUDigitavel
        Me.cbtTpGNRE.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbtTpGNRE.MEULostFocusColor = System.Drawing.Color.White
        Me.cbtTpGNRE.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cbtTpGNRE.MEUWatermark = "Opcional"
        Me.cbtTpGNRE.Name = "cbtTpGNRE"
        Me.cbtTpGNRE.PassaFoco = Me.txtNCM
        Me.cbtTpGNRE.Size = New System.Drawing.Size(81, 25)
        Me.cbtTpGNRE.SizeHeight = 25
        Me.cbtTpGNRE.TabIndex = 78405
        Me.ToolTip1.SetToolTip(Me.cbtTpGNRE, "UF que se Beneficiará com o Recolhimento")
        Me.cbtTpGNRE.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbtTpGNRE.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.MEUOPCIONAL
        Me.cbtTpGNRE.WaterMarkText = "Opcional"
        '
        'txtNCM
        '
        Me.txtNCM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNCM.ArrowColor = System.Drawing.Color.Yellow
        Me.txtNCM.ArrowPersonalized = False
        Me.txtNCM.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtNCM.BackColor = System.Drawing.SystemColors.Window
        Me.txtNCM.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNCM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNCM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNCM.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNCM.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNCM.Location = New System.Drawing.Point(734, 228)
        Me.txtNCM.MaxLength = 888888
        Me.txtNCM.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUSoLetrasMaiusculas
        Me.txtNCM.MEUDecimais = 2
        Me.txtNCM.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNCM.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNCM.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtNCM.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtNCM.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUSim
        Me.txtNCM.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUNumeros
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.PassaFoco = Me.txtCest
        Me.txtNCM.Size = New System.Drawing.Size(77, 25)
        Me.txtNCM.SizeHeight = 25
        Me.txtNCM.TabIndex = 32
        Me.txtNCM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNCM, "NCM do Produto")
        Me.txtNCM.UF = Nothing
        Me.txtNCM.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNCM.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MEUOPCIONAL
        Me.txtNCM.WaterMarkText = "NCM"
        '
        'txtCest
        '
        Me.txtCest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCest.ArrowColor = System.Drawing.Color.Yellow
        Me.txtCest.ArrowPersonalized = False
        Me.txtCest.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtCest.BackColor = System.Drawing.SystemColors.Window
        Me.txtCest.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCest.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCest.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCest.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCest.Location = New System.Drawing.Point(815, 228)
        Me.txtCest.MaxLength = 888888
        Me.txtCest.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUDigitavel
        Me.txtCest.MEUDecimais = 2
        Me.txtCest.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCest.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCest.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtCest.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCest.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUSim
        Me.txtCest.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUNumeros
        Me.txtCest.Name = "txtCest"
        Me.txtCest.PassaFoco = Me.Button1
        Me.txtCest.Size = New System.Drawing.Size(77, 25)
        Me.txtCest.SizeHeight = 25
        Me.txtCest.TabIndex = 33
        Me.txtCest.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCest, "NCM do Produto")
        Me.txtCest.UF = Nothing
        Me.txtCest.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCest.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MEUOPCIONAL
        Me.txtCest.WaterMarkText = "CEST"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button1.Location = New System.Drawing.Point(898, 210)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(97, 46)
        Me.Button1.TabIndex = 34
        Me.Button1.Text = "F12"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Clique Aqui para Adicionar o produto em sua relação " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de Produtos da Nota Fiscal" & _
                " F10")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.SteelBlue
        Me.Label63.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label63.ForeColor = System.Drawing.Color.White
        Me.Label63.Location = New System.Drawing.Point(28, 29)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(55, 14)
        Me.Label63.TabIndex = 78406
        Me.Label63.Text = "UF"
        '
        'cboUFGNRE
        '
        Me.cboUFGNRE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboUFGNRE.ArrowPersonalized = False
        Me.cboUFGNRE.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.MEUCaixaSeta
        Me.cboUFGNRE.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboUFGNRE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboUFGNRE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUFGNRE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboUFGNRE.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboUFGNRE.FormattingEnabled = True
        Me.cboUFGNRE.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboUFGNRE.ItemHeight = 17
        Me.cboUFGNRE.Items.AddRange(New Object() {" ", "AC", "AL", "AP", "AM", "BA", "CE", "DF", "ES", "GO", "MA", "MT", "MS", "MG", "PA", "PB", "PR", "PE", "PI", "RJ", "RN", "RS", "RO", "RR", "SC", "SP", "SE", "TO"})
        Me.cboUFGNRE.Location = New System.Drawing.Point(28, 47)
        Me.cboUFGNRE.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.MEUDigitavel
        Me.cboUFGNRE.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboUFGNRE.MEULostFocusColor = System.Drawing.Color.White
        Me.cboUFGNRE.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboUFGNRE.MEUWatermark = "Opcional"
        Me.cboUFGNRE.Name = "cboUFGNRE"
        Me.cboUFGNRE.PassaFoco = Me.cboUFGNRE
        Me.cboUFGNRE.Size = New System.Drawing.Size(55, 25)
        Me.cboUFGNRE.SizeHeight = 25
        Me.cboUFGNRE.TabIndex = 78404
        Me.ToolTip1.SetToolTip(Me.cboUFGNRE, "UF que se Beneficiará com o Recolhimento")
        Me.cboUFGNRE.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboUFGNRE.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.MEUOPCIONAL
        Me.cboUFGNRE.WaterMarkText = "Opcional"
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.SteelBlue
        Me.Label61.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Location = New System.Drawing.Point(47, 43)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(106, 14)
        Me.Label61.TabIndex = 78397
        Me.Label61.Text = "Vencimento"
        '
        'dtPagGNRE
        '
        Me.dtPagGNRE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtPagGNRE.ArrowPersonalized = False
        Me.dtPagGNRE.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.MEUCaixaSeta
        Me.dtPagGNRE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtPagGNRE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtPagGNRE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtPagGNRE.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtPagGNRE.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPagGNRE.Location = New System.Drawing.Point(49, 38)
        Me.dtPagGNRE.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtPagGNRE.MEULostFocusColor = System.Drawing.Color.White
        Me.dtPagGNRE.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtPagGNRE.Name = "dtPagGNRE"
        Me.dtPagGNRE.Size = New System.Drawing.Size(103, 25)
        Me.dtPagGNRE.SizeHeight = 25
        Me.dtPagGNRE.TabIndex = 78396
        Me.dtPagGNRE.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtPagGNRE.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtPagGNRE.WaterMarkText = "Opcional"
        '
        'dtVenciGNRE
        '
        Me.dtVenciGNRE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtVenciGNRE.ArrowPersonalized = False
        Me.dtVenciGNRE.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.MEUCaixaSeta
        Me.dtVenciGNRE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtVenciGNRE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtVenciGNRE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtVenciGNRE.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtVenciGNRE.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVenciGNRE.Location = New System.Drawing.Point(47, 38)
        Me.dtVenciGNRE.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtVenciGNRE.MEULostFocusColor = System.Drawing.Color.White
        Me.dtVenciGNRE.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtVenciGNRE.Name = "dtVenciGNRE"
        Me.dtVenciGNRE.Size = New System.Drawing.Size(106, 25)
        Me.dtVenciGNRE.SizeHeight = 25
        Me.dtVenciGNRE.TabIndex = 78395
        Me.dtVenciGNRE.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtVenciGNRE.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtVenciGNRE.WaterMarkText = "Opcional"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.SteelBlue
        Me.Label62.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label62.ForeColor = System.Drawing.Color.White
        Me.Label62.Location = New System.Drawing.Point(119, 39)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(103, 14)
        Me.Label62.TabIndex = 7444
        Me.Label62.Text = "Pagamento"
        '
        'lblProdutosVenda
        '
        Me.lblProdutosVenda.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProdutosVenda.BackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.BorderSize = 0
        Me.lblProdutosVenda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProdutosVenda.ForeColor = System.Drawing.Color.Gray
        Me.lblProdutosVenda.Image = CType(resources.GetObject("lblProdutosVenda.Image"), System.Drawing.Image)
        Me.lblProdutosVenda.Location = New System.Drawing.Point(72, 401)
        Me.lblProdutosVenda.Name = "lblProdutosVenda"
        Me.lblProdutosVenda.Size = New System.Drawing.Size(857, 163)
        Me.lblProdutosVenda.TabIndex = 78412
        Me.lblProdutosVenda.Text = "Não foi encontrado nenhum registro!"
        Me.lblProdutosVenda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblProdutosVenda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblProdutosVenda.UseVisualStyleBackColor = False
        Me.lblProdutosVenda.Visible = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(573, 97)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(15, 14)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 78420
        Me.PictureBox9.TabStop = False
        Me.PictureBox9.Tag = ""
        '
        'lblPosicao
        '
        Me.lblPosicao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPosicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosicao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblPosicao.Location = New System.Drawing.Point(837, 42)
        Me.lblPosicao.Name = "lblPosicao"
        Me.lblPosicao.Size = New System.Drawing.Size(160, 16)
        Me.lblPosicao.TabIndex = 111120
        Me.lblPosicao.Text = "Pendente."
        '
        'txtCMC_
        '
        Me.txtCMC_.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCMC_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCMC_.ArrowPersonalized = False
        Me.txtCMC_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtCMC_.BackColor = System.Drawing.SystemColors.Window
        Me.txtCMC_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCMC_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMC_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCMC_.Enabled = False
        Me.txtCMC_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCMC_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCMC_.ForeColor = System.Drawing.Color.Black
        Me.txtCMC_.Location = New System.Drawing.Point(737, 316)
        Me.txtCMC_.MaxLength = 8
        Me.txtCMC_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUDigitavel
        Me.txtCMC_.MEUDecimais = 8
        Me.txtCMC_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCMC_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCMC_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtCMC_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCMC_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUNão
        Me.txtCMC_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUValorcomVirgula
        Me.txtCMC_.Name = "txtCMC_"
        Me.txtCMC_.PassaFoco = Nothing
        Me.txtCMC_.Size = New System.Drawing.Size(80, 25)
        Me.txtCMC_.SizeHeight = 25
        Me.txtCMC_.TabIndex = 111119
        Me.txtCMC_.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCMC_.UF = Nothing
        Me.txtCMC_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCMC_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MEUOPCIONAL
        Me.txtCMC_.WaterMarkText = ""
        '
        'txtUCompra_
        '
        Me.txtUCompra_.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUCompra_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUCompra_.ArrowPersonalized = False
        Me.txtUCompra_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtUCompra_.BackColor = System.Drawing.SystemColors.Window
        Me.txtUCompra_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUCompra_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUCompra_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUCompra_.Enabled = False
        Me.txtUCompra_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUCompra_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtUCompra_.ForeColor = System.Drawing.Color.Black
        Me.txtUCompra_.Location = New System.Drawing.Point(913, 316)
        Me.txtUCompra_.MaxLength = 8
        Me.txtUCompra_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUDigitavel
        Me.txtUCompra_.MEUDecimais = 8
        Me.txtUCompra_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUCompra_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUCompra_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtUCompra_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtUCompra_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUNão
        Me.txtUCompra_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUValorcomVirgula
        Me.txtUCompra_.Name = "txtUCompra_"
        Me.txtUCompra_.PassaFoco = Nothing
        Me.txtUCompra_.Size = New System.Drawing.Size(80, 25)
        Me.txtUCompra_.SizeHeight = 25
        Me.txtUCompra_.TabIndex = 111117
        Me.txtUCompra_.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtUCompra_.UF = Nothing
        Me.txtUCompra_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUCompra_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MEUOPCIONAL
        Me.txtUCompra_.WaterMarkText = ""
        '
        'Label89
        '
        Me.Label89.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label89.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label89.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label89.ForeColor = System.Drawing.Color.White
        Me.Label89.Location = New System.Drawing.Point(654, 210)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(74, 14)
        Me.Label89.TabIndex = 111115
        Me.Label89.Text = "Est.Fiscal"
        '
        'Label88
        '
        Me.Label88.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label88.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label88.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label88.ForeColor = System.Drawing.Color.White
        Me.Label88.Location = New System.Drawing.Point(574, 210)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(74, 14)
        Me.Label88.TabIndex = 111114
        Me.Label88.Text = "Est.Físico"
        '
        'txtFISICO
        '
        Me.txtFISICO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFISICO.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFISICO.ArrowPersonalized = False
        Me.txtFISICO.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtFISICO.BackColor = System.Drawing.Color.Teal
        Me.txtFISICO.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFISICO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFISICO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFISICO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtFISICO.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFISICO.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFISICO.ForeColor = System.Drawing.Color.White
        Me.txtFISICO.Location = New System.Drawing.Point(574, 228)
        Me.txtFISICO.MaxLength = 888888
        Me.txtFISICO.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUDigitavel
        Me.txtFISICO.MEUDecimais = 4
        Me.txtFISICO.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFISICO.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFISICO.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtFISICO.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFISICO.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUNão
        Me.txtFISICO.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUValorcomVirgula
        Me.txtFISICO.Name = "txtFISICO"
        Me.txtFISICO.PassaFoco = Nothing
        Me.txtFISICO.Size = New System.Drawing.Size(74, 25)
        Me.txtFISICO.SizeHeight = 25
        Me.txtFISICO.TabIndex = 111113
        Me.txtFISICO.Text = "0,0000"
        Me.txtFISICO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtFISICO, "Estoque Disponibilidade")
        Me.txtFISICO.UF = Nothing
        Me.txtFISICO.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFISICO.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MEUOPCIONAL
        Me.txtFISICO.WaterMarkText = "Quantidade"
        '
        'txtFISCAL
        '
        Me.txtFISCAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFISCAL.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFISCAL.ArrowPersonalized = False
        Me.txtFISCAL.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtFISCAL.BackColor = System.Drawing.Color.Teal
        Me.txtFISCAL.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFISCAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFISCAL.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFISCAL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtFISCAL.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFISCAL.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFISCAL.ForeColor = System.Drawing.Color.White
        Me.txtFISCAL.Location = New System.Drawing.Point(654, 228)
        Me.txtFISCAL.MaxLength = 888888
        Me.txtFISCAL.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUDigitavel
        Me.txtFISCAL.MEUDecimais = 4
        Me.txtFISCAL.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFISCAL.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFISCAL.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtFISCAL.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFISCAL.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUNão
        Me.txtFISCAL.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUValorcomVirgula
        Me.txtFISCAL.Name = "txtFISCAL"
        Me.txtFISCAL.PassaFoco = Nothing
        Me.txtFISCAL.Size = New System.Drawing.Size(74, 25)
        Me.txtFISCAL.SizeHeight = 25
        Me.txtFISCAL.TabIndex = 111112
        Me.txtFISCAL.Text = "0,0000"
        Me.txtFISCAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtFISCAL, "Estoque Disponibilidade")
        Me.txtFISCAL.UF = Nothing
        Me.txtFISCAL.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFISCAL.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MEUOPCIONAL
        Me.txtFISCAL.WaterMarkText = "Quantidade"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label68.ForeColor = System.Drawing.Color.Navy
        Me.Label68.Location = New System.Drawing.Point(612, 155)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(70, 19)
        Me.Label68.TabIndex = 78419
        Me.Label68.Text = "Valor ST 2"
        Me.Label68.Visible = False
        '
        'txtvICMSST2
        '
        Me.txtvICMSST2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvICMSST2.ArrowPersonalized = False
        Me.txtvICMSST2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtvICMSST2.BackColor = System.Drawing.Color.Gold
        Me.txtvICMSST2.BorderColor = System.Drawing.Color.Maroon
        Me.txtvICMSST2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvICMSST2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvICMSST2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvICMSST2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvICMSST2.Location = New System.Drawing.Point(616, 177)
        Me.txtvICMSST2.MaxLength = 888888
        Me.txtvICMSST2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUSoLetrasMaiusculas
        Me.txtvICMSST2.MEUDecimais = 2
        Me.txtvICMSST2.MEUFocusColor = System.Drawing.Color.Beige
        Me.txtvICMSST2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvICMSST2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtvICMSST2.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtvICMSST2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUNão
        Me.txtvICMSST2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUValorcomVirgula
        Me.txtvICMSST2.Name = "txtvICMSST2"
        Me.txtvICMSST2.PassaFoco = Me.txtvBC_IPI
        Me.txtvICMSST2.Size = New System.Drawing.Size(73, 25)
        Me.txtvICMSST2.SizeHeight = 25
        Me.txtvICMSST2.TabIndex = 28
        Me.txtvICMSST2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvICMSST2, "Valor do ICMS do ICMS ST" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Calculado POR FORA cobrança FORA " & _
                "do total da NOTA, apenas para efeito de calculo e Sped.")
        Me.txtvICMSST2.UF = Nothing
        Me.txtvICMSST2.Visible = False
        Me.txtvICMSST2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvICMSST2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MEUOPCIONAL
        Me.txtvICMSST2.WaterMarkText = "0,00"
        '
        'txtvBC_IPI
        '
        Me.txtvBC_IPI.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvBC_IPI.ArrowPersonalized = False
        Me.txtvBC_IPI.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtvBC_IPI.BackColor = System.Drawing.Color.Wheat
        Me.txtvBC_IPI.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvBC_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvBC_IPI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvBC_IPI.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvBC_IPI.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvBC_IPI.Location = New System.Drawing.Point(695, 177)
        Me.txtvBC_IPI.MaxLength = 888888
        Me.txtvBC_IPI.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUSoLetrasMaiusculas
        Me.txtvBC_IPI.MEUDecimais = 2
        Me.txtvBC_IPI.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvBC_IPI.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvBC_IPI.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtvBC_IPI.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtvBC_IPI.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUNão
        Me.txtvBC_IPI.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUValorcomVirgula
        Me.txtvBC_IPI.Name = "txtvBC_IPI"
        Me.txtvBC_IPI.PassaFoco = Me.txtpIPI
        Me.txtvBC_IPI.Size = New System.Drawing.Size(74, 25)
        Me.txtvBC_IPI.SizeHeight = 25
        Me.txtvBC_IPI.TabIndex = 29
        Me.txtvBC_IPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvBC_IPI, "Valor de Base de Cálculo do IPI para o produto")
        Me.txtvBC_IPI.UF = Nothing
        Me.txtvBC_IPI.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvBC_IPI.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MEUOPCIONAL
        Me.txtvBC_IPI.WaterMarkText = "0,00"
        '
        'txtpIPI
        '
        Me.txtpIPI.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtpIPI.ArrowPersonalized = False
        Me.txtpIPI.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtpIPI.BackColor = System.Drawing.Color.Khaki
        Me.txtpIPI.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtpIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpIPI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtpIPI.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtpIPI.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtpIPI.Location = New System.Drawing.Point(775, 177)
        Me.txtpIPI.MaxLength = 888888
        Me.txtpIPI.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUSoLetrasMaiusculas
        Me.txtpIPI.MEUDecimais = 2
        Me.txtpIPI.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtpIPI.MEULostFocusColor = System.Drawing.Color.White
        Me.txtpIPI.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtpIPI.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtpIPI.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUNão
        Me.txtpIPI.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUValorcomVirgula
        Me.txtpIPI.Name = "txtpIPI"
        Me.txtpIPI.PassaFoco = Me.txtvIPI
        Me.txtpIPI.Size = New System.Drawing.Size(53, 25)
        Me.txtpIPI.SizeHeight = 25
        Me.txtpIPI.TabIndex = 30
        Me.txtpIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtpIPI, "% Alíquota do IPI para o Produto")
        Me.txtpIPI.UF = Nothing
        Me.txtpIPI.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtpIPI.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MEUOPCIONAL
        Me.txtpIPI.WaterMarkText = "0,00"
        '
        'txtvIPI
        '
        Me.txtvIPI.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvIPI.ArrowPersonalized = False
        Me.txtvIPI.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtvIPI.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtvIPI.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvIPI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvIPI.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvIPI.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvIPI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvIPI.Location = New System.Drawing.Point(834, 177)
        Me.txtvIPI.MaxLength = 888888
        Me.txtvIPI.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUSoLetrasMaiusculas
        Me.txtvIPI.MEUDecimais = 2
        Me.txtvIPI.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvIPI.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvIPI.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtvIPI.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtvIPI.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUNão
        Me.txtvIPI.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUValor
        Me.txtvIPI.Name = "txtvIPI"
        Me.txtvIPI.PassaFoco = Me.txtNCM
        Me.txtvIPI.Size = New System.Drawing.Size(73, 25)
        Me.txtvIPI.SizeHeight = 25
        Me.txtvIPI.TabIndex = 31
        Me.txtvIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvIPI, resources.GetString("txtvIPI.ToolTip"))
        Me.txtvIPI.UF = Nothing
        Me.txtvIPI.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvIPI.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MEUOPCIONAL
        Me.txtvIPI.WaterMarkText = "0,00"
        '
        'Label67
        '
        Me.Label67.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label67.ForeColor = System.Drawing.Color.Red
        Me.Label67.Location = New System.Drawing.Point(959, 155)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(38, 19)
        Me.Label67.TabIndex = 78417
        Me.Label67.Text = "Total"
        '
        'txtVTotProd
        '
        Me.txtVTotProd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVTotProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVTotProd.ArrowPersonalized = False
        Me.txtVTotProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtVTotProd.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.txtVTotProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtVTotProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVTotProd.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtVTotProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVTotProd.Location = New System.Drawing.Point(912, 177)
        Me.txtVTotProd.MaxLength = 888888
        Me.txtVTotProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUDigitavel
        Me.txtVTotProd.MEUDecimais = 10
        Me.txtVTotProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtVTotProd.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtVTotProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUNão
        Me.txtVTotProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUValorcomVirgula
        Me.txtVTotProd.Name = "txtVTotProd"
        Me.txtVTotProd.PassaFoco = Me.txtCST
        Me.txtVTotProd.Size = New System.Drawing.Size(83, 25)
        Me.txtVTotProd.SizeHeight = 25
        Me.txtVTotProd.TabIndex = 111111
        Me.txtVTotProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtVTotProd, "Valor Total do Produto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.txtVTotProd.UF = Nothing
        Me.txtVTotProd.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtVTotProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MEUOPCIONAL
        Me.txtVTotProd.WaterMarkText = "0,00"
        '
        'txtCST
        '
        Me.txtCST.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCST.ArrowPersonalized = False
        Me.txtCST.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtCST.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCST.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCST.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCST.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCST.Location = New System.Drawing.Point(24, 177)
        Me.txtCST.MaxLength = 3
        Me.txtCST.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUSoLetrasMaiusculas
        Me.txtCST.MEUDecimais = 2
        Me.txtCST.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCST.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCST.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtCST.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCST.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUNão
        Me.txtCST.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUNumeros
        Me.txtCST.Name = "txtCST"
        Me.txtCST.PassaFoco = Me.txtCFOP
        Me.txtCST.Size = New System.Drawing.Size(28, 25)
        Me.txtCST.SizeHeight = 25
        Me.txtCST.TabIndex = 19
        Me.txtCST.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCST, "CST / CSOSN")
        Me.txtCST.UF = Nothing
        Me.txtCST.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCST.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MEUOPCIONAL
        Me.txtCST.WaterMarkText = "CST"
        '
        'txtCFOP
        '
        Me.txtCFOP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCFOP.ArrowPersonalized = False
        Me.txtCFOP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MEUCaixaSeta
        Me.txtCFOP.BackColor = System.Drawing.SystemColors.Window
        Me.txtCFOP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCFOP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCFOP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCFOP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCFOP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCFOP.Location = New System.Drawing.Point(58, 177)
        Me.txtCFOP.MaxLength = 4
        Me.txtCFOP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.MEUSoLetrasMaiusculas
        Me.txtCFOP.MEUDecimais = 2
        Me.txtCFOP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCFOP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCFOP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.MEUObrigatório
        Me.txtCFOP.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCFOP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.MEUNão
        Me.txtCFOP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.MEUNumeros
        Me.txtCFOP.Name = "txtCFOP"
        Me.txtCFOP.PassaFoco = Me.txtPBCICms
        Me.txtCFOP.Size = New System.Drawing.Size(40, 25)
        Me.txtCFOP.SizeHeight = 25
        Me.txtCFOP.TabIndex = 20
        Me.txtCFOP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCFOP, "CFOP (Código Fiscal da Operação)")
        Me.txtCFOP.UF = Nothing
    End Sub


End Class
