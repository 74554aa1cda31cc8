Partial Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdemDeServico))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LineShape7.Y2 = 515
        Me.lblMensagemProcessos3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblMensagemProcessos3.BackColor = System.Drawing.Color.White
        Me.lblMensagemProcessos3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemProcessos3.FlatAppearance.BorderSize = 0
        Me.lblMensagemProcessos3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemProcessos3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemProcessos3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemProcessos3.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemProcessos3.Image = CType(resources.GetObject("lblMensagemProcessos3.Image"), System.Drawing.Image)
        Me.lblMensagemProcessos3.Location = New System.Drawing.Point(119, 162)
        Me.lblMensagemProcessos3.Name = "lblMensagemProcessos3"
        Me.lblMensagemProcessos3.Size = New System.Drawing.Size(829, 115)
        Me.lblMensagemProcessos3.TabIndex = 78207
        Me.lblMensagemProcessos3.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemProcessos3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemProcessos3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemProcessos3.UseVisualStyleBackColor = False
        Me.lblMensagemProcessos3.Visible = False
        '
        'lblMensagemProdutos3
        '
        Me.lblMensagemProdutos3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemProdutos3.BackColor = System.Drawing.Color.White
        Me.lblMensagemProdutos3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemProdutos3.FlatAppearance.BorderSize = 0
        Me.lblMensagemProdutos3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemProdutos3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemProdutos3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemProdutos3.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemProdutos3.Image = CType(resources.GetObject("lblMensagemProdutos3.Image"), System.Drawing.Image)
        Me.lblMensagemProdutos3.Location = New System.Drawing.Point(119, 406)
        Me.lblMensagemProdutos3.Name = "lblMensagemProdutos3"
        Me.lblMensagemProdutos3.Size = New System.Drawing.Size(829, 115)
        Me.lblMensagemProdutos3.TabIndex = 78205
        Me.lblMensagemProdutos3.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemProdutos3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemProdutos3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemProdutos3.UseVisualStyleBackColor = False
        Me.lblMensagemProdutos3.Visible = False
        '
        'SolarPanel3
        '
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.Controls.Add(Me.optObsOSa)
        Me.SolarPanel3.Controls.Add(Me.optVeiculoOSA)
        Me.SolarPanel3.Controls.Add(Me.Button1)
        Me.SolarPanel3.Controls.Add(Me.SolarSeparator2)
        Me.SolarPanel3.Controls.Add(Me.SolarSeparator3)
        Me.SolarPanel3.Controls.Add(Me.optValor)
        Me.SolarPanel3.Controls.Add(Me.optNomeCli)
        Me.SolarPanel3.Controls.Add(Me.SolarPanel4)
        Me.SolarPanel3.Controls.Add(Me.txtNVend2_)
        Me.SolarPanel3.Controls.Add(Me.txtParametro2)
        Me.SolarPanel3.Controls.Add(Me.dtFim2)
        Me.SolarPanel3.Controls.Add(Me.dtInicio2)
        Me.SolarPanel3.Controls.Add(Me.Label13)
        Me.SolarPanel3.Controls.Add(Me.PictureBox2)
        Me.SolarPanel3.Controls.Add(Me.optOSA)
        Me.SolarPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarPanel3.Location = New System.Drawing.Point(0, 0)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(1060, 90)
        Me.SolarPanel3.TabIndex = 78191
        '
        'SolarSeparator2
        '
        Me.SolarSeparator2.AutoSize = True
        Me.SolarSeparator2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator2.Font = New System.Drawing.Font("Arial", 55.0!)
        Me.SolarSeparator2.Location = New System.Drawing.Point(559, 3)
        Me.SolarSeparator2.Name = "SolarSeparator2"
        Me.SolarSeparator2.Size = New System.Drawing.Size(2, 84)
        Me.SolarSeparator2.TabIndex = 78133
        '
        'SolarSeparator3
        '
        Me.SolarSeparator3.AutoSize = True
        Me.SolarSeparator3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator3.Font = New System.Drawing.Font("Arial", 55.0!)
        Me.SolarSeparator3.Location = New System.Drawing.Point(309, 4)
        Me.SolarSeparator3.Name = "SolarSeparator3"
        Me.SolarSeparator3.Size = New System.Drawing.Size(2, 84)
        Me.SolarSeparator3.TabIndex = 78132
        '
        'optValor
        '
        Me.optValor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optValor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optValor.ForeColor = System.Drawing.Color.SteelBlue
        Me.optValor.Location = New System.Drawing.Point(317, 4)
        Me.optValor.Name = "optValor"
        Me.optValor.Size = New System.Drawing.Size(118, 23)
        Me.optValor.TabIndex = 78130
        Me.optValor.Text = "Valor"
        '
        'optNomeCli
        '
        Me.optNomeCli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNomeCli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNomeCli.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNomeCli.Location = New System.Drawing.Point(317, 33)
        Me.optNomeCli.Name = "optNomeCli"
        Me.optNomeCli.Size = New System.Drawing.Size(124, 23)
        Me.optNomeCli.TabIndex = 78129
        Me.optNomeCli.Text = "Nome da Pessoa"
        '
        'SolarPanel4
        '
        Me.SolarPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel4.BackColor = System.Drawing.Color.White
        Me.SolarPanel4.Controls.Add(Me.RadioButton4)
        Me.SolarPanel4.Controls.Add(Me.CheckBox1)
        Me.SolarPanel4.Controls.Add(Me.RadioButton5)
        Me.SolarPanel4.Location = New System.Drawing.Point(705, 6)
        Me.SolarPanel4.Name = "SolarPanel4"
        Me.SolarPanel4.Size = New System.Drawing.Size(347, 31)
        Me.SolarPanel4.TabIndex = 78128
        '
        'RadioButton4
        '
        Me.RadioButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton4.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton4.Location = New System.Drawing.Point(25, 6)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(164, 24)
        Me.RadioButton4.TabIndex = 16
        Me.RadioButton4.Text = "Somente do Vendedor.."
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.CheckBox1.Location = New System.Drawing.Point(195, 7)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(146, 24)
        Me.CheckBox1.TabIndex = 19
        Me.CheckBox1.Text = "Mostrar Cancelados  ?"
        '
        'txtNVend2_
        '
        Me.txtNVend2_.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNVend2_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNVend2_.ArrowPersonalized = False
        Me.txtNVend2_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow1
        Me.txtNVend2_.BackColor = System.Drawing.SystemColors.Window
        Me.txtNVend2_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNVend2_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNVend2_.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtNVend2_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtNVend2_.Location = New System.Drawing.Point(899, 56)
        Me.txtNVend2_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Alpha
        Me.txtNVend2_.MEUDecimais = 2
        Me.txtNVend2_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNVend2_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNVend2_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Normal
        Me.txtNVend2_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNVend2_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNVend2_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoLivre
        Me.txtNVend2_.Name = "txtNVend2_"
        Me.txtNVend2_.PassaFoco = Nothing
        Me.txtNVend2_.Size = New System.Drawing.Size(155, 27)
        Me.txtNVend2_.SizeHeight = 25
        Me.txtNVend2_.TabIndex = 78127
        Me.txtNVend2_.UF = Nothing
        Me.txtNVend2_.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNVend2_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MsgWatermark
        Me.txtNVend2_.WaterMarkText = "Nome do Vendedor"
        '
        'txtParametro2
        '
        Me.txtParametro2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro2.ArrowPersonalized = False
        Me.txtParametro2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow1
        Me.txtParametro2.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtParametro2.Location = New System.Drawing.Point(567, 56)
        Me.txtParametro2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Alpha
        Me.txtParametro2.MEUDecimais = 2
        Me.txtParametro2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Normal
        Me.txtParametro2.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoLivre
        Me.txtParametro2.Name = "txtParametro2"
        Me.txtParametro2.PassaFoco = Nothing
        Me.txtParametro2.Size = New System.Drawing.Size(327, 27)
        Me.txtParametro2.SizeHeight = 25
        Me.txtParametro2.TabIndex = 78002
        Me.txtParametro2.UF = Nothing
        Me.txtParametro2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MsgWatermark
        Me.txtParametro2.WaterMarkText = "Digite o parâmetro para busca"
        '
        'dtFim2
        '
        Me.dtFim2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim2.ArrowPersonalized = False
        Me.dtFim2.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Arrow3
        Me.dtFim2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim2.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Medium
        Me.dtFim2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim2.Location = New System.Drawing.Point(104, 60)
        Me.dtFim2.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim2.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim2.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.dtFim2.Name = "dtFim2"
        Me.dtFim2.Size = New System.Drawing.Size(117, 25)
        Me.dtFim2.SizeHeight = 25
        Me.dtFim2.TabIndex = 77998
        Me.dtFim2.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim2.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim2.WaterMarkText = "Opcional"
        '
        'dtInicio2
        '
        Me.dtInicio2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio2.ArrowPersonalized = False
        Me.dtInicio2.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Arrow3
        Me.dtInicio2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio2.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Medium
        Me.dtInicio2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio2.Location = New System.Drawing.Point(104, 25)
        Me.dtInicio2.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio2.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio2.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.dtInicio2.Name = "dtInicio2"
        Me.dtInicio2.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio2.SizeHeight = 25
        Me.dtInicio2.TabIndex = 77997
        Me.dtInicio2.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio2.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio2.WaterMarkText = "Opcional"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label13.Location = New System.Drawing.Point(101, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(98, 20)
        Me.Label13.TabIndex = 77999
        Me.Label13.Text = "Emitida entre"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(96, 84)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'optOSA
        '
        Me.optOSA.Checked = True
        Me.optOSA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optOSA.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optOSA.ForeColor = System.Drawing.Color.SteelBlue
        Me.optOSA.Location = New System.Drawing.Point(317, 64)
        Me.optOSA.Name = "optOSA"
        Me.optOSA.Size = New System.Drawing.Size(100, 23)
        Me.optOSA.TabIndex = 78131
        Me.optOSA.TabStop = True
        Me.optOSA.Text = "Documento"
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewImageColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.ToolTipText = "Deletar Produto Desta Linha"
        Me.DataGridViewImageColumn1.Width = 40
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewImageColumn2.DataPropertyName = "StatusNFeIMG"
        Me.DataGridViewImageColumn2.HeaderText = "#"
        Me.DataGridViewImageColumn2.Image = CType(resources.GetObject("DataGridViewImageColumn2.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn2.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.ToolTipText = "Posição da NF no Sistema"
        Me.DataGridViewImageColumn2.Visible = False
        '
        'DataGridViewImageColumn3
        '
        Me.DataGridViewImageColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn3.HeaderText = "#"
        Me.DataGridViewImageColumn3.Image = My.Resources.Resources._16d
        Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        Me.DataGridViewImageColumn3.Width = 35
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.Pb)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(4, 701)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1118, 28)
        Me.SolarPanel1.TabIndex = 78183
        '
        'Pb
        '
        Me.Pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Pb.Location = New System.Drawing.Point(239, 2)
        Me.Pb.Name = "Pb"
        Me.Pb.OverlayTextColor = System.Drawing.Color.Black
        Me.Pb.Percentage = 0R
        Me.Pb.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pb.Size = New System.Drawing.Size(394, 24)
        Me.Pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pb.TabIndex = 78111
        Me.Pb.TextColor = System.Drawing.Color.DimGray
        Me.Pb.Visible = False
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(767, 7)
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
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(4, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1118, 42)
        Me.SolarBarraMenu.TabIndex = 78182
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(404, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Ordem de Serviço"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1061, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.os128branco
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmOrdemDeServico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1126, 729)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1126, 718)
        Me.Name = "frmOrdemDeServico"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ordem de Serviço"
        Me.TabMais.ResumeLayout(False)
        Me.TabControlMais.ResumeLayout(False)
        Me.TabTec.ResumeLayout(False)
        Me.TabTec.PerformLayout()
        CType(Me.dgServicos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel6.ResumeLayout(False)
        Me.SolarPanel6.PerformLayout()
        Me.SolarPanel7.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabVeic.ResumeLayout(False)
        Me.TabVeic.PerformLayout()
        CType(Me.dgServicosVeiculos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel9.ResumeLayout(False)
        Me.SolarPanel9.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVeiculosClientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabDados.ResumeLayout(False)
        Me.TabDados.PerformLayout()
        Me.pnDados.ResumeLayout(False)
        Me.pnDados.PerformLayout()
        Me.nsGropuConfig.ResumeLayout(False)
        Me.nsGropuConfig.PerformLayout()
        Me.nsGroupPessoa.ResumeLayout(False)
        Me.nsGroupPessoa.PerformLayout()
        CType(Me.picInfoCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFaturarAcima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVIp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picObsdoCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFazendaCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnderecoCobranca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ngGroupCOI.ResumeLayout(False)
        Me.ngGroupCOI.PerformLayout()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabRelacao.ResumeLayout(False)
        Me.TabRelacao.PerformLayout()
        CType(Me.dgNFProcessos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvProdutos2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel8.ResumeLayout(False)
        Me.SolarPanel8.PerformLayout()
        Me.SolarPanel5.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFechar.ResumeLayout(False)
        Me.TabFechar.PerformLayout()
        CType(Me.gridOSa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgProdutosOSa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel3.ResumeLayout(False)
        Me.SolarPanel3.PerformLayout()
        Me.SolarPanel4.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
