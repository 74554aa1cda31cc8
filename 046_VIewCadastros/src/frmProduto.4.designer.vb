Partial Class frmProduto
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProduto))
        Me.pnCadastros.Controls.Add(Me.btnRemover)
        Me.pnCadastros.Controls.Add(Me.Text1)
        Me.pnCadastros.Controls.Add(Me.SolarLabel31)
        Me.pnCadastros.Controls.Add(Me.txtQEmb)
        Me.pnCadastros.Controls.Add(Me.SolarLabel30)
        Me.pnCadastros.Controls.Add(Me.txtUN2)
        Me.pnCadastros.Controls.Add(Me.SolarLabel29)
        Me.pnCadastros.Controls.Add(Me.txtUN1)
        Me.pnCadastros.Controls.Add(Me.SolarLabel28)
        Me.pnCadastros.Controls.Add(Me.SolarLabel27)
        Me.pnCadastros.Controls.Add(Me.txtProdXML)
        Me.pnCadastros.Controls.Add(Me.MetroLabel14)
        Me.pnCadastros.Controls.Add(Me.txtLocal)
        Me.pnCadastros.Controls.Add(Me.SolarLabel26)
        Me.pnCadastros.Controls.Add(Me.SolarUIButtonRodape2)
        Me.pnCadastros.Controls.Add(Me.txtCSec)
        Me.pnCadastros.Controls.Add(Me.SolarLabel25)
        Me.pnCadastros.Controls.Add(Me.txtCSub)
        Me.pnCadastros.Controls.Add(Me.SolarLabel24)
        Me.pnCadastros.Controls.Add(Me.txtCGru)
        Me.pnCadastros.Controls.Add(Me.MetroLabel12)
        Me.pnCadastros.Controls.Add(Me.SolarLabel23)
        Me.pnCadastros.Controls.Add(Me.txtNProd)
        Me.pnCadastros.Controls.Add(Me.SolarLabel22)
        Me.pnCadastros.Controls.Add(Me.txtNOrig)
        Me.pnCadastros.Controls.Add(Me.SolarLabel21)
        Me.pnCadastros.Controls.Add(Me.txtRef)
        Me.pnCadastros.Controls.Add(Me.MetroLabel7)
        Me.pnCadastros.Controls.Add(Me.lblCprod)
        Me.pnCadastros.Controls.Add(Me.ShapeContainer2)
        Me.pnCadastros.Controls.Add(Me.Label12)
        Me.pnCadastros.Controls.Add(Me.Label11)
        Me.pnCadastros.Controls.Add(Me.Label10)
        Me.pnCadastros.Controls.Add(Me.Label9)
        Me.pnCadastros.Controls.Add(Me.Label8)
        Me.pnCadastros.Controls.Add(Me.Label7)
        Me.pnCadastros.Controls.Add(Me.Label6)
        Me.pnCadastros.Controls.Add(Me.Label55)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(1148, 589)
        Me.pnCadastros.TabIndex = 0
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = Global.VIew.Cadastros.My.Resources.Resources.similares128Preto
        Me.PictureBox6.Location = New System.Drawing.Point(230, 6)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(26, 25)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 78318
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Tag = "p"
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Produtos Similares")
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = Global.VIew.Cadastros.My.Resources.Resources.agrupados128Preto
        Me.PictureBox5.Location = New System.Drawing.Point(200, 6)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(26, 25)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 78317
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Tag = "p"
        Me.ToolTip1.SetToolTip(Me.PictureBox5, "Produtos Agrupados")
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = Global.VIew.Cadastros.My.Resources.Resources.atualizar128Verde
        Me.PictureBox4.Location = New System.Drawing.Point(523, 219)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(23, 19)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 78316
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, resources.GetString("PictureBox4.ToolTip"))
        '
        'PictureBox11
        '
        Me.PictureBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Image = Global.VIew.Cadastros.My.Resources.Resources.atualizar128Verde
        Me.PictureBox11.Location = New System.Drawing.Point(694, 219)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(23, 19)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabIndex = 78315
        Me.PictureBox11.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox11, resources.GetString("PictureBox11.ToolTip"))
        '
        'txtFabrica
        '
        Me.txtFabrica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFabrica.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFabrica.ArrowPersonalized = False
        Me.txtFabrica.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtFabrica.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFabrica.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFabrica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFabrica.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFabrica.Enabled = False
        Me.txtFabrica.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFabrica.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFabrica.ForeColor = System.Drawing.Color.Black
        Me.txtFabrica.Location = New System.Drawing.Point(393, 500)
        Me.txtFabrica.MaxLength = 8
        Me.txtFabrica.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtFabrica.MEUDecimais = 8
        Me.txtFabrica.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFabrica.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFabrica.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtFabrica.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFabrica.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFabrica.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeric
        Me.txtFabrica.Name = "txtFabrica"
        Me.txtFabrica.PassaFoco = Nothing
        Me.txtFabrica.Size = New System.Drawing.Size(112, 25)
        Me.txtFabrica.SizeHeight = 25
        Me.txtFabrica.TabIndex = 78314
        Me.txtFabrica.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFabrica.UF = Nothing
        Me.txtFabrica.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFabrica.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Enable
        Me.txtFabrica.WaterMarkText = ""
        '
        'SolarLabel62
        '
        Me.SolarLabel62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel62.AutoSize = True
        Me.SolarLabel62.BackColor = System.Drawing.Color.White
        Me.SolarLabel62.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel62.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SolarLabel62.Location = New System.Drawing.Point(389, 481)
        Me.SolarLabel62.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel62.Name = "SolarLabel62"
        Me.SolarLabel62.Size = New System.Drawing.Size(112, 19)
        Me.SolarLabel62.TabIndex = 78313
        Me.SolarLabel62.Text = "Valor de Compra"
        '
        'txtUVen
        '
        Me.txtUVen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUVen.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUVen.ArrowPersonalized = False
        Me.txtUVen.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtUVen.BackColor = System.Drawing.SystemColors.Window
        Me.txtUVen.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUVen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUVen.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUVen.Enabled = False
        Me.txtUVen.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUVen.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtUVen.ForeColor = System.Drawing.Color.Black
        Me.txtUVen.Location = New System.Drawing.Point(393, 453)
        Me.txtUVen.MaxLength = 8
        Me.txtUVen.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtUVen.MEUDecimais = 8
        Me.txtUVen.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUVen.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUVen.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtUVen.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtUVen.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtUVen.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeric
        Me.txtUVen.Name = "txtUVen"
        Me.txtUVen.PassaFoco = Nothing
        Me.txtUVen.Size = New System.Drawing.Size(112, 25)
        Me.txtUVen.SizeHeight = 25
        Me.txtUVen.TabIndex = 78312
        Me.txtUVen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtUVen.UF = Nothing
        Me.txtUVen.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUVen.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Enable
        Me.txtUVen.WaterMarkText = ""
        '
        'SolarLabel61
        '
        Me.SolarLabel61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel61.AutoSize = True
        Me.SolarLabel61.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel61.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel61.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel61.Location = New System.Drawing.Point(389, 434)
        Me.SolarLabel61.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel61.Name = "SolarLabel61"
        Me.SolarLabel61.Size = New System.Drawing.Size(95, 19)
        Me.SolarLabel61.TabIndex = 78311
        Me.SolarLabel61.Text = "Ulti. Venda R$"
        '
        'SolarLabel60
        '
        Me.SolarLabel60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel60.AutoSize = True
        Me.SolarLabel60.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel60.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel60.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel60.Location = New System.Drawing.Point(507, 481)
        Me.SolarLabel60.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel60.Name = "SolarLabel60"
        Me.SolarLabel60.Size = New System.Drawing.Size(65, 19)
        Me.SolarLabel60.TabIndex = 78074
        Me.SolarLabel60.Text = "Custo R$"
        '
        'txtCMC
        '
        Me.txtCMC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCMC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCMC.ArrowPersonalized = False
        Me.txtCMC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtCMC.BackColor = System.Drawing.SystemColors.Window
        Me.txtCMC.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCMC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCMC.Enabled = False
        Me.txtCMC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCMC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCMC.ForeColor = System.Drawing.Color.Black
        Me.txtCMC.Location = New System.Drawing.Point(511, 500)
        Me.txtCMC.MaxLength = 8
        Me.txtCMC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtCMC.MEUDecimais = 8
        Me.txtCMC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCMC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCMC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCMC.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCMC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCMC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeric
        Me.txtCMC.Name = "txtCMC"
        Me.txtCMC.PassaFoco = Nothing
        Me.txtCMC.Size = New System.Drawing.Size(112, 25)
        Me.txtCMC.SizeHeight = 25
        Me.txtCMC.TabIndex = 78075
        Me.txtCMC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCMC.UF = Nothing
        Me.txtCMC.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCMC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Enable
        Me.txtCMC.WaterMarkText = ""
        '
        'txtUCompra
        '
        Me.txtUCompra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUCompra.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUCompra.ArrowPersonalized = False
        Me.txtUCompra.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtUCompra.BackColor = System.Drawing.SystemColors.Window
        Me.txtUCompra.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUCompra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUCompra.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUCompra.Enabled = False
        Me.txtUCompra.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUCompra.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtUCompra.ForeColor = System.Drawing.Color.Black
        Me.txtUCompra.Location = New System.Drawing.Point(511, 453)
        Me.txtUCompra.MaxLength = 8
        Me.txtUCompra.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtUCompra.MEUDecimais = 8
        Me.txtUCompra.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUCompra.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUCompra.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtUCompra.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtUCompra.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtUCompra.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeric
        Me.txtUCompra.Name = "txtUCompra"
        Me.txtUCompra.PassaFoco = Nothing
        Me.txtUCompra.Size = New System.Drawing.Size(112, 25)
        Me.txtUCompra.SizeHeight = 25
        Me.txtUCompra.TabIndex = 78073
        Me.txtUCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtUCompra.UF = Nothing
        Me.txtUCompra.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUCompra.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Enable
        Me.txtUCompra.WaterMarkText = ""
        '
        'SolarLabel59
        '
        Me.SolarLabel59.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel59.AutoSize = True
        Me.SolarLabel59.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel59.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel59.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel59.Location = New System.Drawing.Point(507, 434)
        Me.SolarLabel59.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel59.Name = "SolarLabel59"
        Me.SolarLabel59.Size = New System.Drawing.Size(106, 19)
        Me.SolarLabel59.TabIndex = 78072
        Me.SolarLabel59.Text = "Ulti. Compra R$"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(642, 330)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.picFotoX)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.SolarUIButtonRodape5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnBuscarFoto)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnRemoveImagem)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtFoto)
        Me.SplitContainer1.Panel1.Controls.Add(Me.picFoto)
        Me.SplitContainer1.Panel1.Controls.Add(Me.SolarLabel47)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkAEspec)
        Me.SplitContainer1.Panel1.Controls.Add(Me.KachClazz4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.optHa)
        Me.SplitContainer1.Panel1.Controls.Add(Me.KachClazz3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.optEs)
        Me.SplitContainer1.Panel1.Controls.Add(Me.KachClazz2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Check4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.KachClazz1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ShapeContainer6)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.chkPromo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtVMinimo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtVPrazo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtVPromo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtVVista)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtFiscal)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SolarLabel54)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SolarLabel53)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtFisico)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ShapeContainer5)
        Me.SplitContainer1.Size = New System.Drawing.Size(506, 256)
        Me.SplitContainer1.SplitterDistance = 205
        Me.SplitContainer1.TabIndex = 78310
        '
        'picFotoX
        '
        Me.picFotoX.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFotoX.BackColor = System.Drawing.Color.White
        Me.picFotoX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFotoX.Image = Global.VIew.Cadastros.My.Resources.Resources.semFotoPreto128
        Me.picFotoX.Location = New System.Drawing.Point(209, 3)
        Me.picFotoX.Name = "picFotoX"
        Me.picFotoX.Size = New System.Drawing.Size(261, 272)
        Me.picFotoX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFotoX.TabIndex = 78317
        Me.picFotoX.TabStop = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Green
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(34, 73)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(25, 25)
        Me.Button3.TabIndex = 78316
        Me.Button3.Tag = "t"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button3, "Clique aqui para CONFIRMAR A FOTO.")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(3, 73)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 25)
        Me.Button2.TabIndex = 78315
        Me.Button2.Tag = "t"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button2, "Clique aqui para CAPTURAR UMA FOTO do documento  que  IDENTIFICA o Pagamento ou " & _
        "Recebimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "É NECESSÁRIO UMA WEBCAM")
        Me.Button2.UseVisualStyleBackColor = False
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
        Me.SolarUIButtonRodape5.Image = Global.VIew.Cadastros.My.Resources.Resources.zoom_tool
        Me.SolarUIButtonRodape5.Location = New System.Drawing.Point(476, 64)
        Me.SolarUIButtonRodape5.Name = "SolarUIButtonRodape5"
        Me.SolarUIButtonRodape5.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape5.TabIndex = 78071
        Me.SolarUIButtonRodape5.Tag = "A"
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape5, "Ampliar Imagem ou Voltar ao Tamanho Original")
        Me.SolarUIButtonRodape5.UseVisualStyleBackColor = False
        '
        'btnBuscarFoto
        '
        Me.btnBuscarFoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuscarFoto.AutoSize = True
        Me.btnBuscarFoto.BackColor = System.Drawing.Color.LightGray
        Me.btnBuscarFoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarFoto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBuscarFoto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnBuscarFoto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnBuscarFoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscarFoto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscarFoto.ForeColor = System.Drawing.Color.Black
        Me.btnBuscarFoto.Image = Global.VIew.Cadastros.My.Resources.Resources.search_in_folder_16
        Me.btnBuscarFoto.Location = New System.Drawing.Point(476, 3)
        Me.btnBuscarFoto.Name = "btnBuscarFoto"
        Me.btnBuscarFoto.Size = New System.Drawing.Size(25, 25)
        Me.btnBuscarFoto.TabIndex = 78044
        Me.btnBuscarFoto.UseVisualStyleBackColor = False
        '
        'btnRemoveImagem
        '
        Me.btnRemoveImagem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveImagem.AutoSize = True
        Me.btnRemoveImagem.BackColor = System.Drawing.Color.LightGray
        Me.btnRemoveImagem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRemoveImagem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemoveImagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnRemoveImagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnRemoveImagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveImagem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveImagem.ForeColor = System.Drawing.Color.Black
        Me.btnRemoveImagem.Image = Global.VIew.Cadastros.My.Resources.Resources.vassoura_16
        Me.btnRemoveImagem.Location = New System.Drawing.Point(476, 33)
        Me.btnRemoveImagem.Name = "btnRemoveImagem"
        Me.btnRemoveImagem.Size = New System.Drawing.Size(25, 25)
        Me.btnRemoveImagem.TabIndex = 78046
        Me.btnRemoveImagem.UseVisualStyleBackColor = False
        '
        'txtFoto
        '
        Me.txtFoto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFoto.ArrowPersonalized = False
        Me.txtFoto.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtFoto.BackColor = System.Drawing.SystemColors.Window
        Me.txtFoto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFoto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFoto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFoto.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFoto.Location = New System.Drawing.Point(463, 99)
        Me.txtFoto.MaxLength = 88888
        Me.txtFoto.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtFoto.MEUDecimais = 2
        Me.txtFoto.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFoto.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFoto.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtFoto.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFoto.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFoto.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtFoto.Name = "txtFoto"
        Me.txtFoto.PassaFoco = Me.text30
        Me.txtFoto.Size = New System.Drawing.Size(642, 25)
        Me.txtFoto.SizeHeight = 25
        Me.txtFoto.TabIndex = 78043
        Me.ToolTip1.SetToolTip(Me.txtFoto, "Defina em qual Seção que se encontra seu produto/Serviço .  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex " & _
        ": 2 PORTAS...")
        Me.txtFoto.UF = Nothing
        Me.txtFoto.Visible = False
        Me.txtFoto.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFoto.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Enable
        Me.txtFoto.WaterMarkText = "Opcional"
        '
        'picFoto
        '
        Me.picFoto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFoto.BackColor = System.Drawing.Color.White
        Me.picFoto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFoto.Image = Global.VIew.Cadastros.My.Resources.Resources.semFotoPreto128
        Me.picFoto.Location = New System.Drawing.Point(209, 3)
        Me.picFoto.Name = "picFoto"
        Me.picFoto.Size = New System.Drawing.Size(261, 272)
        Me.picFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFoto.TabIndex = 78045
        Me.picFoto.TabStop = False
        '
        'SolarLabel47
        '
        Me.SolarLabel47.AutoSize = True
        Me.SolarLabel47.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel47.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel47.Location = New System.Drawing.Point(459, 75)
        Me.SolarLabel47.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel47.Name = "SolarLabel47"
        Me.SolarLabel47.Size = New System.Drawing.Size(118, 19)
        Me.SolarLabel47.TabIndex = 78042
        Me.SolarLabel47.Text = "Foto do Produto :"
        Me.SolarLabel47.Visible = False
        '
        'chkAEspec
        '
        Me.chkAEspec.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkAEspec.Location = New System.Drawing.Point(4, 3)
        Me.chkAEspec.Name = "chkAEspec"
        Me.chkAEspec.Size = New System.Drawing.Size(18, 17)
        Me.chkAEspec.TabIndex = 78070
        Me.chkAEspec.Text = "ChromeCheckbox1"
        Me.ToolTip1.SetToolTip(Me.chkAEspec, "Se Marcado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Significa que este produto Está Habil" & _
        "itado e aparecerá por padrão " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "em suas pesquisas por produtos.")
        '
        'KachClazz4
        '
        Me.KachClazz4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz4.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz4.Location = New System.Drawing.Point(22, 0)
        Me.KachClazz4.Name = "KachClazz4"
        Me.KachClazz4.Size = New System.Drawing.Size(209, 21)
        Me.KachClazz4.TabIndex = 78069
        Me.KachClazz4.Text = "Permite Alterar Descrição  "
        '
        'optHa
        '
        Me.optHa.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optHa.Location = New System.Drawing.Point(4, 20)
        Me.optHa.Name = "optHa"
        Me.optHa.Size = New System.Drawing.Size(18, 17)
        Me.optHa.TabIndex = 78054
        Me.optHa.Text = "ChromeCheckbox1"
        Me.ToolTip1.SetToolTip(Me.optHa, "Se Marcado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Significa que este produto Está Habil" & _
        "itado e aparecerá por padrão " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "em suas pesquisas por produtos.")
        '
        'KachClazz3
        '
        Me.KachClazz3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz3.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz3.Location = New System.Drawing.Point(22, 16)
        Me.KachClazz3.Name = "KachClazz3"
        Me.KachClazz3.Size = New System.Drawing.Size(160, 19)
        Me.KachClazz3.TabIndex = 78053
        Me.KachClazz3.Text = "Produto Habilitado "
        '
        'optEs
        '
        Me.optEs.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optEs.Location = New System.Drawing.Point(4, 37)
        Me.optEs.Name = "optEs"
        Me.optEs.Size = New System.Drawing.Size(18, 17)
        Me.optEs.TabIndex = 78052
        Me.optEs.Text = "ChromeCheckbox1"
        Me.ToolTip1.SetToolTip(Me.optEs, resources.GetString("optEs.ToolTip"))
        '
        'KachClazz2
        '
        Me.KachClazz2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz2.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz2.Location = New System.Drawing.Point(22, 32)
        Me.KachClazz2.Name = "KachClazz2"
        Me.KachClazz2.Size = New System.Drawing.Size(160, 21)
        Me.KachClazz2.TabIndex = 78051
        Me.KachClazz2.Text = "Movimenta Estoque "
        '
        'Check4
        '
        Me.Check4.Enabled = False
        Me.Check4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Check4.Location = New System.Drawing.Point(4, 53)
        Me.Check4.Name = "Check4"
        Me.Check4.Size = New System.Drawing.Size(18, 17)
        Me.Check4.TabIndex = 78050
        Me.Check4.Text = "ChromeCheckbox1"
        Me.ToolTip1.SetToolTip(Me.Check4, "Se Marcado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Informa ao usuário que este produto p" & _
        "assou por um processo de contagem " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "por meio de inventário." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Esta opçã" & _
        "o não podera ser alterada por um usuário sem níveis de permissões" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "avançados.")
        '
        'KachClazz1
        '
        Me.KachClazz1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz1.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz1.Location = New System.Drawing.Point(22, 49)
        Me.KachClazz1.Name = "KachClazz1"
        Me.KachClazz1.Size = New System.Drawing.Size(170, 21)
        Me.KachClazz1.TabIndex = 78049
        Me.KachClazz1.Text = "Produto Inventariado "
        '
        'ShapeContainer6
        '
        Me.ShapeContainer6.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer6.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape15})
        Me.ShapeContainer6.Size = New System.Drawing.Size(506, 205)
        Me.ShapeContainer6.TabIndex = 78072
        Me.ShapeContainer6.TabStop = False
        '
        'LineShape15
        '
        Me.LineShape15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape15.Name = "LineShape15"
        Me.LineShape15.X1 = -1
        Me.LineShape15.X2 = -1
        Me.LineShape15.Y1 = 0
        Me.LineShape15.Y2 = 131
        '
        'chkPromo
        '
        Me.chkPromo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPromo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkPromo.Location = New System.Drawing.Point(479, 0)
        Me.chkPromo.Name = "chkPromo"
        Me.chkPromo.Size = New System.Drawing.Size(18, 17)
        Me.chkPromo.TabIndex = 78055
        Me.chkPromo.Text = "ChromeCheckbox1"
        Me.ToolTip1.SetToolTip(Me.chkPromo, "Se Marcado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Significa que este produto Está EM PROMO" & _
        "ÇÃO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e nestes casos o valor que será prioritário na venda será este.")
        '
        'txtVMinimo
        '
        Me.txtVMinimo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVMinimo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVMinimo.ArrowPersonalized = False
        Me.txtVMinimo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtVMinimo.BackColor = System.Drawing.SystemColors.Window
        Me.txtVMinimo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtVMinimo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVMinimo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVMinimo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVMinimo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVMinimo.Location = New System.Drawing.Point(268, 17)
        Me.txtVMinimo.MaxLength = 8
        Me.txtVMinimo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtVMinimo.MEUDecimais = 2
        Me.txtVMinimo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVMinimo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVMinimo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtVMinimo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVMinimo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVMinimo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeric
        Me.txtVMinimo.Name = "txtVMinimo"
        Me.txtVMinimo.PassaFoco = Nothing
        Me.txtVMinimo.Size = New System.Drawing.Size(111, 25)
        Me.txtVMinimo.SizeHeight = 25
        Me.txtVMinimo.TabIndex = 78006
        Me.txtVMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVMinimo.UF = Nothing
        Me.txtVMinimo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVMinimo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Enable
        Me.txtVMinimo.WaterMarkText = ""
        '
        'txtVPrazo
        '
        Me.txtVPrazo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVPrazo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVPrazo.ArrowPersonalized = False
        Me.txtVPrazo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtVPrazo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVPrazo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtVPrazo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVPrazo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVPrazo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVPrazo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVPrazo.ForeColor = System.Drawing.Color.White
        Me.txtVPrazo.Location = New System.Drawing.Point(267, -28)
        Me.txtVPrazo.MaxLength = 8
        Me.txtVPrazo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtVPrazo.MEUDecimais = 2
        Me.txtVPrazo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVPrazo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVPrazo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtVPrazo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVPrazo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVPrazo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeric
        Me.txtVPrazo.Name = "txtVPrazo"
        Me.txtVPrazo.PassaFoco = Nothing
        Me.txtVPrazo.Size = New System.Drawing.Size(112, 25)
        Me.txtVPrazo.SizeHeight = 25
        Me.txtVPrazo.TabIndex = 78001
        Me.txtVPrazo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVPrazo.UF = Nothing
        Me.txtVPrazo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVPrazo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Enable
        Me.txtVPrazo.WaterMarkText = ""
        '
        'txtVPromo
        '
        Me.txtVPromo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVPromo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVPromo.ArrowPersonalized = False
        Me.txtVPromo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtVPromo.BackColor = System.Drawing.Color.Red
        Me.txtVPromo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtVPromo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVPromo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVPromo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVPromo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVPromo.ForeColor = System.Drawing.Color.White
        Me.txtVPromo.Location = New System.Drawing.Point(386, 17)
        Me.txtVPromo.MaxLength = 8
        Me.txtVPromo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtVPromo.MEUDecimais = 2
        Me.txtVPromo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVPromo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVPromo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtVPromo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVPromo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVPromo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeric
        Me.txtVPromo.Name = "txtVPromo"
        Me.txtVPromo.PassaFoco = Nothing
        Me.txtVPromo.Size = New System.Drawing.Size(110, 25)
        Me.txtVPromo.SizeHeight = 25
        Me.txtVPromo.TabIndex = 78005
        Me.txtVPromo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVPromo.UF = Nothing
        Me.txtVPromo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVPromo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Enable
        Me.txtVPromo.WaterMarkText = ""
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(382, -41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 78009
        Me.Label4.Text = "Valor à Vista"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(381, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 78010
        Me.Label3.Text = "Valor Promoção"
        '
        'txtVVista
        '
        Me.txtVVista.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVVista.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVVista.ArrowPersonalized = False
        Me.txtVVista.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtVVista.BackColor = System.Drawing.SystemColors.Window
        Me.txtVVista.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtVVista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVVista.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVVista.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVVista.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVVista.Location = New System.Drawing.Point(385, -28)
        Me.txtVVista.MaxLength = 8
        Me.txtVVista.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtVVista.MEUDecimais = 2
        Me.txtVVista.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVVista.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVVista.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtVVista.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVVista.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVVista.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeric
        Me.txtVVista.Name = "txtVVista"
        Me.txtVVista.PassaFoco = Nothing
        Me.txtVVista.Size = New System.Drawing.Size(112, 25)
        Me.txtVVista.SizeHeight = 25
        Me.txtVVista.TabIndex = 77999
        Me.txtVVista.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVVista.UF = Nothing
        Me.txtVVista.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtVVista.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Enable
        Me.txtVVista.WaterMarkText = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(263, -41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 78007
        Me.Label1.Text = "Valor à Prazo"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(263, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 78008
        Me.Label2.Text = "Valor Mínimo"
        '
        'txtFiscal
        '
        Me.txtFiscal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFiscal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFiscal.ArrowPersonalized = False
        Me.txtFiscal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtFiscal.BackColor = System.Drawing.SystemColors.Window
        Me.txtFiscal.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFiscal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiscal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiscal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFiscal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFiscal.ForeColor = System.Drawing.Color.Black
        Me.txtFiscal.Location = New System.Drawing.Point(6, 17)
        Me.txtFiscal.MaxLength = 8
        Me.txtFiscal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtFiscal.MEUDecimais = 8
        Me.txtFiscal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFiscal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFiscal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtFiscal.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFiscal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFiscal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeric
        Me.txtFiscal.Name = "txtFiscal"
        Me.txtFiscal.PassaFoco = Nothing
        Me.txtFiscal.Size = New System.Drawing.Size(112, 25)
        Me.txtFiscal.SizeHeight = 25
        Me.txtFiscal.TabIndex = 77991
        Me.txtFiscal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFiscal.UF = Nothing
        Me.txtFiscal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFiscal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Enable
        Me.txtFiscal.WaterMarkText = ""
        '
        'SolarLabel54
        '
        Me.SolarLabel54.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel54.AutoSize = True
        Me.SolarLabel54.Font = New System.Drawing.Font("Segoe UI", 10.0!)
    End Sub

End Class
