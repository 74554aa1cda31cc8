Partial Class frmCte
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCte))
        Me.Label19.Location = New System.Drawing.Point(3, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(122, 13)
        Me.Label19.TabIndex = 78111
        Me.Label19.Text = "Produto Predominante"
        '
        'pnOCC
        '
        Me.pnOCC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnOCC.BackColor = System.Drawing.Color.White
        Me.pnOCC.Controls.Add(Me.txtOCC)
        Me.pnOCC.Controls.Add(Me.Label20)
        Me.pnOCC.Location = New System.Drawing.Point(4, 36)
        Me.pnOCC.Name = "pnOCC"
        Me.pnOCC.Size = New System.Drawing.Size(594, 49)
        Me.pnOCC.TabIndex = 78127
        '
        'txtOCC
        '
        Me.txtOCC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOCC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOCC.ArrowPersonalized = False
        Me.txtOCC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Padrao
        Me.txtOCC.BackColor = System.Drawing.SystemColors.Window
        Me.txtOCC.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOCC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOCC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOCC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOCC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtOCC.Location = New System.Drawing.Point(6, 19)
        Me.txtOCC.MaxLength = 60
        Me.txtOCC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtOCC.MEUDecimais = 2
        Me.txtOCC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOCC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOCC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtOCC.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtOCC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtOCC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nenhum
        Me.txtOCC.Name = "txtOCC"
        Me.txtOCC.PassaFoco = Nothing
        Me.txtOCC.Size = New System.Drawing.Size(585, 25)
        Me.txtOCC.SizeHeight = 25
        Me.txtOCC.TabIndex = 78123
        Me.ToolTip1.SetToolTip(Me.txtOCC, "informar as outras características da carga (""FRIA"", ""GRANEL"", ""REFRIGERADA"", ""M" & _
                "edidas:12X12X12"").")
        Me.txtOCC.UF = Nothing
        Me.txtOCC.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtOCC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtOCC.WaterMarkText = "Outras características"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label20.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label20.Location = New System.Drawing.Point(3, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(165, 13)
        Me.Label20.TabIndex = 78123
        Me.Label20.Text = "Outras Características da Carga"
        '
        'NsGroupBox3
        '
        Me.NsGroupBox3.Controls.Add(Me.Label44)
        Me.NsGroupBox3.Controls.Add(Me.Label43)
        Me.NsGroupBox3.Controls.Add(Me.Label55)
        Me.NsGroupBox3.Controls.Add(Me.SolarPanel7)
        Me.NsGroupBox3.Controls.Add(Me.SolarPanel5)
        Me.NsGroupBox3.Controls.Add(Me.SolarUIButtonRodape9)
        Me.NsGroupBox3.Controls.Add(Me.SolarUIButtonRodape8)
        Me.NsGroupBox3.Controls.Add(Me.txtCReceb)
        Me.NsGroupBox3.Controls.Add(Me.PictureBox9)
        Me.NsGroupBox3.Controls.Add(Me.SolarUIButtonRodape5)
        Me.NsGroupBox3.Controls.Add(Me.Label18)
        Me.NsGroupBox3.Controls.Add(Me.txtCExped)
        Me.NsGroupBox3.Controls.Add(Me.PictureBox8)
        Me.NsGroupBox3.Controls.Add(Me.SolarUIButtonRodape4)
        Me.NsGroupBox3.Controls.Add(Me.Label17)
        Me.NsGroupBox3.Controls.Add(Me.txtCToma)
        Me.NsGroupBox3.Controls.Add(Me.PictureBox7)
        Me.NsGroupBox3.Controls.Add(Me.SolarUIButtonRodape3)
        Me.NsGroupBox3.Controls.Add(Me.Label16)
        Me.NsGroupBox3.Controls.Add(Me.txtCDest)
        Me.NsGroupBox3.Controls.Add(Me.PictureBox6)
        Me.NsGroupBox3.Controls.Add(Me.SolarUIButtonRodape1)
        Me.NsGroupBox3.Controls.Add(Me.Label13)
        Me.NsGroupBox3.Controls.Add(Me.txtCRemet)
        Me.NsGroupBox3.Controls.Add(Me.picInfoCoi)
        Me.NsGroupBox3.Controls.Add(Me.SolarUIButtonRodape2)
        Me.NsGroupBox3.Controls.Add(Me.Label12)
        Me.NsGroupBox3.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox3.Location = New System.Drawing.Point(3, 103)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(581, 299)
        Me.NsGroupBox3.TabIndex = 78112
        Me.NsGroupBox3.TabStop = False
        Me.NsGroupBox3.Text = "1-) Dados dos Envolvidos (Emitente, Destinatário, Tomador, Expeditor e Recebedor)"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Red
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label44.Location = New System.Drawing.Point(6, 158)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(4, 24)
        Me.Label44.TabIndex = 78304
        Me.ToolTip1.SetToolTip(Me.Label44, "Campo de preenchimento Obrigatório")
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Red
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label43.Location = New System.Drawing.Point(6, 109)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(4, 24)
        Me.Label43.TabIndex = 78303
        Me.ToolTip1.SetToolTip(Me.Label43, "Campo de preenchimento Obrigatório")
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Red
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label55.Location = New System.Drawing.Point(6, 61)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(4, 24)
        Me.Label55.TabIndex = 78302
        Me.ToolTip1.SetToolTip(Me.Label55, "Campo de preenchimento Obrigatório")
        '
        'SolarPanel7
        '
        Me.SolarPanel7.BackColor = System.Drawing.Color.White
        Me.SolarPanel7.Controls.Add(Me.SolarPanel8)
        Me.SolarPanel7.Controls.Add(Me.optinFpS_Neutro)
        Me.SolarPanel7.Controls.Add(Me.optinFpS)
        Me.SolarPanel7.Location = New System.Drawing.Point(153, 239)
        Me.SolarPanel7.Name = "SolarPanel7"
        Me.SolarPanel7.Size = New System.Drawing.Size(423, 22)
        Me.SolarPanel7.TabIndex = 78181
        '
        'SolarPanel8
        '
        Me.SolarPanel8.BackColor = System.Drawing.Color.White
        Me.SolarPanel8.Controls.Add(Me.optFPOutros)
        Me.SolarPanel8.Controls.Add(Me.optTPDestinatario)
        Me.SolarPanel8.Location = New System.Drawing.Point(100, 1)
        Me.SolarPanel8.Name = "SolarPanel8"
        Me.SolarPanel8.Size = New System.Drawing.Size(314, 22)
        Me.SolarPanel8.TabIndex = 78183
        '
        'optFPOutros
        '
        Me.optFPOutros.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optFPOutros.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optFPOutros.ForeColor = System.Drawing.Color.Navy
        Me.optFPOutros.Location = New System.Drawing.Point(114, 2)
        Me.optFPOutros.Name = "optFPOutros"
        Me.optFPOutros.Size = New System.Drawing.Size(171, 18)
        Me.optFPOutros.TabIndex = 78182
        Me.optFPOutros.Text = "Não (é Outro diferente dos DOIS)"
        Me.ToolTip1.SetToolTip(Me.optFPOutros, "Não é nem o endereço do Destinatário nem o do Recebedor, é outro.")
        '
        'optTPDestinatario
        '
        Me.optTPDestinatario.Checked = True
        Me.optTPDestinatario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optTPDestinatario.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optTPDestinatario.ForeColor = System.Drawing.Color.Red
        Me.optTPDestinatario.Location = New System.Drawing.Point(3, 2)
        Me.optTPDestinatario.Name = "optTPDestinatario"
        Me.optTPDestinatario.Size = New System.Drawing.Size(111, 18)
        Me.optTPDestinatario.TabIndex = 78180
        Me.optTPDestinatario.TabStop = True
        Me.optTPDestinatario.Text = "Não (é o Destinatário !!! )"
        Me.ToolTip1.SetToolTip(Me.optTPDestinatario, "Não.. O Local de Término da Prestação é o Endereço do Destinatário.")
        '
        'optinFpS_Neutro
        '
        Me.optinFpS_Neutro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optinFpS_Neutro.Checked = True
        Me.optinFpS_Neutro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optinFpS_Neutro.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optinFpS_Neutro.ForeColor = System.Drawing.Color.SteelBlue
        Me.optinFpS_Neutro.Location = New System.Drawing.Point(200, 3)
        Me.optinFpS_Neutro.Name = "optinFpS_Neutro"
        Me.optinFpS_Neutro.Size = New System.Drawing.Size(40, 18)
        Me.optinFpS_Neutro.TabIndex = 78182
        Me.optinFpS_Neutro.TabStop = True
        Me.optinFpS_Neutro.Text = "Não"
        Me.ToolTip1.SetToolTip(Me.optinFpS_Neutro, "O Local do Início da prestação é o ?")
        Me.optinFpS_Neutro.Visible = False
        '
        'optinFpS
        '
        Me.optinFpS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optinFpS.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optinFpS.ForeColor = System.Drawing.Color.Green
        Me.optinFpS.Location = New System.Drawing.Point(3, 2)
        Me.optinFpS.Name = "optinFpS"
        Me.optinFpS.Size = New System.Drawing.Size(104, 18)
        Me.optinFpS.TabIndex = 78180
        Me.optinFpS.Text = "Final da Prestação"
        Me.ToolTip1.SetToolTip(Me.optinFpS, "Este será o Local do Término da Prestação ?")
        '
        'SolarPanel5
        '
        Me.SolarPanel5.BackColor = System.Drawing.Color.White
        Me.SolarPanel5.Controls.Add(Me.SolarPanel6)
        Me.SolarPanel5.Controls.Add(Me.optiniPS_Neutro)
        Me.SolarPanel5.Controls.Add(Me.optinipS)
        Me.SolarPanel5.Location = New System.Drawing.Point(153, 188)
        Me.SolarPanel5.Name = "SolarPanel5"
        Me.SolarPanel5.Size = New System.Drawing.Size(423, 22)
        Me.SolarPanel5.TabIndex = 78180
        '
        'SolarPanel6
        '
        Me.SolarPanel6.BackColor = System.Drawing.Color.White
        Me.SolarPanel6.Controls.Add(Me.optIPOutros)
        Me.SolarPanel6.Controls.Add(Me.optIPRemetente)
        Me.SolarPanel6.Location = New System.Drawing.Point(100, 1)
        Me.SolarPanel6.Name = "SolarPanel6"
        Me.SolarPanel6.Size = New System.Drawing.Size(314, 22)
        Me.SolarPanel6.TabIndex = 78183
        '
        'optIPOutros
        '
        Me.optIPOutros.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optIPOutros.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optIPOutros.ForeColor = System.Drawing.Color.Navy
        Me.optIPOutros.Location = New System.Drawing.Point(114, 2)
        Me.optIPOutros.Name = "optIPOutros"
        Me.optIPOutros.Size = New System.Drawing.Size(171, 18)
        Me.optIPOutros.TabIndex = 78182
        Me.optIPOutros.Text = "Não (é Outro diferente dos DOIS)"
        Me.ToolTip1.SetToolTip(Me.optIPOutros, "Não é nem o endereço do Rementente nem o do Expeditor, é outro.")
        '
        'optIPRemetente
        '
        Me.optIPRemetente.Checked = True
        Me.optIPRemetente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optIPRemetente.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optIPRemetente.ForeColor = System.Drawing.Color.Red
        Me.optIPRemetente.Location = New System.Drawing.Point(3, 2)
        Me.optIPRemetente.Name = "optIPRemetente"
        Me.optIPRemetente.Size = New System.Drawing.Size(111, 18)
        Me.optIPRemetente.TabIndex = 78180
        Me.optIPRemetente.TabStop = True
        Me.optIPRemetente.Text = "Não (é o Remetente !!! )"
        Me.ToolTip1.SetToolTip(Me.optIPRemetente, "Não.. O Local de Início da Prestação é o Endereço do Remetente.")
        '
        'optiniPS_Neutro
        '
        Me.optiniPS_Neutro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optiniPS_Neutro.Checked = True
        Me.optiniPS_Neutro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optiniPS_Neutro.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optiniPS_Neutro.ForeColor = System.Drawing.Color.SteelBlue
        Me.optiniPS_Neutro.Location = New System.Drawing.Point(200, 3)
        Me.optiniPS_Neutro.Name = "optiniPS_Neutro"
        Me.optiniPS_Neutro.Size = New System.Drawing.Size(40, 18)
        Me.optiniPS_Neutro.TabIndex = 78182
        Me.optiniPS_Neutro.TabStop = True
        Me.optiniPS_Neutro.Text = "Não"
        Me.ToolTip1.SetToolTip(Me.optiniPS_Neutro, "O Local do Início da prestação é o ?")
        Me.optiniPS_Neutro.Visible = False
        '
        'optinipS
        '
        Me.optinipS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optinipS.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optinipS.ForeColor = System.Drawing.Color.Green
        Me.optinipS.Location = New System.Drawing.Point(3, 2)
        Me.optinipS.Name = "optinipS"
        Me.optinipS.Size = New System.Drawing.Size(104, 18)
        Me.optinipS.TabIndex = 78180
        Me.optinipS.Text = "Início da Prestação"
        Me.ToolTip1.SetToolTip(Me.optinipS, "Este será o Local do Início da Prestação ?")
        '
        'SolarUIButtonRodape9
        '
        Me.SolarUIButtonRodape9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape9.AutoSize = True
        Me.SolarUIButtonRodape9.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape9.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape9.Image = CType(resources.GetObject("SolarUIButtonRodape9.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape9.Location = New System.Drawing.Point(482, 264)
        Me.SolarUIButtonRodape9.Name = "SolarUIButtonRodape9"
        Me.SolarUIButtonRodape9.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape9.TabIndex = 78129
        Me.SolarUIButtonRodape9.UseVisualStyleBackColor = False
        '
        'SolarUIButtonRodape8
        '
        Me.SolarUIButtonRodape8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape8.AutoSize = True
        Me.SolarUIButtonRodape8.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape8.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape8.Image = CType(resources.GetObject("SolarUIButtonRodape8.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape8.Location = New System.Drawing.Point(482, 211)
        Me.SolarUIButtonRodape8.Name = "SolarUIButtonRodape8"
        Me.SolarUIButtonRodape8.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape8.TabIndex = 78128
        Me.SolarUIButtonRodape8.UseVisualStyleBackColor = False
        '
        'txtCReceb
        '
        Me.txtCReceb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCReceb.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCReceb.ArrowPersonalized = False
        Me.txtCReceb.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Padrao
        Me.txtCReceb.BackColor = System.Drawing.SystemColors.Window
        Me.txtCReceb.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtCReceb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCReceb.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCReceb.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCReceb.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCReceb.Location = New System.Drawing.Point(6, 264)
        Me.txtCReceb.MaxLength = 888888
        Me.txtCReceb.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtCReceb.MEUDecimais = 2
        Me.txtCReceb.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCReceb.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCReceb.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCReceb.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCReceb.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCReceb.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nenhum
        Me.txtCReceb.Name = "txtCReceb"
        Me.txtCReceb.PassaFoco = Nothing
        Me.txtCReceb.Size = New System.Drawing.Size(470, 25)
        Me.txtCReceb.SizeHeight = 25
        Me.txtCReceb.TabIndex = 78116
        Me.ToolTip1.SetToolTip(Me.txtCReceb, resources.GetString("txtCReceb.ToolTip"))
        Me.txtCReceb.UF = Nothing
        Me.txtCReceb.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCReceb.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtCReceb.WaterMarkText = "OPCIONAL - Informe o Código do Recebedor "
        '
        'PictureBox9
        '
        Me.PictureBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(544, 264)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(31, 25)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 78127
        Me.PictureBox9.TabStop = False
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
        Me.SolarUIButtonRodape5.Location = New System.Drawing.Point(513, 264)
        Me.SolarUIButtonRodape5.Name = "SolarUIButtonRodape5"
        Me.SolarUIButtonRodape5.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape5.TabIndex = 78121
        Me.SolarUIButtonRodape5.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(2, 242)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(151, 19)
        Me.Label18.TabIndex = 78126
        Me.Label18.Text = "Selecione o Recebedor"
        '
        'txtCExped
        '
        Me.txtCExped.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCExped.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCExped.ArrowPersonalized = False
        Me.txtCExped.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Padrao
        Me.txtCExped.BackColor = System.Drawing.SystemColors.Window
        Me.txtCExped.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtCExped.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCExped.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCExped.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCExped.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCExped.Location = New System.Drawing.Point(6, 211)
        Me.txtCExped.MaxLength = 888888
        Me.txtCExped.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtCExped.MEUDecimais = 2
        Me.txtCExped.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCExped.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCExped.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCExped.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCExped.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCExped.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nenhum
        Me.txtCExped.Name = "txtCExped"
        Me.txtCExped.PassaFoco = Nothing
        Me.txtCExped.Size = New System.Drawing.Size(470, 25)
        Me.txtCExped.SizeHeight = 25
        Me.txtCExped.TabIndex = 78115
        Me.ToolTip1.SetToolTip(Me.txtCExped, resources.GetString("txtCExped.ToolTip"))
        Me.txtCExped.UF = Nothing
        Me.txtCExped.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCExped.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtCExped.WaterMarkText = "OPCIONAL - Informe o Código do Expedidor"
        '
        'PictureBox8
        '
        Me.PictureBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(544, 211)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(31, 25)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 78123
        Me.PictureBox8.TabStop = False
        '
        'SolarUIButtonRodape4
        '
        Me.SolarUIButtonRodape4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape4.AutoSize = True
        Me.SolarUIButtonRodape4.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape4.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape4.Image = CType(resources.GetObject("SolarUIButtonRodape4.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape4.Location = New System.Drawing.Point(513, 211)
        Me.SolarUIButtonRodape4.Name = "SolarUIButtonRodape4"
        Me.SolarUIButtonRodape4.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape4.TabIndex = 78120
        Me.SolarUIButtonRodape4.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(2, 189)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(147, 19)
        Me.Label17.TabIndex = 78122
        Me.Label17.Text = "Selecione o Expedidor"
        '
        'txtCToma
        '
        Me.txtCToma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCToma.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCToma.ArrowPersonalized = False
        Me.txtCToma.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Padrao
        Me.txtCToma.BackColor = System.Drawing.Color.Snow
        Me.txtCToma.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCToma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCToma.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCToma.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCToma.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCToma.Location = New System.Drawing.Point(16, 158)
        Me.txtCToma.MaxLength = 888888
        Me.txtCToma.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtCToma.MEUDecimais = 2
        Me.txtCToma.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCToma.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCToma.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCToma.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCToma.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCToma.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nenhum
        Me.txtCToma.Name = "txtCToma"
        Me.txtCToma.PassaFoco = Nothing
        Me.txtCToma.Size = New System.Drawing.Size(491, 25)
        Me.txtCToma.SizeHeight = 25
        Me.txtCToma.TabIndex = 78114
        Me.ToolTip1.SetToolTip(Me.txtCToma, resources.GetString("txtCToma.ToolTip"))
        Me.txtCToma.UF = Nothing
        Me.txtCToma.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCToma.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtCToma.WaterMarkText = "Obrigatório (Informe o Código do Tomador)"
        '
        'PictureBox7
        '
        Me.PictureBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(544, 158)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(31, 25)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 78119
        Me.PictureBox7.TabStop = False
        '
        'SolarUIButtonRodape3
        '
        Me.SolarUIButtonRodape3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape3.AutoSize = True
        Me.SolarUIButtonRodape3.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape3.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape3.Image = CType(resources.GetObject("SolarUIButtonRodape3.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape3.Location = New System.Drawing.Point(513, 158)
        Me.SolarUIButtonRodape3.Name = "SolarUIButtonRodape3"
        Me.SolarUIButtonRodape3.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape3.TabIndex = 78119
        Me.SolarUIButtonRodape3.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(2, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(140, 19)
        Me.Label16.TabIndex = 78118
        Me.Label16.Text = "Selecione o Tomador"
        '
        'txtCDest
        '
        Me.txtCDest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCDest.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCDest.ArrowPersonalized = False
        Me.txtCDest.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Padrao
        Me.txtCDest.BackColor = System.Drawing.Color.Snow
        Me.txtCDest.BorderColor = System.Drawing.Color.Olive
        Me.txtCDest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCDest.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCDest.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCDest.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCDest.Location = New System.Drawing.Point(16, 109)
        Me.txtCDest.MaxLength = 888888
        Me.txtCDest.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtCDest.MEUDecimais = 2
        Me.txtCDest.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCDest.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCDest.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCDest.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCDest.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCDest.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nenhum
        Me.txtCDest.Name = "txtCDest"
        Me.txtCDest.PassaFoco = Nothing
        Me.txtCDest.Size = New System.Drawing.Size(491, 25)
        Me.txtCDest.SizeHeight = 25
        Me.txtCDest.TabIndex = 78113
        Me.ToolTip1.SetToolTip(Me.txtCDest, resources.GetString("txtCDest.ToolTip"))
        Me.txtCDest.UF = Nothing
        Me.txtCDest.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCDest.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtCDest.WaterMarkText = "Obrigatório (Informe o Código do Destinatário)"
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(544, 109)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(31, 25)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 78115
        Me.PictureBox6.TabStop = False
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
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(513, 109)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 78118
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label13.ForeColor = System.Drawing.Color.Olive
        Me.Label13.Location = New System.Drawing.Point(2, 87)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(161, 19)
        Me.Label13.TabIndex = 78114
        Me.Label13.Text = "Selecione o Destinatário"
        '
        'txtCRemet
        '
        Me.txtCRemet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCRemet.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCRemet.ArrowPersonalized = False
        Me.txtCRemet.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Padrao
        Me.txtCRemet.BackColor = System.Drawing.Color.Snow
        Me.txtCRemet.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCRemet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCRemet.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCRemet.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCRemet.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCRemet.Location = New System.Drawing.Point(16, 60)
        Me.txtCRemet.MaxLength = 888888
        Me.txtCRemet.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtCRemet.MEUDecimais = 2
        Me.txtCRemet.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCRemet.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCRemet.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCRemet.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCRemet.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCRemet.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nenhum
        Me.txtCRemet.Name = "txtCRemet"
        Me.txtCRemet.PassaFoco = Nothing
        Me.txtCRemet.Size = New System.Drawing.Size(491, 25)
        Me.txtCRemet.SizeHeight = 25
        Me.txtCRemet.TabIndex = 77994
        Me.ToolTip1.SetToolTip(Me.txtCRemet, resources.GetString("txtCRemet.ToolTip"))
        Me.txtCRemet.UF = Nothing
        Me.txtCRemet.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCRemet.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtCRemet.WaterMarkText = "Obrigatório (Informe o Código do Remetente)"
        '
        'picInfoCoi
        '
        Me.picInfoCoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInfoCoi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfoCoi.Image = CType(resources.GetObject("picInfoCoi.Image"), System.Drawing.Image)
        Me.picInfoCoi.Location = New System.Drawing.Point(544, 60)
        Me.picInfoCoi.Name = "picInfoCoi"
        Me.picInfoCoi.Size = New System.Drawing.Size(31, 25)
        Me.picInfoCoi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInfoCoi.TabIndex = 78111
        Me.picInfoCoi.TabStop = False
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
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(513, 60)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 78117
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(2, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(152, 19)
        Me.Label12.TabIndex = 78110
        Me.Label12.Text = "Selecione o Remetente"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.Label53)
        Me.NsGroupBox2.Controls.Add(Me.cbotpCTe)
        Me.NsGroupBox2.Controls.Add(Me.Label32)
        Me.NsGroupBox2.Controls.Add(Me.cbotpServCte)
        Me.NsGroupBox2.Controls.Add(Me.picEnderecoCobranca)
        Me.NsGroupBox2.Controls.Add(Me.txtRNTRC)
        Me.NsGroupBox2.Controls.Add(Me.Label10)
        Me.NsGroupBox2.Controls.Add(Me.txtIEEmit)
        Me.NsGroupBox2.Controls.Add(Me.Label9)
        Me.NsGroupBox2.Controls.Add(Me.txtCNpjEmit)
        Me.NsGroupBox2.Controls.Add(Me.Label8)
        Me.NsGroupBox2.Controls.Add(Me.txtFantEmit)
        Me.NsGroupBox2.Controls.Add(Me.Label6)
        Me.NsGroupBox2.Controls.Add(Me.txtRazaoEmit)
        Me.NsGroupBox2.Controls.Add(Me.Label11)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(939, 87)
        Me.NsGroupBox2.TabIndex = 77984
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Informações do Emitente / Transportadora / Tipo de Serviço de CT-e"
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.BackColor = System.Drawing.Color.Red
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label53.Location = New System.Drawing.Point(830, 10)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(4, 25)
        Me.Label53.TabIndex = 78302
        Me.ToolTip1.SetToolTip(Me.Label53, "Campo de preenchimento Obrigatório")
        '
        'cbotpCTe
        '
        Me.cbotpCTe.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbotpCTe.ArrowPersonalized = False
        Me.cbotpCTe.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Padrao
        Me.cbotpCTe.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbotpCTe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotpCTe.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cbotpCTe.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cbotpCTe.FormattingEnabled = True
        Me.cbotpCTe.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbotpCTe.Items.AddRange(New Object() {"0 - CT-e Normal; ", "1 - CT-e de Complemento de Valores; ", "2 - Anulação", "3 - Substituto"})
        Me.cbotpCTe.Location = New System.Drawing.Point(354, 24)
        Me.cbotpCTe.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Não
        Me.cbotpCTe.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbotpCTe.MEULostFocusColor = System.Drawing.Color.White
        Me.cbotpCTe.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cbotpCTe.MEUWatermark = "Opcional"
        Me.cbotpCTe.Name = "cbotpCTe"
        Me.cbotpCTe.PassaFoco = Me.txtDocumento
        Me.cbotpCTe.Size = New System.Drawing.Size(288, 25)
        Me.cbotpCTe.SizeHeight = 27
        Me.cbotpCTe.TabIndex = 78137
        Me.ToolTip1.SetToolTip(Me.cbotpCTe, "Tipo do CT-e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0 - CT-e Normal; " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - CT-e de Complemento de Valores; " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - CT-e de Anulação de Valores; " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - CT-e Substituto." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.cbotpCTe.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbotpCTe.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Opcional
        Me.cbotpCTe.WaterMarkText = "Opcional"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(319, 32)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(30, 13)
        Me.Label32.TabIndex = 78135
        Me.Label32.Text = "Tipo"
        '
        'cbotpServCte
        '
        Me.cbotpServCte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbotpServCte.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbotpServCte.ArrowPersonalized = False
        Me.cbotpServCte.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Padrao
        Me.cbotpServCte.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbotpServCte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotpServCte.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cbotpServCte.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cbotpServCte.FormattingEnabled = True
        Me.cbotpServCte.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbotpServCte.Items.AddRange(New Object() {"0 - Normal; ", "1 - Subcontratação; "})
        Me.cbotpServCte.Location = New System.Drawing.Point(648, 24)
        Me.cbotpServCte.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Não
        Me.cbotpServCte.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbotpServCte.MEULostFocusColor = System.Drawing.Color.White
        Me.cbotpServCte.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cbotpServCte.MEUWatermark = "Opcional"
        Me.cbotpServCte.Name = "cbotpServCte"
        Me.cbotpServCte.PassaFoco = Me.txtqCarga
        Me.cbotpServCte.Size = New System.Drawing.Size(148, 25)
        Me.cbotpServCte.SizeHeight = 27
        Me.cbotpServCte.TabIndex = 78136
        Me.ToolTip1.SetToolTip(Me.cbotpServCte, "Tipo de Serviços de CT-e Configurados no Sistema" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Normal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Subcontratação")
        Me.cbotpServCte.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbotpServCte.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Opcional
        Me.cbotpServCte.WaterMarkText = "Opcional"
        '
        'picEnderecoCobranca
        '
        Me.picEnderecoCobranca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEnderecoCobranca.Image = CType(resources.GetObject("picEnderecoCobranca.Image"), System.Drawing.Image)
        Me.picEnderecoCobranca.Location = New System.Drawing.Point(6, 24)
        Me.picEnderecoCobranca.Name = "picEnderecoCobranca"
        Me.picEnderecoCobranca.Size = New System.Drawing.Size(37, 28)
        Me.picEnderecoCobranca.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEnderecoCobranca.TabIndex = 78116
        Me.picEnderecoCobranca.TabStop = False
        Me.picEnderecoCobranca.Tag = "p"
        '
        'txtRNTRC
        '
        Me.txtRNTRC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRNTRC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRNTRC.ArrowPersonalized = False
        Me.txtRNTRC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Padrao
        Me.txtRNTRC.BackColor = System.Drawing.SystemColors.Window
        Me.txtRNTRC.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRNTRC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRNTRC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRNTRC.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtRNTRC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtRNTRC.Location = New System.Drawing.Point(838, 8)
        Me.txtRNTRC.MaxLength = 888888
        Me.txtRNTRC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Não
        Me.txtRNTRC.MEUDecimais = 2
        Me.txtRNTRC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRNTRC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRNTRC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtRNTRC.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtRNTRC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtRNTRC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro8
        Me.txtRNTRC.Name = "txtRNTRC"
        Me.txtRNTRC.PassaFoco = Nothing
        Me.txtRNTRC.Size = New System.Drawing.Size(93, 27)
        Me.txtRNTRC.SizeHeight = 25
        Me.txtRNTRC.TabIndex = 78114
        Me.txtRNTRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRNTRC, "RNTRC - Registro Nacional de Transportadores Rodoviários de Carga" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Você pode" & _
                " alterar o valor padrão deste " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "campo, alterando o valor da chave d" & _
                "e configuração = 600" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para o valor que desejar.")
        Me.txtRNTRC.UF = Nothing
        Me.txtRNTRC.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtRNTRC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtRNTRC.WaterMarkText = "R.N.T.R.C"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(814, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 14)
        Me.Label10.TabIndex = 78113
        Me.Label10.Text = "Incrição Estadual"
        '
        'txtIEEmit
        '
        Me.txtIEEmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIEEmit.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtIEEmit.ArrowPersonalized = False
        Me.txtIEEmit.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Padrao
        Me.txtIEEmit.BackColor = System.Drawing.SystemColors.Window
    End Sub
End Class
