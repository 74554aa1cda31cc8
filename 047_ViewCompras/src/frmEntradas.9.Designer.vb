Partial Class frmEntradas
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradas))
        '
        'txtFreteConvertidos
        '
        Me.txtFreteConvertidos.MaxLength = 888888
        Me.txtFreteConvertidos.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.txtFreteConvertidos.MEUDecimais = 2
        Me.txtFreteConvertidos.MEUFocusColor = System.Drawing.Color.DarkGoldenrod
        Me.txtFreteConvertidos.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFreteConvertidos.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFreteConvertidos.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFreteConvertidos.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFreteConvertidos.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtFreteConvertidos.Name = "txtFreteConvertidos"
        Me.txtFreteConvertidos.PassaFoco = Me.txtvBC_IPI
        Me.txtFreteConvertidos.Size = New System.Drawing.Size(171, 35)
        Me.txtFreteConvertidos.SizeHeight = 25
        Me.txtFreteConvertidos.TabIndex = 78420
        Me.txtFreteConvertidos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFreteConvertidos, "Soma Total dos Fretes Convertidos Período")
        Me.txtFreteConvertidos.UF = Nothing
        Me.txtFreteConvertidos.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFreteConvertidos.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Replace
        Me.txtFreteConvertidos.WaterMarkText = "0,00"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Navy
        Me.Label84.Location = New System.Drawing.Point(-1, 8)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(90, 21)
        Me.Label84.TabIndex = 78350
        Me.Label84.Text = "Pendentes"
        '
        'txtFretePendentes
        '
        Me.txtFretePendentes.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFretePendentes.ArrowPersonalized = False
        Me.txtFretePendentes.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Order1First
        Me.txtFretePendentes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFretePendentes.BorderColor = System.Drawing.Color.Teal
        Me.txtFretePendentes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFretePendentes.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFretePendentes.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtFretePendentes.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.[Bigger]
        Me.txtFretePendentes.Location = New System.Drawing.Point(3, 30)
        Me.txtFretePendentes.MaxLength = 888888
        Me.txtFretePendentes.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.txtFretePendentes.MEUDecimais = 2
        Me.txtFretePendentes.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFretePendentes.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFretePendentes.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFretePendentes.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFretePendentes.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFretePendentes.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtFretePendentes.Name = "txtFretePendentes"
        Me.txtFretePendentes.PassaFoco = Me.txtvBCST
        Me.txtFretePendentes.Size = New System.Drawing.Size(171, 35)
        Me.txtFretePendentes.SizeHeight = 25
        Me.txtFretePendentes.TabIndex = 78349
        Me.txtFretePendentes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFretePendentes, "Soma Total dos Pendentes Período")
        Me.txtFretePendentes.UF = Nothing
        Me.txtFretePendentes.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFretePendentes.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Replace
        Me.txtFretePendentes.WaterMarkText = "0,00"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.SolarTextBox1)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.Label83)
        Me.Panel3.Controls.Add(Me.SolarDataPicker_2)
        Me.Panel3.Controls.Add(Me.Label82)
        Me.Panel3.Controls.Add(Me.SolarDataPicker_1)
        Me.Panel3.Controls.Add(Me.Label81)
        Me.Panel3.Controls.Add(Me.txtBoleto)
        Me.Panel3.Controls.Add(Me.Label80)
        Me.Panel3.Controls.Add(Me.Label79)
        Me.Panel3.Controls.Add(Me.SolarComboBox_1)
        Me.Panel3.Controls.Add(Me.txtCriterio)
        Me.Panel3.Controls.Add(Me.optConvertidos)
        Me.Panel3.Controls.Add(Me.optPendentes)
        Me.Panel3.Controls.Add(Me.optTodos)
        Me.Panel3.Controls.Add(Me.dtFinFrete)
        Me.Panel3.Controls.Add(Me.Label76)
        Me.Panel3.Controls.Add(Me.Label77)
        Me.Panel3.Controls.Add(Me.dtInicioFrete)
        Me.Panel3.Controls.Add(Me.ShapeContainer5)
        Me.Panel3.Controls.Add(Me.Label78)
        Me.Panel3.Location = New System.Drawing.Point(5, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(994, 100)
        Me.Panel3.TabIndex = 0
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Image = My.Resources.Resources.refresh32branco
        Me.Button9.Location = New System.Drawing.Point(113, 39)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(34, 57)
        Me.Button9.TabIndex = 78308
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button9, "Atualizar Consulta")
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Red
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(601, 19)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(170, 37)
        Me.Button5.TabIndex = 78307
        Me.Button5.Text = "Novo Frete Avulso"
        Me.ToolTip1.SetToolTip(Me.Button5, "Clique aqui para Lançar Fretes Avulsos")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'SolarTextBox1
        '
        Me.SolarTextBox1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox1.ArrowPersonalized = False
        Me.SolarTextBox1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Order1First
        Me.SolarTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.SolarTextBox1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.SolarTextBox1.Location = New System.Drawing.Point(421, 22)
        Me.SolarTextBox1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.SolarTextBox1.MEUDecimais = 2
        Me.SolarTextBox1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.SolarTextBox1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.SolarTextBox1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.SolarTextBox1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Number
        Me.SolarTextBox1.Name = "SolarTextBox1"
        Me.SolarTextBox1.PassaFoco = Nothing
        Me.SolarTextBox1.Size = New System.Drawing.Size(169, 27)
        Me.SolarTextBox1.SizeHeight = 25
        Me.SolarTextBox1.TabIndex = 78306
        Me.ToolTip1.SetToolTip(Me.SolarTextBox1, "Se Deixar em Branco " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O Sistema Trará TODOS os documentos de acordo com os outros Filtros" & _
        " Selecionados." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Só funciona par" & _
        "a o campo Documento.")
        Me.SolarTextBox1.UF = Nothing
        Me.SolarTextBox1.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarTextBox1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Replace
        Me.SolarTextBox1.WaterMarkText = "Buscar no Resultado"
        '
        'Button4
        '
        Me.Button4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.SystemColors.Highlight
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(775, 18)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(214, 39)
        Me.Button4.TabIndex = 78302
        Me.Button4.Text = "Converter Fretes"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ToolTip1.SetToolTip(Me.Button4, "Marque os Fretes que deseja Converter." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "E clique neste botão para Inic" & _
        "iar o Processo de Conversão.")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label83
        '
        Me.Label83.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label83.Location = New System.Drawing.Point(880, 56)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(89, 16)
        Me.Label83.TabIndex = 78305
        Me.Label83.Text = "Vencimento"
        '
        'SolarDataPicker_2
        '
        Me.SolarDataPicker_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarDataPicker_2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarDataPicker_2.ArrowPersonalized = False
        Me.SolarDataPicker_2.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Order1First
        Me.SolarDataPicker_2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarDataPicker_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarDataPicker_2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarDataPicker_2.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.SolarDataPicker_2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.SolarDataPicker_2.Location = New System.Drawing.Point(884, 72)
        Me.SolarDataPicker_2.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarDataPicker_2.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarDataPicker_2.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.SolarDataPicker_2.Name = "SolarDataPicker_2"
        Me.SolarDataPicker_2.Size = New System.Drawing.Size(104, 25)
        Me.SolarDataPicker_2.SizeHeight = 25
        Me.SolarDataPicker_2.TabIndex = 78301
        Me.SolarDataPicker_2.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.SolarDataPicker_2.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarDataPicker_2.WaterMarkText = "Opcional"
        '
        'Label82
        '
        Me.Label82.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label82.Location = New System.Drawing.Point(772, 56)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(68, 16)
        Me.Label82.TabIndex = 78303
        Me.Label82.Text = "Emissão"
        '
        'SolarDataPicker_1
        '
        Me.SolarDataPicker_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarDataPicker_1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarDataPicker_1.ArrowPersonalized = False
        Me.SolarDataPicker_1.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Order1First
        Me.SolarDataPicker_1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarDataPicker_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarDataPicker_1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarDataPicker_1.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.SolarDataPicker_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.SolarDataPicker_1.Location = New System.Drawing.Point(776, 72)
        Me.SolarDataPicker_1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarDataPicker_1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarDataPicker_1.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.SolarDataPicker_1.Name = "SolarDataPicker_1"
        Me.SolarDataPicker_1.Size = New System.Drawing.Size(104, 25)
        Me.SolarDataPicker_1.SizeHeight = 25
        Me.SolarDataPicker_1.TabIndex = 78300
        Me.SolarDataPicker_1.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.SolarDataPicker_1.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarDataPicker_1.WaterMarkText = "Opcional"
        '
        'Label81
        '
        Me.Label81.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label81.BackColor = System.Drawing.Color.Red
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.White
        Me.Label81.Location = New System.Drawing.Point(601, 1)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(387, 16)
        Me.Label81.TabIndex = 78301
        Me.Label81.Text = "Dados para Conversão."
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtBoleto
        '
        Me.txtBoleto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBoleto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBoleto.ArrowPersonalized = False
        Me.txtBoleto.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Order1First
        Me.txtBoleto.BackColor = System.Drawing.Color.Snow
        Me.txtBoleto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBoleto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoleto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBoleto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoleto.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtBoleto.Location = New System.Drawing.Point(601, 72)
        Me.txtBoleto.MaxLength = 888888
        Me.txtBoleto.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.txtBoleto.MEUDecimais = 2
        Me.txtBoleto.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBoleto.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBoleto.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtBoleto.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBoleto.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBoleto.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa_Numerico
        Me.txtBoleto.Name = "txtBoleto"
        Me.txtBoleto.PassaFoco = Me.txtDocAnexo
        Me.txtBoleto.Size = New System.Drawing.Size(170, 25)
        Me.txtBoleto.SizeHeight = 25
        Me.txtBoleto.TabIndex = 78299
        Me.txtBoleto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBoleto.UF = Nothing
        Me.txtBoleto.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBoleto.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Replace
        Me.txtBoleto.WaterMarkText = "BOLETO"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label80.Location = New System.Drawing.Point(600, 56)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(53, 16)
        Me.Label80.TabIndex = 78300
        Me.Label80.Text = "Boleto"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label79.Location = New System.Drawing.Point(261, 4)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(182, 16)
        Me.Label79.TabIndex = 78146
        Me.Label79.Text = "Escolha por onde Buscar"
        '
        'SolarComboBox_1
        '
        Me.SolarComboBox_1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarComboBox_1.ArrowPersonalized = False
        Me.SolarComboBox_1.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Order1First
        Me.SolarComboBox_1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.SolarComboBox_1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarComboBox_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarComboBox_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SolarComboBox_1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarComboBox_1.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.[Small]
        Me.SolarComboBox_1.FormattingEnabled = True
        Me.SolarComboBox_1.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.SolarComboBox_1.ItemHeight = 17
        Me.SolarComboBox_1.Items.AddRange(New Object() {"CONHECIMENTO", "TRANSPORTADORA", "N.BOLETO", "NOTA VINCULADA", "VALOR DO CONHECIMENTO", "CÓDIGO DA TRANSPORTADORA"})
        Me.SolarComboBox_1.Location = New System.Drawing.Point(264, 23)
        Me.SolarComboBox_1.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SemBloqueio
        Me.SolarComboBox_1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarComboBox_1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarComboBox_1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.SolarComboBox_1.MEUWatermark = "Opcional"
        Me.SolarComboBox_1.Name = "SolarComboBox_1"
        Me.SolarComboBox_1.PassaFoco = Me.txtCCliforAnexo
        Me.SolarComboBox_1.Size = New System.Drawing.Size(154, 25)
        Me.SolarComboBox_1.SizeHeight = 25
        Me.SolarComboBox_1.TabIndex = 78145
        Me.SolarComboBox_1.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarComboBox_1.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Overlay
        Me.SolarComboBox_1.WaterMarkText = "Opcional"
        '
        'txtCriterio
        '
        Me.txtCriterio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCriterio.ArrowPersonalized = False
        Me.txtCriterio.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Order1First
        Me.txtCriterio.BackColor = System.Drawing.SystemColors.Window
        Me.txtCriterio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCriterio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCriterio.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCriterio.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtCriterio.Location = New System.Drawing.Point(264, 70)
        Me.txtCriterio.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.txtCriterio.MEUDecimais = 2
        Me.txtCriterio.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCriterio.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCriterio.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCriterio.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCriterio.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCriterio.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Number
        Me.txtCriterio.Name = "txtCriterio"
        Me.txtCriterio.PassaFoco = Nothing
        Me.txtCriterio.Size = New System.Drawing.Size(326, 27)
        Me.txtCriterio.SizeHeight = 25
        Me.txtCriterio.TabIndex = 5
        Me.txtCriterio.UF = Nothing
        Me.txtCriterio.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCriterio.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Replace
        Me.txtCriterio.WaterMarkText = "Informe o critério para sua Busca."
        '
        'optConvertidos
        '
        Me.optConvertidos.AutoSize = True
        Me.optConvertidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optConvertidos.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.optConvertidos.ForeColor = System.Drawing.Color.Red
        Me.optConvertidos.Location = New System.Drawing.Point(156, 74)
        Me.optConvertidos.Name = "optConvertidos"
        Me.optConvertidos.Size = New System.Drawing.Size(100, 23)
        Me.optConvertidos.TabIndex = 4
        Me.optConvertidos.Text = "Convertidos"
        Me.ToolTip1.SetToolTip(Me.optConvertidos, "Convertidos do período")
        Me.optConvertidos.UseVisualStyleBackColor = True
        '
        'optPendentes
        '
        Me.optPendentes.AutoSize = True
        Me.optPendentes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optPendentes.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.optPendentes.ForeColor = System.Drawing.Color.Red
        Me.optPendentes.Location = New System.Drawing.Point(156, 49)
        Me.optPendentes.Name = "optPendentes"
        Me.optPendentes.Size = New System.Drawing.Size(89, 23)
        Me.optPendentes.TabIndex = 3
        Me.optPendentes.Text = "Pendentes"
        Me.ToolTip1.SetToolTip(Me.optPendentes, "Apenas Pendentes no período")
        Me.optPendentes.UseVisualStyleBackColor = True
        '
        'optTodos
        '
        Me.optTodos.AutoSize = True
        Me.optTodos.Checked = True
        Me.optTodos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optTodos.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.optTodos.ForeColor = System.Drawing.Color.Red
        Me.optTodos.Location = New System.Drawing.Point(156, 27)
        Me.optTodos.Name = "optTodos"
        Me.optTodos.Size = New System.Drawing.Size(62, 23)
        Me.optTodos.TabIndex = 2
        Me.optTodos.TabStop = True
        Me.optTodos.Text = "Todos"
        Me.ToolTip1.SetToolTip(Me.optTodos, "Todos do período")
        Me.optTodos.UseVisualStyleBackColor = True
        '
        'dtFinFrete
        '
        Me.dtFinFrete.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFinFrete.ArrowPersonalized = False
        Me.dtFinFrete.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Order1First
        Me.dtFinFrete.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFinFrete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtFinFrete.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFinFrete.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFinFrete.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFinFrete.Location = New System.Drawing.Point(4, 70)
        Me.dtFinFrete.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFinFrete.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFinFrete.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFinFrete.Name = "dtFinFrete"
        Me.dtFinFrete.Size = New System.Drawing.Size(107, 25)
        Me.dtFinFrete.SizeHeight = 25
        Me.dtFinFrete.TabIndex = 1
        Me.dtFinFrete.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFinFrete.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFinFrete.WaterMarkText = "Opcional"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label76.Location = New System.Drawing.Point(3, 20)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(94, 16)
        Me.Label76.TabIndex = 78142
        Me.Label76.Text = "O Período ..."
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.Label77.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label77.Location = New System.Drawing.Point(1, 1)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(123, 16)
        Me.Label77.TabIndex = 78141
        Me.Label77.Text = "Que estejam entre.."
        '
        'dtInicioFrete
        '
        Me.dtInicioFrete.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicioFrete.ArrowPersonalized = False
        Me.dtInicioFrete.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Order1First
        Me.dtInicioFrete.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicioFrete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtInicioFrete.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicioFrete.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtInicioFrete.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicioFrete.Location = New System.Drawing.Point(4, 39)
        Me.dtInicioFrete.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicioFrete.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicioFrete.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicioFrete.Name = "dtInicioFrete"
        Me.dtInicioFrete.Size = New System.Drawing.Size(107, 25)
        Me.dtInicioFrete.SizeHeight = 25
        Me.dtInicioFrete.TabIndex = 0
        Me.dtInicioFrete.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicioFrete.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicioFrete.WaterMarkText = "Opcional"
        '
        'ShapeContainer5
        '
        Me.ShapeContainer5.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape10, Me.LineShape9, Me.LineShape7})
        Me.ShapeContainer5.Size = New System.Drawing.Size(994, 100)
        Me.ShapeContainer5.TabIndex = 78143
        Me.ShapeContainer5.TabStop = False
        '
        'LineShape10
        '
        Me.LineShape10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape10.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape10.Name = "LineShape10"
        Me.LineShape10.X1 = 595
        Me.LineShape10.X2 = 595
        Me.LineShape10.Y1 = 92
        Me.LineShape10.Y2 = 12
        '
        'LineShape9
        '
        Me.LineShape9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape9.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 257
        Me.LineShape9.X2 = 257
        Me.LineShape9.Y1 = 93
        Me.LineShape9.Y2 = 13
        '
        'LineShape7
        '
        Me.LineShape7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape7.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 149
        Me.LineShape7.X2 = 149
        Me.LineShape7.Y1 = 95
        Me.LineShape7.Y2 = 15
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label78.Location = New System.Drawing.Point(162, 6)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(96, 16)
        Me.Label78.TabIndex = 78144
        Me.Label78.Text = "Que Estejam"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "relacao32Azul.png")
        Me.ImageList1.Images.SetKeyName(1, "dados32Azul.png")
        Me.ImageList1.Images.SetKeyName(2, "anexo128Azul.png")
        Me.ImageList1.Images.SetKeyName(3, "transporteazul32.png")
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
        Me.btnLimpar.Location = New System.Drawing.Point(896, 708)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 78197
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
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
        Me.btnPesquisar.Location = New System.Drawing.Point(385, 708)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 78196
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
        Me.btnExcluir.Location = New System.Drawing.Point(259, 708)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 78195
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
        Me.btnEditar.Location = New System.Drawing.Point(133, 708)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 78194
        Me.btnEditar.Tag = "nao"
        Me.btnEditar.Text = "&Editar"
        Me.btnEditar.UseVisualStyleBackColor = False
        '
        'btnNovo
        '
        Me.btnNovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNovo.AutoSize = True
        Me.btnNovo.BackColor = System.Drawing.Color.LightGray
        Me.btnNovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNovo.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnNovo.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNovo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnNovo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnNovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNovo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.ForeColor = System.Drawing.Color.Black
        Me.btnNovo.Location = New System.Drawing.Point(7, 708)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 78193
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'lblAmbiente
        '
        Me.lblAmbiente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAmbiente.AutoSize = True
        Me.lblAmbiente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAmbiente.Font = New System.Drawing.Font("Arial", 6.0!)
        Me.lblAmbiente.ForeColor = System.Drawing.Color.Red
        Me.lblAmbiente.Location = New System.Drawing.Point(921, 696)
        Me.lblAmbiente.Name = "lblAmbiente"
        Me.lblAmbiente.Size = New System.Drawing.Size(96, 10)
        Me.lblAmbiente.TabIndex = 78198
        Me.lblAmbiente.Text = "Ambiente:  2-Homologação"
        Me.ToolTip1.SetToolTip(Me.lblAmbiente, resources.GetString("lblAmbiente.ToolTip"))
        '
        'picCalc1
        '
        Me.picCalc1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCalc1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCalc1.Image = My.Resources.Resources.calculadora128Vermelho
        Me.picCalc1.Location = New System.Drawing.Point(660, 693)
        Me.picCalc1.Name = "picCalc1"
        Me.picCalc1.Size = New System.Drawing.Size(45, 46)
        Me.picCalc1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCalc1.TabIndex = 78393
        Me.picCalc1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCalc1, "Calculadora")
        '
        'btnCalcularPreco
        '
        Me.btnCalcularPreco.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalcularPreco.AutoSize = True
        Me.btnCalcularPreco.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCalcularPreco.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCalcularPreco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalcularPreco.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCalcularPreco.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCalcularPreco.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCalcularPreco.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnCalcularPreco.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalcularPreco.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnCalcularPreco.ForeColor = System.Drawing.Color.White
        Me.btnCalcularPreco.Image = CType(resources.GetObject("btnCalcularPreco.Image"), System.Drawing.Image)
        Me.btnCalcularPreco.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCalcularPreco.Location = New System.Drawing.Point(709, 693)
        Me.btnCalcularPreco.Name = "btnCalcularPreco"
        Me.btnCalcularPreco.Size = New System.Drawing.Size(45, 46)
        Me.btnCalcularPreco.TabIndex = 78392
        Me.btnCalcularPreco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCalcularPreco, "Reajustar Valores de Compras / Produtos / Vendas")
        Me.btnCalcularPreco.UseVisualStyleBackColor = False
        '
        'btnTransportador
        '
        Me.btnTransportador.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTransportador.BackColor = System.Drawing.Color.SteelBlue
        Me.btnTransportador.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTransportador.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTransportador.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.btnTransportador.ForeColor = System.Drawing.Color.White
        Me.btnTransportador.Image = CType(resources.GetObject("btnTransportador.Image"), System.Drawing.Image)
        Me.btnTransportador.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTransportador.Location = New System.Drawing.Point(757, 693)
        Me.btnTransportador.Name = "btnTransportador"
        Me.btnTransportador.Size = New System.Drawing.Size(45, 46)
        Me.btnTransportador.TabIndex = 78202
        Me.ToolTip1.SetToolTip(Me.btnTransportador, "Dados do Frete")
        Me.btnTransportador.UseVisualStyleBackColor = False
        '
        'btnPbs
        '
        Me.btnPbs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPbs.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnPbs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPbs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPbs.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.btnPbs.ForeColor = System.Drawing.Color.White
        Me.btnPbs.Image = CType(resources.GetObject("btnPbs.Image"), System.Drawing.Image)
        Me.btnPbs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPbs.Location = New System.Drawing.Point(803, 693)
        Me.btnPbs.Name = "btnPbs"
        Me.btnPbs.Size = New System.Drawing.Size(45, 46)
        Me.btnPbs.TabIndex = 78201
        Me.btnPbs.Text = " "
        Me.ToolTip1.SetToolTip(Me.btnPbs, "Observações do Documento")
        Me.btnPbs.UseVisualStyleBackColor = False
        '
        'btnParcelamento
        '
        Me.btnParcelamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnParcelamento.BackColor = System.Drawing.Color.Green
        Me.btnParcelamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnParcelamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnParcelamento.Font = New System.Drawing.Font("Segoe UI Black", 9.25!, System.Drawing.FontStyle.Bold)
        Me.btnParcelamento.ForeColor = System.Drawing.Color.White
        Me.btnParcelamento.Image = CType(resources.GetObject("btnParcelamento.Image"), System.Drawing.Image)
        Me.btnParcelamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnParcelamento.Location = New System.Drawing.Point(848, 693)
        Me.btnParcelamento.Name = "btnParcelamento"
        Me.btnParcelamento.Size = New System.Drawing.Size(45, 46)
        Me.btnParcelamento.TabIndex = 78199
        Me.btnParcelamento.Text = " "
        Me.ToolTip1.SetToolTip(Me.btnParcelamento, "Parcelamento da Compra" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NOTA : Só será gerado contas a pagar caso a o" & _
        "peração interna esteja previamente configurado para isto." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnParcelamento.UseVisualStyleBackColor = False
        '
        'Label66
        '
        Me.Label66.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label66.AutoSize = True
        Me.Label66.ForeColor = System.Drawing.Color.White
        Me.Label66.Location = New System.Drawing.Point(248, 9)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(83, 13)
        Me.Label66.TabIndex = 78200
        Me.Label66.Text = "F3-Ver Produtos"
        Me.ToolTip1.SetToolTip(Me.Label66, "Abre uma janela de pesquisa rápida de produtos.")
        '
        'lblTipoEmissao
        '
        Me.lblTipoEmissao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTipoEmissao.AutoSize = True
        Me.lblTipoEmissao.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblTipoEmissao.ForeColor = System.Drawing.Color.Red
        Me.lblTipoEmissao.Location = New System.Drawing.Point(1009, 8)
        Me.lblTipoEmissao.Name = "lblTipoEmissao"
        Me.lblTipoEmissao.Size = New System.Drawing.Size(96, 14)
        Me.lblTipoEmissao.TabIndex = 78199
        Me.lblTipoEmissao.Text = "Emissão: 1-Normal"
        Me.ToolTip1.SetToolTip(Me.lblTipoEmissao, resources.GetString("lblTipoEmissao.ToolTip"))
        Me.lblTipoEmissao.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'bwMakePdf
        '
        Me.bwMakePdf.WorkerReportsProgress = True
        Me.bwMakePdf.WorkerSupportsCancellation = True
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.DataPropertyName = "xml"
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
    End Sub

End Class
