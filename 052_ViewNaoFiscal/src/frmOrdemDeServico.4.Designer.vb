Partial Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdemDeServico))
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnDados.Controls.Add(Me.dgvProdutos)
        Me.pnDados.Controls.Add(Me.ShapeContainer2)
        Me.pnDados.Controls.Add(Me.Label30)
        Me.pnDados.Location = New System.Drawing.Point(3, 2)
        Me.pnDados.Name = "pnDados"
        Me.pnDados.Size = New System.Drawing.Size(1056, 602)
        Me.pnDados.TabIndex = 77955
        '
        'SolarLabel4
        '
        Me.SolarLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel4.BackColor = System.Drawing.Color.DimGray
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.White
        Me.SolarLabel4.Location = New System.Drawing.Point(658, 447)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(388, 19)
        Me.SolarLabel4.TabIndex = 78407
        Me.SolarLabel4.Text = "OBSERVAÇÔES DO DOCUMENTO / PLACA"
        '
        'txtObsDiversas_1
        '
        Me.txtObsDiversas_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObsDiversas_1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObsDiversas_1.ArrowPersonalized = False
        Me.txtObsDiversas_1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Custom
        Me.txtObsDiversas_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtObsDiversas_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtObsDiversas_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObsDiversas_1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObsDiversas_1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObsDiversas_1.Location = New System.Drawing.Point(658, 466)
        Me.txtObsDiversas_1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Total
        Me.txtObsDiversas_1.MEUDecimais = 2
        Me.txtObsDiversas_1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObsDiversas_1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObsDiversas_1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObsDiversas_1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtObsDiversas_1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObsDiversas_1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Maiusculo
        Me.txtObsDiversas_1.Multiline = True
        Me.txtObsDiversas_1.Name = "txtObsDiversas_1"
        Me.txtObsDiversas_1.PassaFoco = Nothing
        Me.txtObsDiversas_1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObsDiversas_1.Size = New System.Drawing.Size(388, 75)
        Me.txtObsDiversas_1.SizeHeight = 25
        Me.txtObsDiversas_1.TabIndex = 78406
        Me.txtObsDiversas_1.UF = Nothing
        Me.txtObsDiversas_1.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtObsDiversas_1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtObsDiversas_1.WaterMarkText = "Opcional"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(237, 497)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(72, 19)
        Me.SolarLabel3.TabIndex = 78404
        Me.SolarLabel3.Text = "R$ Fábrica"
        '
        'txtFisico_
        '
        Me.txtFisico_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFisico_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFisico_.ArrowPersonalized = False
        Me.txtFisico_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Custom
        Me.txtFisico_.BackColor = System.Drawing.SystemColors.Window
        Me.txtFisico_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFisico_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFisico_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFisico_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFisico_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFisico_.ForeColor = System.Drawing.Color.Black
        Me.txtFisico_.Location = New System.Drawing.Point(6, 516)
        Me.txtFisico_.MaxLength = 8
        Me.txtFisico_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtFisico_.MEUDecimais = 8
        Me.txtFisico_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFisico_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFisico_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFisico_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFisico_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFisico_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtFisico_.Name = "txtFisico_"
        Me.txtFisico_.PassaFoco = Nothing
        Me.txtFisico_.Size = New System.Drawing.Size(112, 25)
        Me.txtFisico_.SizeHeight = 25
        Me.txtFisico_.TabIndex = 78392
        Me.txtFisico_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFisico_.UF = Nothing
        Me.txtFisico_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFisico_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtFisico_.WaterMarkText = ""
        '
        'SolarLabel7
        '
        Me.SolarLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(2, 497)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(95, 19)
        Me.SolarLabel7.TabIndex = 78391
        Me.SolarLabel7.Text = "Estoque Físico"
        '
        'txtFiscal_
        '
        Me.txtFiscal_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFiscal_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFiscal_.ArrowPersonalized = False
        Me.txtFiscal_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Custom
        Me.txtFiscal_.BackColor = System.Drawing.SystemColors.Window
        Me.txtFiscal_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFiscal_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiscal_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiscal_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFiscal_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFiscal_.ForeColor = System.Drawing.Color.Black
        Me.txtFiscal_.Location = New System.Drawing.Point(123, 516)
        Me.txtFiscal_.MaxLength = 8
        Me.txtFiscal_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtFiscal_.MEUDecimais = 8
        Me.txtFiscal_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFiscal_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFiscal_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFiscal_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFiscal_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFiscal_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtFiscal_.Name = "txtFiscal_"
        Me.txtFiscal_.PassaFoco = Nothing
        Me.txtFiscal_.Size = New System.Drawing.Size(112, 25)
        Me.txtFiscal_.SizeHeight = 25
        Me.txtFiscal_.TabIndex = 78390
        Me.txtFiscal_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFiscal_.UF = Nothing
        Me.txtFiscal_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFiscal_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtFiscal_.WaterMarkText = ""
        '
        'SolarLabel8
        '
        Me.SolarLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(119, 497)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(94, 19)
        Me.SolarLabel8.TabIndex = 78389
        Me.SolarLabel8.Text = "Estoque Fiscal"
        '
        'SolarLabel67
        '
        Me.SolarLabel67.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel67.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel67.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel67.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel67.Location = New System.Drawing.Point(338, 447)
        Me.SolarLabel67.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel67.Name = "SolarLabel67"
        Me.SolarLabel67.Size = New System.Drawing.Size(314, 19)
        Me.SolarLabel67.TabIndex = 78388
        Me.SolarLabel67.Text = "Observação / Aplicação do Produto"
        '
        'txtObs_
        '
        Me.txtObs_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtObs_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs_.ArrowPersonalized = False
        Me.txtObs_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Custom
        Me.txtObs_.BackColor = System.Drawing.Color.Red
        Me.txtObs_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObs_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObs_.ForeColor = System.Drawing.Color.White
        Me.txtObs_.Location = New System.Drawing.Point(342, 466)
        Me.txtObs_.MaxLength = 8
        Me.txtObs_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtObs_.MEUDecimais = 2
        Me.txtObs_.MEUFocusColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtObs_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObs_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObs_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObs_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtObs_.Name = "txtObs_"
        Me.txtObs_.PassaFoco = Nothing
        Me.txtObs_.Size = New System.Drawing.Size(310, 25)
        Me.txtObs_.SizeHeight = 25
        Me.txtObs_.TabIndex = 78387
        Me.txtObs_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtObs_.UF = Nothing
        Me.txtObs_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtObs_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtObs_.WaterMarkText = ""
        '
        'txtOriginal_
        '
        Me.txtOriginal_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtOriginal_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOriginal_.ArrowPersonalized = False
        Me.txtOriginal_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Custom
        Me.txtOriginal_.BackColor = System.Drawing.Color.Red
        Me.txtOriginal_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOriginal_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOriginal_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOriginal_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOriginal_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtOriginal_.ForeColor = System.Drawing.Color.White
        Me.txtOriginal_.Location = New System.Drawing.Point(6, 466)
        Me.txtOriginal_.MaxLength = 8
        Me.txtOriginal_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
        Me.txtOriginal_.MEUDecimais = 2
        Me.txtOriginal_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOriginal_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOriginal_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtOriginal_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtOriginal_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtOriginal_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Maiusculo
        Me.txtOriginal_.Name = "txtOriginal_"
        Me.txtOriginal_.PassaFoco = Nothing
        Me.txtOriginal_.Size = New System.Drawing.Size(330, 25)
        Me.txtOriginal_.SizeHeight = 25
        Me.txtOriginal_.TabIndex = 78386
        Me.txtOriginal_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOriginal_.UF = Nothing
        Me.txtOriginal_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtOriginal_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtOriginal_.WaterMarkText = ""
        '
        'SolarLabel20
        '
        Me.SolarLabel20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel20.AutoSize = True
        Me.SolarLabel20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel20.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel20.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel20.Location = New System.Drawing.Point(4, 447)
        Me.SolarLabel20.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel20.Name = "SolarLabel20"
        Me.SolarLabel20.Size = New System.Drawing.Size(57, 19)
        Me.SolarLabel20.TabIndex = 78385
        Me.SolarLabel20.Text = "Original"
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Location = New System.Drawing.Point(3, 431)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1051, 18)
        Me.Label10.TabIndex = 78384
        Me.Label10.Text = resources.GetString("Label10.Text")
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.SteelBlue
        Me.Label52.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Location = New System.Drawing.Point(448, 498)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(99, 14)
        Me.Label52.TabIndex = 78380
        Me.Label52.Text = "TOTAL PRODUTOS"
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label51.BackColor = System.Drawing.Color.SteelBlue
        Me.Label51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Location = New System.Drawing.Point(553, 498)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(99, 14)
        Me.Label51.TabIndex = 78382
        Me.Label51.Text = "TOTAL SERVIÇOS"
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(2, 535)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1051, 18)
        Me.Label4.TabIndex = 78239
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(3, 552)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 17)
        Me.Label3.TabIndex = 78237
        Me.Label3.Text = "Sub Total da O.S"
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(422, 555)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(89, 14)
        Me.Label36.TabIndex = 78234
        Me.Label36.Text = "Total Acréscimos"
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(328, 555)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 14)
        Me.Label34.TabIndex = 78232
        Me.Label34.Text = "Total Descontos"
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(166, 552)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(118, 17)
        Me.Label33.TabIndex = 78231
        Me.Label33.Text = "Valor Total da O.S"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(517, 555)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(36, 14)
        Me.Label29.TabIndex = 78230
        Me.Label29.Text = "%M.G"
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
        Me.lblProdutosVenda.Location = New System.Drawing.Point(106, 179)
        Me.lblProdutosVenda.Name = "lblProdutosVenda"
        Me.lblProdutosVenda.Size = New System.Drawing.Size(829, 239)
        Me.lblProdutosVenda.TabIndex = 78127
        Me.lblProdutosVenda.Text = "Não foi encontrado nenhum registro!"
        Me.lblProdutosVenda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblProdutosVenda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblProdutosVenda.UseVisualStyleBackColor = False
        Me.lblProdutosVenda.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(179, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 17)
        Me.Label1.TabIndex = 78135
        Me.Label1.Text = "Tipo de Ordem de Serviço:"
        '
        'cboTipoOS
        '
        Me.cboTipoOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTipoOS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipoOS.ArrowPersonalized = False
        Me.cboTipoOS.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Custom
        Me.cboTipoOS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipoOS.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipoOS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoOS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipoOS.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipoOS.FormattingEnabled = True
        Me.cboTipoOS.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipoOS.ItemHeight = 17
        Me.cboTipoOS.Items.AddRange(New Object() {"ABERTA", "FECHADA"})
        Me.cboTipoOS.Location = New System.Drawing.Point(352, 81)
        Me.cboTipoOS.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboTipoOS.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipoOS.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipoOS.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboTipoOS.MEUWatermark = "Opcional"
        Me.cboTipoOS.Name = "cboTipoOS"
        Me.cboTipoOS.PassaFoco = Nothing
        Me.cboTipoOS.Size = New System.Drawing.Size(149, 25)
        Me.cboTipoOS.SizeHeight = 25
        Me.cboTipoOS.TabIndex = 78133
        Me.cboTipoOS.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipoOS.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nao
        Me.cboTipoOS.WaterMarkText = "Opcional"
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(516, 85)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(75, 17)
        Me.Label31.TabIndex = 78132
        Me.Label31.Text = "Vendedor :"
        '
        'nsGropuConfig
        '
        Me.nsGropuConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nsGropuConfig.BackColor = System.Drawing.Color.White
        Me.nsGropuConfig.BackgroundImage = My.Resources.Resources.parcelamentoBranco32
        Me.nsGropuConfig.Controls.Add(Me.Label6)
        Me.nsGropuConfig.Controls.Add(Me.txtDoc)
        Me.nsGropuConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.nsGropuConfig.ForeColor = System.Drawing.Color.SteelBlue
        Me.nsGropuConfig.Location = New System.Drawing.Point(898, 5)
        Me.nsGropuConfig.Name = "nsGropuConfig"
        Me.nsGropuConfig.Size = New System.Drawing.Size(153, 70)
        Me.nsGropuConfig.TabIndex = 77974
        Me.nsGropuConfig.TabStop = False
        Me.nsGropuConfig.Text = "Código do Documento"
        '
        'nsGroupPessoa
        '
        Me.nsGroupPessoa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nsGroupPessoa.BackColor = System.Drawing.Color.White
        Me.nsGroupPessoa.Controls.Add(Me.btnCadastroRapido)
        Me.nsGroupPessoa.Controls.Add(Me.picVeiculosClientes)
        Me.nsGroupPessoa.Controls.Add(Me.Label5)
        Me.nsGroupPessoa.Controls.Add(Me.picInfoCliente)
        Me.nsGroupPessoa.Controls.Add(Me.SolarLabel2)
        Me.nsGroupPessoa.Controls.Add(Me.SolarUIButtonRodape2)
        Me.nsGroupPessoa.Controls.Add(Me.picStatus)
        Me.nsGroupPessoa.Controls.Add(Me.picFaturarAcima)
        Me.nsGroupPessoa.Controls.Add(Me.picVIp)
        Me.nsGroupPessoa.Controls.Add(Me.picObsdoCliente)
        Me.nsGroupPessoa.Controls.Add(Me.picFazendaCliente)
        Me.nsGroupPessoa.Controls.Add(Me.picEnderecoCobranca)
        Me.nsGroupPessoa.Controls.Add(Me.txtCClifor)
        Me.nsGroupPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.nsGroupPessoa.ForeColor = System.Drawing.Color.SteelBlue
        Me.nsGroupPessoa.Location = New System.Drawing.Point(409, 2)
        Me.nsGroupPessoa.Name = "nsGroupPessoa"
        Me.nsGroupPessoa.Size = New System.Drawing.Size(483, 73)
        Me.nsGroupPessoa.TabIndex = 77973
        Me.nsGroupPessoa.TabStop = False
        Me.nsGroupPessoa.Text = "Dados do Cliente"
        '
        'picInfoCliente
        '
        Me.picInfoCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInfoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfoCliente.Image = CType(resources.GetObject("picInfoCliente.Image"), System.Drawing.Image)
        Me.picInfoCliente.Location = New System.Drawing.Point(162, 16)
        Me.picInfoCliente.Name = "picInfoCliente"
        Me.picInfoCliente.Size = New System.Drawing.Size(35, 25)
        Me.picInfoCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInfoCliente.TabIndex = 78071
        Me.picInfoCliente.TabStop = False
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(5, 19)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(112, 19)
        Me.SolarLabel2.TabIndex = 78070
        Me.SolarLabel2.Text = "Escolha o Cliente"
        '
        'SolarUIButtonRodape2
        '
        Me.SolarUIButtonRodape2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape2.AutoSize = True
        Me.SolarUIButtonRodape2.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape2.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape2.Image = CType(resources.GetObject("SolarUIButtonRodape2.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(449, 43)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 77993
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'picStatus
        '
        Me.picStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStatus.Image = CType(resources.GetObject("picStatus.Image"), System.Drawing.Image)
        Me.picStatus.Location = New System.Drawing.Point(203, 16)
        Me.picStatus.Name = "picStatus"
        Me.picStatus.Size = New System.Drawing.Size(34, 24)
        Me.picStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStatus.TabIndex = 77877
        Me.picStatus.TabStop = False
        Me.picStatus.Tag = "p"
        '
        'picFaturarAcima
        '
        Me.picFaturarAcima.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFaturarAcima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFaturarAcima.Image = CType(resources.GetObject("picFaturarAcima.Image"), System.Drawing.Image)
        Me.picFaturarAcima.Location = New System.Drawing.Point(243, 16)
        Me.picFaturarAcima.Name = "picFaturarAcima"
        Me.picFaturarAcima.Size = New System.Drawing.Size(34, 24)
        Me.picFaturarAcima.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFaturarAcima.TabIndex = 77876
        Me.picFaturarAcima.TabStop = False
        Me.picFaturarAcima.Tag = "p"
        '
        'picVIp
        '
        Me.picVIp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picVIp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picVIp.Image = CType(resources.GetObject("picVIp.Image"), System.Drawing.Image)
        Me.picVIp.Location = New System.Drawing.Point(283, 16)
        Me.picVIp.Name = "picVIp"
        Me.picVIp.Size = New System.Drawing.Size(34, 24)
        Me.picVIp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picVIp.TabIndex = 77875
        Me.picVIp.TabStop = False
        Me.picVIp.Tag = "p"
        '
        'picObsdoCliente
        '
        Me.picObsdoCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picObsdoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picObsdoCliente.Image = CType(resources.GetObject("picObsdoCliente.Image"), System.Drawing.Image)
        Me.picObsdoCliente.Location = New System.Drawing.Point(323, 16)
        Me.picObsdoCliente.Name = "picObsdoCliente"
        Me.picObsdoCliente.Size = New System.Drawing.Size(34, 24)
        Me.picObsdoCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picObsdoCliente.TabIndex = 77874
        Me.picObsdoCliente.TabStop = False
        Me.picObsdoCliente.Tag = "p"
        '
        'picFazendaCliente
        '
        Me.picFazendaCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFazendaCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFazendaCliente.Image = CType(resources.GetObject("picFazendaCliente.Image"), System.Drawing.Image)
        Me.picFazendaCliente.Location = New System.Drawing.Point(403, 16)
        Me.picFazendaCliente.Name = "picFazendaCliente"
        Me.picFazendaCliente.Size = New System.Drawing.Size(34, 24)
        Me.picFazendaCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFazendaCliente.TabIndex = 77873
        Me.picFazendaCliente.TabStop = False
        Me.picFazendaCliente.Tag = "p"
        '
        'picEnderecoCobranca
        '
        Me.picEnderecoCobranca.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picEnderecoCobranca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEnderecoCobranca.Image = CType(resources.GetObject("picEnderecoCobranca.Image"), System.Drawing.Image)
        Me.picEnderecoCobranca.Location = New System.Drawing.Point(363, 16)
        Me.picEnderecoCobranca.Name = "picEnderecoCobranca"
        Me.picEnderecoCobranca.Size = New System.Drawing.Size(34, 24)
        Me.picEnderecoCobranca.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEnderecoCobranca.TabIndex = 77872
        Me.picEnderecoCobranca.TabStop = False
        Me.picEnderecoCobranca.Tag = "p"
        '
        'ngGroupCOI
        '
        Me.ngGroupCOI.BackColor = System.Drawing.Color.White
        Me.ngGroupCOI.Controls.Add(Me.Label20)
        Me.ngGroupCOI.Controls.Add(Me.SolarLabel1)
        Me.ngGroupCOI.Controls.Add(Me.SolarUIButtonRodape1)
        Me.ngGroupCOI.Controls.Add(Me.cboCOi)
        Me.ngGroupCOI.Controls.Add(Me.picInfoCoi)
        Me.ngGroupCOI.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Bold)
        Me.ngGroupCOI.ForeColor = System.Drawing.Color.SteelBlue
        Me.ngGroupCOI.Location = New System.Drawing.Point(3, 2)
        Me.ngGroupCOI.Name = "ngGroupCOI"
        Me.ngGroupCOI.Size = New System.Drawing.Size(400, 73)
        Me.ngGroupCOI.TabIndex = 77972
        Me.ngGroupCOI.TabStop = False
        Me.ngGroupCOI.Text = "Tipo de Documento ( Operação Interna )"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(6, 19)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(173, 19)
        Me.SolarLabel1.TabIndex = 78069
        Me.SolarLabel1.Text = "Escolha a operação Interna"
        '
        'SolarUIButtonRodape1
        '
        Me.SolarUIButtonRodape1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape1.AutoSize = True
        Me.SolarUIButtonRodape1.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape1.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape1.Image = CType(resources.GetObject("SolarUIButtonRodape1.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(366, 43)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 77992
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'picInfoCoi
        '
        Me.picInfoCoi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfoCoi.Image = CType(resources.GetObject("picInfoCoi.Image"), System.Drawing.Image)
        Me.picInfoCoi.Location = New System.Drawing.Point(359, 16)
        Me.picInfoCoi.Name = "picInfoCoi"
        Me.picInfoCoi.Size = New System.Drawing.Size(35, 25)
        Me.picInfoCoi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInfoCoi.TabIndex = 77870
        Me.picInfoCoi.TabStop = False
        Me.picInfoCoi.Visible = False
        '
        'dgvProdutos
        '
        Me.dgvProdutos.AllowUserToAddRows = False
        Me.dgvProdutos.AllowUserToDeleteRows = False
        Me.dgvProdutos.AllowUserToResizeRows = False
        Me.dgvProdutos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvProdutos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvProdutos.BackgroundColor = System.Drawing.Color.White
        Me.dgvProdutos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvProdutos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgvProdutos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.dgvProdutos.ColumnHeadersHeight = 41
        Me.dgvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CProd, Me.Ref, Me.NProd, Me.UN, Me.qCOM, Me.vUnCom, Me.vDesc, Me.vOutro, Me.vProd, Me.MI, Me.deletar, Me.imTec, Me.CProdX, Me.FEDERAIS, Me.CUSTO, Me.LUCRO, Me.CMC, Me.ID, Me.NCM, Me.Tipo, Me.TProd, Me.TServ, Me.ctec, Me.Documento, Me.qCOM_BK})
        Me.dgvProdutos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvProdutos.EnableHeadersVisualStyles = False
        Me.dgvProdutos.GridColor = System.Drawing.Color.White
        Me.dgvProdutos.Location = New System.Drawing.Point(3, 112)
        Me.dgvProdutos.MultiSelect = False
        Me.dgvProdutos.Name = "dgvProdutos"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.dgvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvProdutos.Size = New System.Drawing.Size(1049, 327)
        Me.dgvProdutos.TabIndex = 78128
        '
        'CProd
        '
        Me.CProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProd.DataPropertyName = "CProd"
        DataGridViewCellStyle31.Format = "00000"
        DataGridViewCellStyle31.NullValue = Nothing
        Me.CProd.DefaultCellStyle = DataGridViewCellStyle31
        Me.CProd.HeaderText = "Código"
        Me.CProd.Name = "CProd"
        Me.CProd.Width = 80
        '
        'Ref
        '
        Me.Ref.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ref.DataPropertyName = "Ref"
        Me.Ref.HeaderText = "Referência"
        Me.Ref.Name = "Ref"
        '
        'NProd
        '
        Me.NProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NProd.DataPropertyName = "NProd"
        Me.NProd.HeaderText = "Descrição do Produto"
        Me.NProd.Name = "NProd"
        '
        'UN
        '
        Me.UN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UN.DataPropertyName = "UN"
        Me.UN.HeaderText = "UN"
        Me.UN.Name = "UN"
        Me.UN.ToolTipText = "Unidade de Medida"
        Me.UN.Width = 40
        '
        'qCOM
        '
        Me.qCOM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.qCOM.DataPropertyName = "qCOM"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N4"
        DataGridViewCellStyle32.NullValue = "1,00"
        Me.qCOM.DefaultCellStyle = DataGridViewCellStyle32
        Me.qCOM.HeaderText = "Quantidade"
        Me.qCOM.Name = "qCOM"
        '
        'vUnCom
        '
        Me.vUnCom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vUnCom.DataPropertyName = "vUnCom"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "N10"
        DataGridViewCellStyle33.NullValue = "0,00"
        Me.vUnCom.DefaultCellStyle = DataGridViewCellStyle33
        Me.vUnCom.HeaderText = "Valor"
        Me.vUnCom.Name = "vUnCom"
        Me.vUnCom.ToolTipText = "Informar o valor unitário de comercialização do produto"
        Me.vUnCom.Width = 120
        '
        'vDesc
        '
        Me.vDesc.DataPropertyName = "vDesc"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.NullValue = "0,00"
        Me.vDesc.DefaultCellStyle = DataGridViewCellStyle34
        Me.vDesc.HeaderText = "Desconto"
        Me.vDesc.Name = "vDesc"
        Me.vDesc.ToolTipText = "Use o sinal de % para aplicar desconto em Percentual"
        Me.vDesc.Width = 96
        '
        'vOutro
        '
        Me.vOutro.DataPropertyName = "vOutro"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.NullValue = "0,00"
        Me.vOutro.DefaultCellStyle = DataGridViewCellStyle35
        Me.vOutro.HeaderText = "Acréscimo"
        Me.vOutro.Name = "vOutro"
        Me.vOutro.ToolTipText = "Este campo só aceita valores em REAIS"
        Me.vOutro.Width = 102
        '
        'vProd
        '
        Me.vProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vProd.DataPropertyName = "vProd"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle36.Format = "N2"
        DataGridViewCellStyle36.NullValue = "0,00"
        Me.vProd.DefaultCellStyle = DataGridViewCellStyle36
        Me.vProd.HeaderText = "Total"
        Me.vProd.Name = "vProd"
        Me.vProd.ReadOnly = True
        Me.vProd.Width = 120
        '
        'MI
        '
        Me.MI.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MI.DataPropertyName = "MI"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle37.Format = "N2"
        DataGridViewCellStyle37.NullValue = "0,00"
        Me.MI.DefaultCellStyle = DataGridViewCellStyle37
        Me.MI.HeaderText = "M.I%"
        Me.MI.Name = "MI"
        Me.MI.ReadOnly = True
        Me.MI.Width = 60
        '
        'deletar
        '
        Me.deletar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.deletar.DefaultCellStyle = DataGridViewCellStyle38
        Me.deletar.HeaderText = "#"
        Me.deletar.Image = CType(resources.GetObject("deletar.Image"), System.Drawing.Image)
        Me.deletar.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.deletar.Name = "deletar"
        Me.deletar.ReadOnly = True
        Me.deletar.ToolTipText = "Deletar Produto Desta Linha"
        Me.deletar.Width = 40
        '
        'imTec
        '
        Me.imTec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.imTec.HeaderText = "#"
        Me.imTec.Image = My.Resources.Resources.tecnico16preto
        Me.imTec.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.imTec.Name = "imTec"
        Me.imTec.ToolTipText = "Escolher um Técnico em Caso de Serviço Prestado."
        Me.imTec.Width = 40
        '
        'CProdX
        '
        Me.CProdX.DataPropertyName = "Cprod"
        Me.CProdX.HeaderText = "CProdX"
        Me.CProdX.Name = "CProdX"
        Me.CProdX.Visible = False
        Me.CProdX.Width = 83
        '
        'FEDERAIS
        '
        Me.FEDERAIS.DataPropertyName = "FEDERAIS"
        DataGridViewCellStyle39.Format = "n2"
        DataGridViewCellStyle39.NullValue = "0,00"
        Me.FEDERAIS.DefaultCellStyle = DataGridViewCellStyle39
        Me.FEDERAIS.HeaderText = "FEDERAIS"
        Me.FEDERAIS.Name = "FEDERAIS"
        Me.FEDERAIS.Visible = False
        Me.FEDERAIS.Width = 99
        '
        'CUSTO
        '
        Me.CUSTO.DataPropertyName = "CUSTO"
        DataGridViewCellStyle40.Format = "n2"
        DataGridViewCellStyle40.NullValue = "0,00"
        Me.CUSTO.DefaultCellStyle = DataGridViewCellStyle40
        Me.CUSTO.HeaderText = "CUSTO"
        Me.CUSTO.Name = "CUSTO"
        Me.CUSTO.Visible = False
        Me.CUSTO.Width = 79
        '
        'LUCRO
        '
        Me.LUCRO.DataPropertyName = "LUCRO"
        DataGridViewCellStyle41.Format = "n2"
        DataGridViewCellStyle41.NullValue = "0,00"
        Me.LUCRO.DefaultCellStyle = DataGridViewCellStyle41
        Me.LUCRO.HeaderText = "LUCRO"
        Me.LUCRO.Name = "LUCRO"
        Me.LUCRO.Visible = False
        Me.LUCRO.Width = 80
        '
        'CMC
        '
        Me.CMC.DataPropertyName = "CMC"
        Me.CMC.HeaderText = "CMC"
        Me.CMC.Name = "CMC"
        Me.CMC.Visible = False
        Me.CMC.Width = 65
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Visible = False
        Me.ID.Width = 49
        '
        'NCM
        '
        Me.NCM.DataPropertyName = "NCM"
        Me.NCM.HeaderText = "NCM"
        Me.NCM.Name = "NCM"
        Me.NCM.Visible = False
        Me.NCM.Width = 67
        '
        'Tipo
        '
        Me.Tipo.DataPropertyName = "Tipo"
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.Visible = False
        Me.Tipo.Width = 64
        '
        'TProd
        '
        Me.TProd.DataPropertyName = "TProd"
        Me.TProd.HeaderText = "TProd"
        Me.TProd.Name = "TProd"
        Me.TProd.Visible = False
        Me.TProd.Width = 73
        '
        'TServ
        '
        Me.TServ.DataPropertyName = "TServ"
        Me.TServ.HeaderText = "TServ"
        Me.TServ.Name = "TServ"
        Me.TServ.Visible = False
        Me.TServ.Width = 70
        '
        'ctec
        '
        Me.ctec.DataPropertyName = "ctec"
        Me.ctec.HeaderText = "ctec"
        Me.ctec.Name = "ctec"
        Me.ctec.Visible = False
        Me.ctec.Width = 61
        '
        'Documento
        '
        Me.Documento.DataPropertyName = "Doc"
        Me.Documento.HeaderText = "Documento"
        Me.Documento.Name = "Documento"
        Me.Documento.Visible = False
        Me.Documento.Width = 112
        '
        'qCOM_BK
        '
        Me.qCOM_BK.DataPropertyName = "qCOM_BK"
        Me.qCOM_BK.HeaderText = "qCOM_BK"
        Me.qCOM_BK.Name = "qCOM_BK"
        Me.qCOM_BK.Visible = False
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape5})
        Me.ShapeContainer2.Size = New System.Drawing.Size(1056, 602)
        Me.ShapeContainer2.TabIndex = 78136
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -2
        Me.LineShape2.X2 = 1162
        Me.LineShape2.Y1 = 107
        Me.LineShape2.Y2 = 107
        '
        'LineShape5
        '
        Me.LineShape5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = -53
        Me.LineShape5.X2 = 1111
        Me.LineShape5.Y1 = 79
        Me.LineShape5.Y2 = 79
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(865, 85)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 17)
        Me.Label30.TabIndex = 78131
        Me.Label30.Text = "Emissão : "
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
        Me.btnNovo.Location = New System.Drawing.Point(6, 615)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 77954
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"

    End Sub

End Class
