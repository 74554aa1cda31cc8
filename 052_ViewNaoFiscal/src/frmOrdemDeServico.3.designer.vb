Partial Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdemDeServico))
        Me.txtHG.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtHG.BackColor = System.Drawing.SystemColors.Window
        Me.txtHG.BorderColor = System.Drawing.Color.Navy
        Me.txtHG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHG.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHG.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtHG.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtHG.Location = New System.Drawing.Point(517, 574)
        Me.txtHG.MaxLength = 888888
        Me.txtHG.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtHG.MEUDecimais = 2
        Me.txtHG.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtHG.MEULostFocusColor = System.Drawing.Color.White
        Me.txtHG.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtHG.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtHG.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtHG.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtHG.Name = "txtHG"
        Me.txtHG.PassaFoco = Nothing
        Me.txtHG.Size = New System.Drawing.Size(73, 25)
        Me.txtHG.SizeHeight = 25
        Me.txtHG.TabIndex = 78229
        Me.txtHG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtHG, "Margem de Lucro Geral desta Operação")
        Me.txtHG.UF = Nothing
        Me.txtHG.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtHG.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtHG.WaterMarkText = "0,00"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label11.Location = New System.Drawing.Point(3, 81)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(4, 23)
        Me.Label11.TabIndex = 78228
        Me.ToolTip1.SetToolTip(Me.Label11, "Campo de Preenchimento Opcional")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(169, 23)
        Me.Label2.TabIndex = 78137
        Me.Label2.Text = "Itens da O.S"
        Me.ToolTip1.SetToolTip(Me.Label2, "Podem ser Produtos ou Serviços")
        '
        'txtCVend
        '
        Me.txtCVend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCVend.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCVend.ArrowPersonalized = False
        Me.txtCVend.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCVend.BackColor = System.Drawing.Color.Snow
        Me.txtCVend.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCVend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCVend.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCVend.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCVend.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCVend.Location = New System.Drawing.Point(607, 81)
        Me.txtCVend.MaxLength = 888888
        Me.txtCVend.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCVend.MEUDecimais = 2
        Me.txtCVend.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCVend.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCVend.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCVend.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCVend.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCVend.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Obrigatorio
        Me.txtCVend.Name = "txtCVend"
        Me.txtCVend.PassaFoco = Nothing
        Me.txtCVend.Size = New System.Drawing.Size(252, 25)
        Me.txtCVend.SizeHeight = 25
        Me.txtCVend.TabIndex = 78129
        Me.txtCVend.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCVend, resources.GetString("txtCVend.ToolTip"))
        Me.txtCVend.UF = Nothing
        Me.txtCVend.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCVend.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtCVend.WaterMarkText = "Defina o Vendedor. (Obrigarório)"
        '
        'dtEmissao
        '
        Me.dtEmissao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEmissao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtEmissao.ArrowPersonalized = False
        Me.dtEmissao.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Normal
        Me.dtEmissao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtEmissao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtEmissao.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtEmissao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEmissao.Location = New System.Drawing.Point(933, 81)
        Me.dtEmissao.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtEmissao.MEULostFocusColor = System.Drawing.Color.White
        Me.dtEmissao.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtEmissao.Name = "dtEmissao"
        Me.dtEmissao.Size = New System.Drawing.Size(113, 25)
        Me.dtEmissao.SizeHeight = 25
        Me.dtEmissao.TabIndex = 78130
        Me.ToolTip1.SetToolTip(Me.dtEmissao, resources.GetString("dtEmissao.ToolTip"))
        Me.dtEmissao.Value = New Date(2017, 5, 12, 0, 0, 0, 0)
        Me.dtEmissao.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtEmissao.WaterMarkText = "Opcional"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Red
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label6.Location = New System.Drawing.Point(6, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(4, 24)
        Me.Label6.TabIndex = 78301
        Me.ToolTip1.SetToolTip(Me.Label6, "Campo de preenchimento Obrigatório")
        '
        'txtDoc
        '
        Me.txtDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDoc.ArrowPersonalized = False
        Me.txtDoc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtDoc.BackColor = System.Drawing.Color.Snow
        Me.txtDoc.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDoc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDoc.Location = New System.Drawing.Point(15, 41)
        Me.txtDoc.MaxLength = 9
        Me.txtDoc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtDoc.MEUDecimais = 2
        Me.txtDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDoc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDoc.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtDoc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtDoc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Obrigatorio
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.PassaFoco = Nothing
        Me.txtDoc.Size = New System.Drawing.Size(133, 25)
        Me.txtDoc.SizeHeight = 25
        Me.txtDoc.TabIndex = 77872
        Me.txtDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDoc, "Número do Documento")
        Me.txtDoc.UF = Nothing
        Me.txtDoc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDoc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtDoc.WaterMarkText = "Nº da O.S"
        '
        'btnCadastroRapido
        '
        Me.btnCadastroRapido.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCadastroRapido.AutoSize = True
        Me.btnCadastroRapido.BackColor = System.Drawing.Color.White
        Me.btnCadastroRapido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCadastroRapido.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCadastroRapido.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnCadastroRapido.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnCadastroRapido.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCadastroRapido.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCadastroRapido.ForeColor = System.Drawing.Color.Black
        Me.btnCadastroRapido.ImageIndex = 0
        Me.btnCadastroRapido.ImageList = Me.ImageList3
        Me.btnCadastroRapido.Location = New System.Drawing.Point(361, 43)
        Me.btnCadastroRapido.Name = "btnCadastroRapido"
        Me.btnCadastroRapido.Size = New System.Drawing.Size(82, 25)
        Me.btnCadastroRapido.TabIndex = 78304
        Me.ToolTip1.SetToolTip(Me.btnCadastroRapido, "Clique aqui para cadastrar de FORMA (Bastante Abreviada um Cliente ou Fornecedor)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Não se esqueça, este cadastro só servirá para uso" & _
                " em módulos que não atendem a parte FISCAL.")
        Me.btnCadastroRapido.UseVisualStyleBackColor = False
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "cadastrorapido.png")
        '
        'picVeiculosClientes
        '
        Me.picVeiculosClientes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picVeiculosClientes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picVeiculosClientes.Image = My.Resources.Resources.car_insurance
        Me.picVeiculosClientes.Location = New System.Drawing.Point(443, 16)
        Me.picVeiculosClientes.Name = "picVeiculosClientes"
        Me.picVeiculosClientes.Size = New System.Drawing.Size(34, 24)
        Me.picVeiculosClientes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picVeiculosClientes.TabIndex = 78303
        Me.picVeiculosClientes.TabStop = False
        Me.picVeiculosClientes.Tag = "p"
        Me.ToolTip1.SetToolTip(Me.picVeiculosClientes, "Veículos / Bens de Clientes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clique aq" & _
                "ui para Incluir um ou Remover o Veículo ou Bem relacionado à O.S")
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Red
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label5.Location = New System.Drawing.Point(6, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(4, 24)
        Me.Label5.TabIndex = 78301
        Me.ToolTip1.SetToolTip(Me.Label5, "Campo de preenchimento Obrigatório")
        '
        'txtCClifor
        '
        Me.txtCClifor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCClifor.BackColor = System.Drawing.Color.Snow
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCClifor.Location = New System.Drawing.Point(16, 43)
        Me.txtCClifor.MaxLength = 888888
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Obrigatorio
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(341, 25)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 1
        Me.txtCClifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Você pode alterar o valor padrão deste " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "campo, alterando o valor da chave de configuração = 573" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para o valor q" & _
                "ue desejar.")
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtCClifor.WaterMarkText = "Obrigatório (ESCOLHA UM CLIENTE PARA O PEDIDO)"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Red
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label20.Location = New System.Drawing.Point(8, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(4, 24)
        Me.Label20.TabIndex = 78300
        Me.ToolTip1.SetToolTip(Me.Label20, "Campo de preenchimento Obrigatório")
        '
        'cboCOi
        '
        Me.cboCOi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCOi.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCOi.ArrowPersonalized = False
        Me.cboCOi.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.cboCOi.BackColor = System.Drawing.Color.Snow
        Me.cboCOi.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCOi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cboCOi.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cboCOi.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCOi.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.cboCOi.Location = New System.Drawing.Point(18, 43)
        Me.cboCOi.MaxLength = 888888
        Me.cboCOi.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.cboCOi.MEUDecimais = 2
        Me.cboCOi.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCOi.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCOi.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.cboCOi.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboCOi.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.cboCOi.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Obrigatorio
        Me.cboCOi.Name = "cboCOi"
        Me.cboCOi.PassaFoco = Nothing
        Me.cboCOi.Size = New System.Drawing.Size(342, 25)
        Me.cboCOi.SizeHeight = 25
        Me.cboCOi.TabIndex = 0
        Me.cboCOi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.cboCOi, "Você pode alterar o valor padrão deste " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "campo, alterando o valor da chave de configuração = 539" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para o valor q" & _
                "ue desejar.")
        Me.cboCOi.UF = Nothing
        Me.cboCOi.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cboCOi.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.cboCOi.WaterMarkText = "Obrigatório (Escolha a Operação Interna)"
        '
        'txtObsDiversas
        '
        Me.txtObsDiversas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObsDiversas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObsDiversas.ArrowPersonalized = False
        Me.txtObsDiversas.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtObsDiversas.BackColor = System.Drawing.SystemColors.Window
        Me.txtObsDiversas.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtObsDiversas.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObsDiversas.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObsDiversas.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObsDiversas.Location = New System.Drawing.Point(5, 547)
        Me.txtObsDiversas.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtObsDiversas.MEUDecimais = 2
        Me.txtObsDiversas.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObsDiversas.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObsDiversas.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObsDiversas.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtObsDiversas.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObsDiversas.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtObsDiversas.Multiline = True
        Me.txtObsDiversas.Name = "txtObsDiversas"
        Me.txtObsDiversas.PassaFoco = Nothing
        Me.txtObsDiversas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObsDiversas.Size = New System.Drawing.Size(1008, 61)
        Me.txtObsDiversas.SizeHeight = 25
        Me.txtObsDiversas.TabIndex = 78205
        Me.ToolTip1.SetToolTip(Me.txtObsDiversas, "Apenas para VER a OBSERVAÇÃO DO DOCUMENTO")
        Me.txtObsDiversas.UF = Nothing
        Me.txtObsDiversas.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtObsDiversas.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtObsDiversas.WaterMarkText = "Opcional"
        '
        'txtCanceladas
        '
        Me.txtCanceladas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCanceladas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCanceladas.ArrowPersonalized = False
        Me.txtCanceladas.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCanceladas.BackColor = System.Drawing.SystemColors.Window
        Me.txtCanceladas.BorderColor = System.Drawing.Color.Red
        Me.txtCanceladas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCanceladas.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCanceladas.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCanceladas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCanceladas.Location = New System.Drawing.Point(726, 620)
        Me.txtCanceladas.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCanceladas.MEUDecimais = 2
        Me.txtCanceladas.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCanceladas.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCanceladas.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCanceladas.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCanceladas.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCanceladas.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtCanceladas.Name = "txtCanceladas"
        Me.txtCanceladas.PassaFoco = Nothing
        Me.txtCanceladas.Size = New System.Drawing.Size(113, 27)
        Me.txtCanceladas.SizeHeight = 25
        Me.txtCanceladas.TabIndex = 78199
        Me.txtCanceladas.Text = "0,00"
        Me.txtCanceladas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCanceladas, "Soma TOTAL da coluna VALOR (CANCELADAS).")
        Me.txtCanceladas.UF = Nothing
        Me.txtCanceladas.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCanceladas.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtCanceladas.WaterMarkText = "0,00"
        '
        'txtTotalPeriodo
        '
        Me.txtTotalPeriodo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalPeriodo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotalPeriodo.ArrowPersonalized = False
        Me.txtTotalPeriodo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtTotalPeriodo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalPeriodo.BorderColor = System.Drawing.Color.MediumSeaGreen
        Me.txtTotalPeriodo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalPeriodo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtTotalPeriodo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtTotalPeriodo.ForeColor = System.Drawing.Color.Green
        Me.txtTotalPeriodo.Location = New System.Drawing.Point(938, 620)
        Me.txtTotalPeriodo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtTotalPeriodo.MEUDecimais = 2
        Me.txtTotalPeriodo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotalPeriodo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotalPeriodo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTotalPeriodo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtTotalPeriodo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtTotalPeriodo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtTotalPeriodo.Name = "txtTotalPeriodo"
        Me.txtTotalPeriodo.PassaFoco = Nothing
        Me.txtTotalPeriodo.Size = New System.Drawing.Size(113, 27)
        Me.txtTotalPeriodo.SizeHeight = 25
        Me.txtTotalPeriodo.TabIndex = 78196
        Me.txtTotalPeriodo.Text = "0,00"
        Me.txtTotalPeriodo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalPeriodo, "Soma TOTAL da coluna VALOR.")
        Me.txtTotalPeriodo.UF = Nothing
        Me.txtTotalPeriodo.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotalPeriodo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtTotalPeriodo.WaterMarkText = "0,00"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(227, 25)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(46, 61)
        Me.Button9.TabIndex = 78299
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button9, "Atualizar Consulta")
        Me.Button9.UseVisualStyleBackColor = False
        '
        'optCOI
        '
        Me.optCOI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optCOI.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCOI.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCOI.Location = New System.Drawing.Point(433, 62)
        Me.optCOI.Name = "optCOI"
        Me.optCOI.Size = New System.Drawing.Size(120, 23)
        Me.optCOI.TabIndex = 78134
        Me.optCOI.Text = "Operação Interna"
        Me.ToolTip1.SetToolTip(Me.optCOI, "Somente em caso de Documentos Fechados...")
        '
        'optNVendN
        '
        Me.optNVendN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNVendN.Checked = True
        Me.optNVendN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNVendN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNVendN.Location = New System.Drawing.Point(-8, 7)
        Me.optNVendN.Name = "optNVendN"
        Me.optNVendN.Size = New System.Drawing.Size(18, 24)
        Me.optNVendN.TabIndex = 17
        Me.optNVendN.TabStop = True
        Me.ToolTip1.SetToolTip(Me.optNVendN, "Anula filtro de buscar apenas pelo vendedor")
        '
        'txtSomaProdutosSelecionados
        '
        Me.txtSomaProdutosSelecionados.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSomaProdutosSelecionados.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSomaProdutosSelecionados.ArrowPersonalized = False
        Me.txtSomaProdutosSelecionados.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtSomaProdutosSelecionados.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSomaProdutosSelecionados.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSomaProdutosSelecionados.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSomaProdutosSelecionados.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtSomaProdutosSelecionados.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtSomaProdutosSelecionados.ForeColor = System.Drawing.Color.Black
        Me.txtSomaProdutosSelecionados.Location = New System.Drawing.Point(227, 616)
        Me.txtSomaProdutosSelecionados.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtSomaProdutosSelecionados.MEUDecimais = 2
        Me.txtSomaProdutosSelecionados.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSomaProdutosSelecionados.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSomaProdutosSelecionados.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSomaProdutosSelecionados.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtSomaProdutosSelecionados.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtSomaProdutosSelecionados.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtSomaProdutosSelecionados.Name = "txtSomaProdutosSelecionados"
        Me.txtSomaProdutosSelecionados.PassaFoco = Nothing
        Me.txtSomaProdutosSelecionados.Size = New System.Drawing.Size(113, 27)
        Me.txtSomaProdutosSelecionados.SizeHeight = 25
        Me.txtSomaProdutosSelecionados.TabIndex = 78302
        Me.txtSomaProdutosSelecionados.Text = "0,00"
        Me.txtSomaProdutosSelecionados.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSomaProdutosSelecionados, "Soma TOTAL da coluna VALOR (CANCELADAS).")
        Me.txtSomaProdutosSelecionados.UF = Nothing
        Me.txtSomaProdutosSelecionados.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtSomaProdutosSelecionados.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtSomaProdutosSelecionados.WaterMarkText = "0,00"
        '
        'txtCanceladasOSa
        '
        Me.txtCanceladasOSa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCanceladasOSa.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCanceladasOSa.ArrowPersonalized = False
        Me.txtCanceladasOSa.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCanceladasOSa.BackColor = System.Drawing.SystemColors.Window
        Me.txtCanceladasOSa.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCanceladasOSa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCanceladasOSa.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCanceladasOSa.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCanceladasOSa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCanceladasOSa.Location = New System.Drawing.Point(729, 616)
        Me.txtCanceladasOSa.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCanceladasOSa.MEUDecimais = 2
        Me.txtCanceladasOSa.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCanceladasOSa.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCanceladasOSa.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCanceladasOSa.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCanceladasOSa.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCanceladasOSa.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtCanceladasOSa.Name = "txtCanceladasOSa"
        Me.txtCanceladasOSa.PassaFoco = Nothing
        Me.txtCanceladasOSa.Size = New System.Drawing.Size(113, 27)
        Me.txtCanceladasOSa.SizeHeight = 25
        Me.txtCanceladasOSa.TabIndex = 78212
        Me.txtCanceladasOSa.Text = "0,00"
        Me.txtCanceladasOSa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCanceladasOSa, "Soma TOTAL da coluna VALOR (CANCELADAS).")
        Me.txtCanceladasOSa.UF = Nothing
        Me.txtCanceladasOSa.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCanceladasOSa.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtCanceladasOSa.WaterMarkText = "0,00"
        '
        'txtTotalPeriodoOSA
        '
        Me.txtTotalPeriodoOSA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalPeriodoOSA.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotalPeriodoOSA.ArrowPersonalized = False
        Me.txtTotalPeriodoOSA.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtTotalPeriodoOSA.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalPeriodoOSA.BorderColor = System.Drawing.Color.MediumSeaGreen
        Me.txtTotalPeriodoOSA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalPeriodoOSA.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtTotalPeriodoOSA.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtTotalPeriodoOSA.ForeColor = System.Drawing.Color.Green
        Me.txtTotalPeriodoOSA.Location = New System.Drawing.Point(941, 616)
        Me.txtTotalPeriodoOSA.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtTotalPeriodoOSA.MEUDecimais = 2
        Me.txtTotalPeriodoOSA.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotalPeriodoOSA.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotalPeriodoOSA.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTotalPeriodoOSA.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtTotalPeriodoOSA.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtTotalPeriodoOSA.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtTotalPeriodoOSA.Name = "txtTotalPeriodoOSA"
        Me.txtTotalPeriodoOSA.PassaFoco = Nothing
        Me.txtTotalPeriodoOSA.Size = New System.Drawing.Size(113, 27)
        Me.txtTotalPeriodoOSA.SizeHeight = 25
        Me.txtTotalPeriodoOSA.TabIndex = 78210
        Me.txtTotalPeriodoOSA.Text = "0,00"
        Me.txtTotalPeriodoOSA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalPeriodoOSA, "Soma TOTAL da coluna VALOR.")
        Me.txtTotalPeriodoOSA.UF = Nothing
        Me.txtTotalPeriodoOSA.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotalPeriodoOSA.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtTotalPeriodoOSA.WaterMarkText = "0,00"
        '
        'optObsOSa
        '
        Me.optObsOSa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optObsOSa.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optObsOSa.ForeColor = System.Drawing.Color.SteelBlue
        Me.optObsOSa.Location = New System.Drawing.Point(433, 4)
        Me.optObsOSa.Name = "optObsOSa"
        Me.optObsOSa.Size = New System.Drawing.Size(120, 23)
        Me.optObsOSa.TabIndex = 78303
        Me.optObsOSa.Text = "Observação"
        Me.optObsOSa.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.optObsOSa, "Código ou Descrição da Operação Interna")
        '
        'optVeiculoOSA
        '
        Me.optVeiculoOSA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optVeiculoOSA.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVeiculoOSA.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVeiculoOSA.Location = New System.Drawing.Point(433, 33)
        Me.optVeiculoOSA.Name = "optVeiculoOSA"
        Me.optVeiculoOSA.Size = New System.Drawing.Size(120, 23)
        Me.optVeiculoOSA.TabIndex = 78302
        Me.optVeiculoOSA.Text = "Veículo"
        Me.ToolTip1.SetToolTip(Me.optVeiculoOSA, "Código ou Descrição da Operação Interna")
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(227, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(46, 61)
        Me.Button1.TabIndex = 78299
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button1, "Atualizar Consulta")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'RadioButton5
        '
        Me.RadioButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton5.Location = New System.Drawing.Point(3, 6)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(18, 24)
        Me.RadioButton5.TabIndex = 17
        Me.RadioButton5.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RadioButton5, "Anula filtro de buscar apenas pelo vendedor")
        '
        'NsControlButton2
        '
        Me.NsControlButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco1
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
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78130
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 0)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 729)
        Me.lblLeft.TabIndex = 78186
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1122, 0)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 729)
        Me.lblRight.TabIndex = 78185
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "pedidodeVendas32Azul.png")
        Me.ImageList1.Images.SetKeyName(1, "pedidodeVendas32AzulDados.png")
        Me.ImageList1.Images.SetKeyName(2, "windows-close.png")
        Me.ImageList1.Images.SetKeyName(3, "add32VerdeAgua.png")
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl1.Controls.Add(Me.TabDados)
        Me.TabControl1.Controls.Add(Me.TabRelacao)
        Me.TabControl1.Controls.Add(Me.TabFechar)
        Me.TabControl1.Controls.Add(Me.TabMais)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.ItemSize = New System.Drawing.Size(160, 50)
        Me.TabControl1.Location = New System.Drawing.Point(4, 42)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(1118, 659)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 78188
        '
        'TabDados
        '
        Me.TabDados.BackColor = System.Drawing.Color.White
        Me.TabDados.Controls.Add(Me.btnRepetir)
        Me.TabDados.Controls.Add(Me.cboManterPadrao)
        Me.TabDados.Controls.Add(Me.chkUltimosValores)
        Me.TabDados.Controls.Add(Me.btnLimpar)
        Me.TabDados.Controls.Add(Me.btnImprimir)
        Me.TabDados.Controls.Add(Me.btnPesquisar)
        Me.TabDados.Controls.Add(Me.btnExcluir)
        Me.TabDados.Controls.Add(Me.btnEditar)
        Me.TabDados.Controls.Add(Me.pnDados)
        Me.TabDados.Controls.Add(Me.btnNovo)
        Me.TabDados.Controls.Add(Me.ShapeContainer1)
        Me.TabDados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabDados.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TabDados.ImageIndex = 1
        Me.TabDados.Location = New System.Drawing.Point(54, 4)
        Me.TabDados.Name = "TabDados"
        Me.TabDados.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDados.Size = New System.Drawing.Size(1060, 651)
        Me.TabDados.TabIndex = 0
        Me.TabDados.Text = "Dados da O.S"
        '
        'btnRepetir
        '
        Me.btnRepetir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRepetir.AutoSize = True
        Me.btnRepetir.BackColor = System.Drawing.Color.LightGray
        Me.btnRepetir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRepetir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnRepetir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnRepetir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnRepetir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnRepetir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRepetir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRepetir.ForeColor = System.Drawing.Color.Black
        Me.btnRepetir.Location = New System.Drawing.Point(510, 615)
        Me.btnRepetir.Name = "btnRepetir"
        Me.btnRepetir.Size = New System.Drawing.Size(120, 30)
        Me.btnRepetir.TabIndex = 78198
        Me.btnRepetir.Text = "&Repetir"
        Me.btnRepetir.UseVisualStyleBackColor = False
        '
        'btnLimpar
        '
        Me.btnLimpar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLimpar.AutoSize = True
        Me.btnLimpar.BackColor = System.Drawing.Color.LightGray
        Me.btnLimpar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimpar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnLimpar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnLimpar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnLimpar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnLimpar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpar.ForeColor = System.Drawing.Color.Black
        Me.btnLimpar.Location = New System.Drawing.Point(938, 615)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(116, 30)
        Me.btnLimpar.TabIndex = 77962
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.AutoSize = True
        Me.btnImprimir.BackColor = System.Drawing.Color.LightGray
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.Enabled = False
        Me.btnImprimir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnImprimir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.Black
        Me.btnImprimir.Location = New System.Drawing.Point(636, 615)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(120, 30)
        Me.btnImprimir.TabIndex = 77961
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'btnPesquisar
        '
        Me.btnPesquisar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPesquisar.AutoSize = True
        Me.btnPesquisar.BackColor = System.Drawing.Color.LightGray
        Me.btnPesquisar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPesquisar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnPesquisar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPesquisar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnPesquisar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnPesquisar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPesquisar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisar.ForeColor = System.Drawing.Color.Black
        Me.btnPesquisar.Location = New System.Drawing.Point(384, 615)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 77960
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'btnExcluir
        '
        Me.btnExcluir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExcluir.AutoSize = True
        Me.btnExcluir.BackColor = System.Drawing.Color.LightGray
        Me.btnExcluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcluir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnExcluir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcluir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.ForeColor = System.Drawing.Color.Black
        Me.btnExcluir.Location = New System.Drawing.Point(258, 615)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 77959
        Me.btnExcluir.Tag = "nao"
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'btnEditar
        '
        Me.btnEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditar.AutoSize = True
        Me.btnEditar.BackColor = System.Drawing.Color.LightGray
        Me.btnEditar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnEditar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnEditar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditar.ForeColor = System.Drawing.Color.Black
        Me.btnEditar.Location = New System.Drawing.Point(132, 615)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 77958
        Me.btnEditar.Tag = "nao"
        Me.btnEditar.Text = "&Editar"
        Me.btnEditar.UseVisualStyleBackColor = False
        '
        'pnDados
        '
        Me.pnDados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnDados.BackColor = System.Drawing.Color.White
        Me.pnDados.Controls.Add(Me.SolarLabel4)
        Me.pnDados.Controls.Add(Me.txtObsDiversas_1)
        Me.pnDados.Controls.Add(Me.txtFabrica)
        Me.pnDados.Controls.Add(Me.SolarLabel3)
        Me.pnDados.Controls.Add(Me.txtFisico_)
        Me.pnDados.Controls.Add(Me.SolarLabel7)
        Me.pnDados.Controls.Add(Me.txtFiscal_)
        Me.pnDados.Controls.Add(Me.SolarLabel8)
        Me.pnDados.Controls.Add(Me.SolarLabel67)
        Me.pnDados.Controls.Add(Me.txtObs_)
        Me.pnDados.Controls.Add(Me.txtOriginal_)
        Me.pnDados.Controls.Add(Me.SolarLabel20)
        Me.pnDados.Controls.Add(Me.Label10)
        Me.pnDados.Controls.Add(Me.txtVTotP)
        Me.pnDados.Controls.Add(Me.Label52)
        Me.pnDados.Controls.Add(Me.Label51)
        Me.pnDados.Controls.Add(Me.txtVTotS)
        Me.pnDados.Controls.Add(Me.Label55)
        Me.pnDados.Controls.Add(Me.btnParcelamento)
        Me.pnDados.Controls.Add(Me.btnPbs)
        Me.pnDados.Controls.Add(Me.Label4)
        Me.pnDados.Controls.Add(Me.txtSubTotal)
        Me.pnDados.Controls.Add(Me.Label3)
        Me.pnDados.Controls.Add(Me.txtVTotal)
        Me.pnDados.Controls.Add(Me.txtvOutroT)
        Me.pnDados.Controls.Add(Me.Label36)
        Me.pnDados.Controls.Add(Me.txtvDescT)
        Me.pnDados.Controls.Add(Me.Label34)
        Me.pnDados.Controls.Add(Me.Label33)
        Me.pnDados.Controls.Add(Me.Label29)
        Me.pnDados.Controls.Add(Me.txtHG)
        Me.pnDados.Controls.Add(Me.lblProdutosVenda)
        Me.pnDados.Controls.Add(Me.Label11)
        Me.pnDados.Controls.Add(Me.Label2)
        Me.pnDados.Controls.Add(Me.Label1)
        Me.pnDados.Controls.Add(Me.cboTipoOS)
        Me.pnDados.Controls.Add(Me.Label31)
        Me.pnDados.Controls.Add(Me.txtCVend)
        Me.pnDados.Controls.Add(Me.dtEmissao)
        Me.pnDados.Controls.Add(Me.nsGropuConfig)
        Me.pnDados.Controls.Add(Me.nsGroupPessoa)
        Me.pnDados.Controls.Add(Me.ngGroupCOI)
    End Sub

End Class
