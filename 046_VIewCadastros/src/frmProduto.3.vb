Imports Key.BLL
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Menu
Imports DirectX.Capture

Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.txtConsignado.UF = Nothing
        Me.txtConsignado.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtConsignado.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtConsignado.WaterMarkText = ""
        '
        'txtOriginal_
        '
        Me.txtOriginal_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtOriginal_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOriginal_.ArrowPersonalized = False
        Me.txtOriginal_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtOriginal_.BackColor = System.Drawing.Color.Red
        Me.txtOriginal_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOriginal_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOriginal_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOriginal_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOriginal_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtOriginal_.ForeColor = System.Drawing.Color.White
        Me.txtOriginal_.Location = New System.Drawing.Point(249, 383)
        Me.txtOriginal_.MaxLength = 8
        Me.txtOriginal_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtOriginal_.MEUDecimais = 2
        Me.txtOriginal_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOriginal_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOriginal_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtOriginal_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtOriginal_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtOriginal_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtOriginal_.Name = "txtOriginal_"
        Me.txtOriginal_.PassaFoco = Nothing
        Me.txtOriginal_.Size = New System.Drawing.Size(295, 25)
        Me.txtOriginal_.SizeHeight = 25
        Me.txtOriginal_.TabIndex = 78009
        Me.txtOriginal_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOriginal_.UF = Nothing
        Me.txtOriginal_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtOriginal_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtOriginal_.WaterMarkText = ""
        '
        'txtRef_
        '
        Me.txtRef_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRef_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRef_.ArrowPersonalized = False
        Me.txtRef_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtRef_.BackColor = System.Drawing.SystemColors.Window
        Me.txtRef_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRef_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRef_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRef_.Enabled = False
        Me.txtRef_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRef_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtRef_.Location = New System.Drawing.Point(85, 383)
        Me.txtRef_.MaxLength = 8
        Me.txtRef_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtRef_.MEUDecimais = 2
        Me.txtRef_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRef_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRef_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtRef_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRef_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRef_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtRef_.Name = "txtRef_"
        Me.txtRef_.PassaFoco = Nothing
        Me.txtRef_.Size = New System.Drawing.Size(158, 25)
        Me.txtRef_.SizeHeight = 25
        Me.txtRef_.TabIndex = 78007
        Me.txtRef_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRef_.UF = Nothing
        Me.txtRef_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRef_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtRef_.WaterMarkText = ""
        '
        'txtCProd_
        '
        Me.txtCProd_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCProd_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCProd_.ArrowPersonalized = False
        Me.txtCProd_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtCProd_.BackColor = System.Drawing.SystemColors.Window
        Me.txtCProd_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCProd_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCProd_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCProd_.Enabled = False
        Me.txtCProd_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCProd_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtCProd_.Location = New System.Drawing.Point(9, 383)
        Me.txtCProd_.MaxLength = 8
        Me.txtCProd_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtCProd_.MEUDecimais = 2
        Me.txtCProd_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCProd_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCProd_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtCProd_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCProd_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCProd_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtCProd_.Name = "txtCProd_"
        Me.txtCProd_.PassaFoco = Nothing
        Me.txtCProd_.Size = New System.Drawing.Size(70, 25)
        Me.txtCProd_.SizeHeight = 25
        Me.txtCProd_.TabIndex = 78005
        Me.txtCProd_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCProd_.UF = Nothing
        Me.txtCProd_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCProd_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtCProd_.WaterMarkText = ""
        '
        'NsGroupBox3
        '
        Me.NsGroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox3.Controls.Add(Me.txtSTICMS_)
        Me.NsGroupBox3.Controls.Add(Me.SolarLabel17)
        Me.NsGroupBox3.Controls.Add(Me.txtSTCOFINS_)
        Me.NsGroupBox3.Controls.Add(Me.SolarLabel16)
        Me.NsGroupBox3.Controls.Add(Me.txtSTPIS_)
        Me.NsGroupBox3.Controls.Add(Me.SolarLabel15)
        Me.NsGroupBox3.Enabled = False
        Me.NsGroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox3.Location = New System.Drawing.Point(463, 476)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(195, 82)
        Me.NsGroupBox3.TabIndex = 78002
        Me.NsGroupBox3.TabStop = False
        Me.NsGroupBox3.Text = "Situação Tributária"
        '
        'txtSTICMS_
        '
        Me.txtSTICMS_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSTICMS_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSTICMS_.ArrowPersonalized = False
        Me.txtSTICMS_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtSTICMS_.BackColor = System.Drawing.SystemColors.Window
        Me.txtSTICMS_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSTICMS_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSTICMS_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSTICMS_.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSTICMS_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtSTICMS_.Location = New System.Drawing.Point(132, 52)
        Me.txtSTICMS_.MaxLength = 8
        Me.txtSTICMS_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtSTICMS_.MEUDecimais = 2
        Me.txtSTICMS_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSTICMS_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSTICMS_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtSTICMS_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSTICMS_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSTICMS_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtSTICMS_.Name = "txtSTICMS_"
        Me.txtSTICMS_.PassaFoco = Nothing
        Me.txtSTICMS_.Size = New System.Drawing.Size(55, 23)
        Me.txtSTICMS_.SizeHeight = 25
        Me.txtSTICMS_.TabIndex = 78008
        Me.txtSTICMS_.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSTICMS_.UF = Nothing
        Me.txtSTICMS_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSTICMS_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtSTICMS_.WaterMarkText = ""
        '
        'SolarLabel17
        '
        Me.SolarLabel17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel17.AutoSize = True
        Me.SolarLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel17.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel17.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel17.Location = New System.Drawing.Point(128, 27)
        Me.SolarLabel17.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel17.Name = "SolarLabel17"
        Me.SolarLabel17.Size = New System.Drawing.Size(42, 19)
        Me.SolarLabel17.TabIndex = 78007
        Me.SolarLabel17.Text = "ICMS"
        '
        'txtSTCOFINS_
        '
        Me.txtSTCOFINS_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSTCOFINS_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSTCOFINS_.ArrowPersonalized = False
        Me.txtSTCOFINS_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtSTCOFINS_.BackColor = System.Drawing.SystemColors.Window
        Me.txtSTCOFINS_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSTCOFINS_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSTCOFINS_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSTCOFINS_.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSTCOFINS_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtSTCOFINS_.Location = New System.Drawing.Point(72, 52)
        Me.txtSTCOFINS_.MaxLength = 8
        Me.txtSTCOFINS_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtSTCOFINS_.MEUDecimais = 2
        Me.txtSTCOFINS_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSTCOFINS_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSTCOFINS_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtSTCOFINS_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSTCOFINS_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSTCOFINS_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtSTCOFINS_.Name = "txtSTCOFINS_"
        Me.txtSTCOFINS_.PassaFoco = Nothing
        Me.txtSTCOFINS_.Size = New System.Drawing.Size(55, 23)
        Me.txtSTCOFINS_.SizeHeight = 25
        Me.txtSTCOFINS_.TabIndex = 78006
        Me.txtSTCOFINS_.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSTCOFINS_.UF = Nothing
        Me.txtSTCOFINS_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSTCOFINS_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtSTCOFINS_.WaterMarkText = ""
        '
        'SolarLabel16
        '
        Me.SolarLabel16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel16.AutoSize = True
        Me.SolarLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel16.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel16.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel16.Location = New System.Drawing.Point(68, 27)
        Me.SolarLabel16.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel16.Name = "SolarLabel16"
        Me.SolarLabel16.Size = New System.Drawing.Size(57, 19)
        Me.SolarLabel16.TabIndex = 78005
        Me.SolarLabel16.Text = "COFINS"
        '
        'txtSTPIS_
        '
        Me.txtSTPIS_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSTPIS_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSTPIS_.ArrowPersonalized = False
        Me.txtSTPIS_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtSTPIS_.BackColor = System.Drawing.SystemColors.Window
        Me.txtSTPIS_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSTPIS_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSTPIS_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSTPIS_.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSTPIS_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtSTPIS_.Location = New System.Drawing.Point(11, 52)
        Me.txtSTPIS_.MaxLength = 8
        Me.txtSTPIS_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtSTPIS_.MEUDecimais = 2
        Me.txtSTPIS_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSTPIS_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSTPIS_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtSTPIS_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSTPIS_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSTPIS_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtSTPIS_.Name = "txtSTPIS_"
        Me.txtSTPIS_.PassaFoco = Nothing
        Me.txtSTPIS_.Size = New System.Drawing.Size(55, 23)
        Me.txtSTPIS_.SizeHeight = 25
        Me.txtSTPIS_.TabIndex = 78004
        Me.txtSTPIS_.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSTPIS_.UF = Nothing
        Me.txtSTPIS_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSTPIS_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtSTPIS_.WaterMarkText = ""
        '
        'SolarLabel15
        '
        Me.SolarLabel15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel15.AutoSize = True
        Me.SolarLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel15.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel15.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel15.Location = New System.Drawing.Point(12, 28)
        Me.SolarLabel15.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel15.Name = "SolarLabel15"
        Me.SolarLabel15.Size = New System.Drawing.Size(28, 19)
        Me.SolarLabel15.TabIndex = 78003
        Me.SolarLabel15.Text = "PIS"
        '
        'txtNCM_
        '
        Me.txtNCM_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNCM_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNCM_.ArrowPersonalized = False
        Me.txtNCM_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtNCM_.BackColor = System.Drawing.SystemColors.Window
        Me.txtNCM_.BorderColor = System.Drawing.Color.Navy
        Me.txtNCM_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNCM_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNCM_.Enabled = False
        Me.txtNCM_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNCM_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtNCM_.Location = New System.Drawing.Point(346, 511)
        Me.txtNCM_.MaxLength = 8
        Me.txtNCM_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtNCM_.MEUDecimais = 2
        Me.txtNCM_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNCM_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNCM_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtNCM_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNCM_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNCM_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtNCM_.Name = "txtNCM_"
        Me.txtNCM_.PassaFoco = Nothing
        Me.txtNCM_.Size = New System.Drawing.Size(91, 25)
        Me.txtNCM_.SizeHeight = 25
        Me.txtNCM_.TabIndex = 78001
        Me.txtNCM_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNCM_.UF = Nothing
        Me.txtNCM_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNCM_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtNCM_.WaterMarkText = ""
        '
        'SolarLabel14
        '
        Me.SolarLabel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel14.AutoSize = True
        Me.SolarLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel14.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel14.Location = New System.Drawing.Point(342, 492)
        Me.SolarLabel14.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel14.Name = "SolarLabel14"
        Me.SolarLabel14.Size = New System.Drawing.Size(41, 19)
        Me.SolarLabel14.TabIndex = 78000
        Me.SolarLabel14.Text = "NCM"
        '
        'txtVencimento_
        '
        Me.txtVencimento_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtVencimento_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVencimento_.ArrowPersonalized = False
        Me.txtVencimento_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtVencimento_.BackColor = System.Drawing.SystemColors.Window
        Me.txtVencimento_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtVencimento_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVencimento_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVencimento_.Enabled = False
        Me.txtVencimento_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVencimento_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtVencimento_.Location = New System.Drawing.Point(244, 511)
        Me.txtVencimento_.MaxLength = 8
        Me.txtVencimento_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtVencimento_.MEUDecimais = 2
        Me.txtVencimento_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVencimento_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVencimento_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtVencimento_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVencimento_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVencimento_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtVencimento_.Name = "txtVencimento_"
        Me.txtVencimento_.PassaFoco = Nothing
        Me.txtVencimento_.Size = New System.Drawing.Size(96, 25)
        Me.txtVencimento_.SizeHeight = 25
        Me.txtVencimento_.TabIndex = 77999
        Me.txtVencimento_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVencimento_.UF = Nothing
        Me.txtVencimento_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVencimento_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtVencimento_.WaterMarkText = ""
        '
        'SolarLabel13
        '
        Me.SolarLabel13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel13.AutoSize = True
        Me.SolarLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel13.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel13.Location = New System.Drawing.Point(240, 492)
        Me.SolarLabel13.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel13.Name = "SolarLabel13"
        Me.SolarLabel13.Size = New System.Drawing.Size(81, 19)
        Me.SolarLabel13.TabIndex = 77998
        Me.SolarLabel13.Text = "Vencimento"
        '
        'txtVPrazo_
        '
        Me.txtVPrazo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVPrazo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVPrazo_.ArrowPersonalized = False
        Me.txtVPrazo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtVPrazo_.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtVPrazo_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVPrazo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVPrazo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVPrazo_.Enabled = False
        Me.txtVPrazo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVPrazo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtVPrazo_.Location = New System.Drawing.Point(681, 511)
        Me.txtVPrazo_.MaxLength = 8
        Me.txtVPrazo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtVPrazo_.MEUDecimais = 2
        Me.txtVPrazo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVPrazo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVPrazo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtVPrazo_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVPrazo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVPrazo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtVPrazo_.Name = "txtVPrazo_"
        Me.txtVPrazo_.PassaFoco = Nothing
        Me.txtVPrazo_.Size = New System.Drawing.Size(112, 25)
        Me.txtVPrazo_.SizeHeight = 25
        Me.txtVPrazo_.TabIndex = 77997
        Me.txtVPrazo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVPrazo_.UF = Nothing
        Me.txtVPrazo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVPrazo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtVPrazo_.WaterMarkText = ""
        '
        'SolarLabel12
        '
        Me.SolarLabel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel12.AutoSize = True
        Me.SolarLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel12.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel12.Location = New System.Drawing.Point(694, 486)
        Me.SolarLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel12.Name = "SolarLabel12"
        Me.SolarLabel12.Size = New System.Drawing.Size(99, 19)
        Me.SolarLabel12.TabIndex = 77996
        Me.SolarLabel12.Text = "Valor à PRAZO"
        '
        'txtVVista_
        '
        Me.txtVVista_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVVista_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVVista_.ArrowPersonalized = False
        Me.txtVVista_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtVVista_.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtVVista_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVVista_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVVista_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVVista_.Enabled = False
        Me.txtVVista_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVVista_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtVVista_.Location = New System.Drawing.Point(799, 511)
        Me.txtVVista_.MaxLength = 8
        Me.txtVVista_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtVVista_.MEUDecimais = 2
        Me.txtVVista_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVVista_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVVista_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtVVista_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVVista_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVVista_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtVVista_.Name = "txtVVista_"
        Me.txtVVista_.PassaFoco = Nothing
        Me.txtVVista_.Size = New System.Drawing.Size(112, 25)
        Me.txtVVista_.SizeHeight = 25
        Me.txtVVista_.TabIndex = 77995
        Me.txtVVista_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVVista_.UF = Nothing
        Me.txtVVista_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVVista_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtVVista_.WaterMarkText = ""
        '
        'SolarLabel11
        '
        Me.SolarLabel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel11.AutoSize = True
        Me.SolarLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel11.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel11.Location = New System.Drawing.Point(821, 486)
        Me.SolarLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel11.Name = "SolarLabel11"
        Me.SolarLabel11.Size = New System.Drawing.Size(90, 19)
        Me.SolarLabel11.TabIndex = 77994
        Me.SolarLabel11.Text = "Valor à VISTA"
        '
        'txtVMinimo_
        '
        Me.txtVMinimo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVMinimo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVMinimo_.ArrowPersonalized = False
        Me.txtVMinimo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtVMinimo_.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtVMinimo_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVMinimo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVMinimo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVMinimo_.Enabled = False
        Me.txtVMinimo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVMinimo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtVMinimo_.Location = New System.Drawing.Point(917, 511)
        Me.txtVMinimo_.MaxLength = 8
        Me.txtVMinimo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtVMinimo_.MEUDecimais = 2
        Me.txtVMinimo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVMinimo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVMinimo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtVMinimo_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVMinimo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVMinimo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtVMinimo_.Name = "txtVMinimo_"
        Me.txtVMinimo_.PassaFoco = Nothing
        Me.txtVMinimo_.Size = New System.Drawing.Size(112, 25)
        Me.txtVMinimo_.SizeHeight = 25
        Me.txtVMinimo_.TabIndex = 77993
        Me.txtVMinimo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVMinimo_.UF = Nothing
        Me.txtVMinimo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVMinimo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtVMinimo_.WaterMarkText = ""
        '
        'SolarLabel10
        '
        Me.SolarLabel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel10.AutoSize = True
        Me.SolarLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel10.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel10.Location = New System.Drawing.Point(938, 486)
        Me.SolarLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel10.Name = "SolarLabel10"
        Me.SolarLabel10.Size = New System.Drawing.Size(91, 19)
        Me.SolarLabel10.TabIndex = 77992
        Me.SolarLabel10.Text = "Valor Mínimo"
        '
        'txtVPromo_
        '
        Me.txtVPromo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVPromo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVPromo_.ArrowPersonalized = False
        Me.txtVPromo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtVPromo_.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtVPromo_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVPromo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVPromo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVPromo_.Enabled = False
        Me.txtVPromo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVPromo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtVPromo_.Location = New System.Drawing.Point(1035, 511)
        Me.txtVPromo_.MaxLength = 8
        Me.txtVPromo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtVPromo_.MEUDecimais = 2
        Me.txtVPromo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVPromo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVPromo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtVPromo_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVPromo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVPromo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtVPromo_.Name = "txtVPromo_"
        Me.txtVPromo_.PassaFoco = Nothing
        Me.txtVPromo_.Size = New System.Drawing.Size(112, 25)
        Me.txtVPromo_.SizeHeight = 25
        Me.txtVPromo_.TabIndex = 77991
        Me.txtVPromo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVPromo_.UF = Nothing
        Me.txtVPromo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVPromo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtVPromo_.WaterMarkText = ""
        '
        'SolarLabel9
        '
        Me.SolarLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel9.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel9.Location = New System.Drawing.Point(1041, 486)
        Me.SolarLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(106, 19)
        Me.SolarLabel9.TabIndex = 77990
        Me.SolarLabel9.Text = "Valor Promoção"
        '
        'txtFisico_
        '
        Me.txtFisico_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFisico_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFisico_.ArrowPersonalized = False
        Me.txtFisico_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtFisico_.BackColor = System.Drawing.SystemColors.Window
        Me.txtFisico_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFisico_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFisico_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFisico_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFisico_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtFisico_.ForeColor = System.Drawing.Color.Black
        Me.txtFisico_.Location = New System.Drawing.Point(9, 511)
        Me.txtFisico_.MaxLength = 8
        Me.txtFisico_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtFisico_.MEUDecimais = 8
        Me.txtFisico_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFisico_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFisico_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtFisico_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFisico_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFisico_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtFisico_.Name = "txtFisico_"
        Me.txtFisico_.PassaFoco = Nothing
        Me.txtFisico_.Size = New System.Drawing.Size(112, 25)
        Me.txtFisico_.SizeHeight = 25
        Me.txtFisico_.TabIndex = 77989
        Me.txtFisico_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFisico_.UF = Nothing
        Me.txtFisico_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFisico_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtFisico_.WaterMarkText = ""
        '
        'SolarLabel7
        '
        Me.SolarLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(5, 492)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(95, 19)
        Me.SolarLabel7.TabIndex = 77988
        Me.SolarLabel7.Text = "Estoque Físico"
        '
        'txtFiscal_
        '
        Me.txtFiscal_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFiscal_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFiscal_.ArrowPersonalized = False
        Me.txtFiscal_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtFiscal_.BackColor = System.Drawing.SystemColors.Window
        Me.txtFiscal_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFiscal_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiscal_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiscal_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFiscal_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtFiscal_.ForeColor = System.Drawing.Color.Black
        Me.txtFiscal_.Location = New System.Drawing.Point(126, 511)
        Me.txtFiscal_.MaxLength = 8
        Me.txtFiscal_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtFiscal_.MEUDecimais = 8
        Me.txtFiscal_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFiscal_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFiscal_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtFiscal_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFiscal_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFiscal_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtFiscal_.Name = "txtFiscal_"
        Me.txtFiscal_.PassaFoco = Nothing
        Me.txtFiscal_.Size = New System.Drawing.Size(112, 25)
        Me.txtFiscal_.SizeHeight = 25
        Me.txtFiscal_.TabIndex = 77987
        Me.txtFiscal_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFiscal_.UF = Nothing
        Me.txtFiscal_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFiscal_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtFiscal_.WaterMarkText = ""
        '
        'SolarLabel8
        '
        Me.SolarLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(122, 492)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(94, 19)
        Me.SolarLabel8.TabIndex = 77986
        Me.SolarLabel8.Text = "Estoque Fiscal"
        '
        'txtMaximo_
        '
        Me.txtMaximo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaximo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMaximo_.ArrowPersonalized = False
        Me.txtMaximo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtMaximo_.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaximo_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMaximo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaximo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaximo_.Enabled = False
        Me.txtMaximo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMaximo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtMaximo_.Location = New System.Drawing.Point(917, 438)
        Me.txtMaximo_.MaxLength = 8
        Me.txtMaximo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtMaximo_.MEUDecimais = 2
        Me.txtMaximo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMaximo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMaximo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtMaximo_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtMaximo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtMaximo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtMaximo_.Name = "txtMaximo_"
        Me.txtMaximo_.PassaFoco = Nothing
        Me.txtMaximo_.Size = New System.Drawing.Size(112, 25)
        Me.txtMaximo_.SizeHeight = 25
        Me.txtMaximo_.TabIndex = 77984
        Me.txtMaximo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMaximo_.UF = Nothing
        Me.txtMaximo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtMaximo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtMaximo_.WaterMarkText = ""
        '
        'SolarLabel6
        '
        Me.SolarLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel6.Location = New System.Drawing.Point(971, 419)
        Me.SolarLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(58, 19)
        Me.SolarLabel6.TabIndex = 77983
        Me.SolarLabel6.Text = "Máximo"
        '
        'txtMinimo_
        '
        Me.txtMinimo_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMinimo_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMinimo_.ArrowPersonalized = False
        Me.txtMinimo_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtMinimo_.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinimo_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMinimo_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMinimo_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinimo_.Enabled = False
        Me.txtMinimo_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMinimo_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtMinimo_.Location = New System.Drawing.Point(1035, 438)
        Me.txtMinimo_.MaxLength = 8
        Me.txtMinimo_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtMinimo_.MEUDecimais = 2
        Me.txtMinimo_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMinimo_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMinimo_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtMinimo_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtMinimo_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtMinimo_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtMinimo_.Name = "txtMinimo_"
        Me.txtMinimo_.PassaFoco = Nothing
        Me.txtMinimo_.Size = New System.Drawing.Size(112, 25)
        Me.txtMinimo_.SizeHeight = 25
        Me.txtMinimo_.TabIndex = 77982
        Me.txtMinimo_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMinimo_.UF = Nothing
        Me.txtMinimo_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtMinimo_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtMinimo_.WaterMarkText = ""
        '
        'SolarLabel5
        '
        Me.SolarLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel5.Location = New System.Drawing.Point(1091, 419)
        Me.SolarLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(56, 19)
        Me.SolarLabel5.TabIndex = 77981
        Me.SolarLabel5.Text = "Mínimo"
        '
        'txtLocal_
        '
        Me.txtLocal_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocal_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtLocal_.ArrowPersonalized = False
        Me.txtLocal_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtLocal_.BackColor = System.Drawing.SystemColors.Window
        Me.txtLocal_.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtLocal_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocal_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocal_.Enabled = False
        Me.txtLocal_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLocal_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtLocal_.Location = New System.Drawing.Point(643, 438)
        Me.txtLocal_.MaxLength = 8
        Me.txtLocal_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nenhum
        Me.txtLocal_.MEUDecimais = 2
        Me.txtLocal_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtLocal_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtLocal_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.txtnaoobr
        Me.txtLocal_.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtLocal_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtLocal_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.txtCusto
        Me.txtLocal_.Name = "txtLocal_"
        Me.txtLocal_.PassaFoco = Nothing
        Me.txtLocal_.Size = New System.Drawing.Size(191, 25)
        Me.txtLocal_.SizeHeight = 25
        Me.txtLocal_.TabIndex = 77980
        Me.txtLocal_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLocal_.UF = Nothing
        Me.txtLocal_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtLocal_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.PadraoComWaterMark
        Me.txtLocal_.WaterMarkText = ""
        '
        'SolarLabel4
        '
        Me.SolarLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(639, 419)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(77, 19)
        Me.SolarLabel4.TabIndex = 77979
        Me.SolarLabel4.Text = "Localização"
        '
        'txtSecao_
        '
        Me.txtSecao_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSecao_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSecao_.ArrowPersonalized = False
        Me.txtSecao_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.au0
        Me.txtSecao_.BackColor = System.Drawing.SystemColors.Window
        Me.txtSecao_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
    End Sub

End Class
