Partial Class frmMDFe
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDFe))
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.VerSituacao.DefaultCellStyle = DataGridViewCellStyle10
        Me.VerSituacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.VerSituacao.HeaderText = "#"
        Me.VerSituacao.Name = "VerSituacao"
        Me.VerSituacao.ReadOnly = True
        Me.VerSituacao.Text = "Situação"
        Me.VerSituacao.ToolTipText = "Ver Situação do MDF-e"
        Me.VerSituacao.UseColumnTextForButtonValue = True
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Nº"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        Me.Doc.Width = 80
        Me.DEMIS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEMIS.DataPropertyName = "DEMIS"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "d"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.DEMIS.DefaultCellStyle = DataGridViewCellStyle11
        Me.DEMIS.HeaderText = "Emissão"
        Me.DEMIS.Name = "DEMIS"
        Me.DEMIS.ReadOnly = True
        Me.SITUACAO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.SITUACAO.DataPropertyName = "SITUACAO"
        Me.SITUACAO.HeaderText = "Situação"
        Me.SITUACAO.Name = "SITUACAO"
        Me.SITUACAO.ReadOnly = True
        Me.CHAVEMDFE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CHAVEMDFE.DataPropertyName = "CHAVEMDFE"
        Me.CHAVEMDFE.HeaderText = "Chave"
        Me.CHAVEMDFE.Name = "CHAVEMDFE"
        Me.CHAVEMDFE.ReadOnly = True
        Me.protocolo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.protocolo.DataPropertyName = "protocolo"
        Me.protocolo.HeaderText = "Protocolo"
        Me.protocolo.Name = "protocolo"
        Me.protocolo.ReadOnly = True
        Me.protocolo.Width = 250
        Me.CaminhoMDFE.DataPropertyName = "CaminhoMDFE"
        Me.CaminhoMDFE.HeaderText = "CaminhoMDFE"
        Me.CaminhoMDFE.Name = "CaminhoMDFE"
        Me.CaminhoMDFE.ReadOnly = True
        Me.CaminhoMDFE.Visible = False
        Me.CaminhoMDFE.Width = 132
        'pnBusca
        Me.pnBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.Label34)
        Me.pnBusca.Controls.Add(Me.SolarPanel4)
        Me.pnBusca.Controls.Add(Me.Label30)
        Me.pnBusca.Controls.Add(Me.Label31)
        Me.pnBusca.Controls.Add(Me.optDoc)
        Me.pnBusca.Controls.Add(Me.optChave)
        Me.pnBusca.Controls.Add(Me.Button3)
        Me.pnBusca.Controls.Add(Me.PictureBox4)
        Me.pnBusca.Controls.Add(Me.SolarUIButton2)
        Me.pnBusca.Controls.Add(Me.txtBuscanoResultado)
        Me.pnBusca.Controls.Add(Me.dtFim)
        Me.pnBusca.Controls.Add(Me.dtInicio)
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Location = New System.Drawing.Point(4, 5)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(1209, 84)
        Me.pnBusca.TabIndex = 77952
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Red
        Me.Label34.Location = New System.Drawing.Point(590, 6)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(472, 20)
        Me.Label34.TabIndex = 78180
        Me.Label34.Text = "Para imprimir ou cancelar o MDF-e de DOIS cliques na linha desejada."
        'SolarPanel4
        Me.SolarPanel4.BackColor = System.Drawing.Color.White
        Me.SolarPanel4.Controls.Add(Me.optZeus)
        Me.SolarPanel4.Controls.Add(Me.optUninfe)
        Me.SolarPanel4.Location = New System.Drawing.Point(94, 4)
        Me.SolarPanel4.Name = "SolarPanel4"
        Me.SolarPanel4.Size = New System.Drawing.Size(156, 22)
        Me.SolarPanel4.TabIndex = 78179
        'optZeus
        Me.optZeus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optZeus.Checked = True
        Me.optZeus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optZeus.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optZeus.ForeColor = System.Drawing.Color.SteelBlue
        Me.optZeus.Location = New System.Drawing.Point(83, 2)
        Me.optZeus.Name = "optZeus"
        Me.optZeus.Size = New System.Drawing.Size(49, 18)
        Me.optZeus.TabIndex = 78181
        Me.optZeus.TabStop = True
        Me.optZeus.Text = "Zeus"
        Me.ToolTip1.SetToolTip(Me.optZeus, "Usando o Zeus " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este valor pode ser manipulado pela chave de Conf" &
        "iguração 608")
        'optUninfe
        Me.optUninfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optUninfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optUninfe.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optUninfe.ForeColor = System.Drawing.Color.SteelBlue
        Me.optUninfe.Location = New System.Drawing.Point(24, 2)
        Me.optUninfe.Name = "optUninfe"
        Me.optUninfe.Size = New System.Drawing.Size(49, 18)
        Me.optUninfe.TabIndex = 78180
        Me.optUninfe.Text = "Uninfe"
        Me.ToolTip1.SetToolTip(Me.optUninfe, "Usando o Uninfe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este valor pode ser manipulado pela chave de Configu" &
        "ração 608")
        Me.optUninfe.Visible = False
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label30.Location = New System.Drawing.Point(213, 29)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(26, 20)
        Me.Label30.TabIndex = 78178
        Me.Label30.Text = "e..."
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label31.Location = New System.Drawing.Point(90, 29)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(98, 20)
        Me.Label31.TabIndex = 78177
        Me.Label31.Text = "Emitida entre"
        'optDoc
        Me.optDoc.Checked = True
        Me.optDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDoc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDoc.Location = New System.Drawing.Point(459, 22)
        Me.optDoc.Name = "optDoc"
        Me.optDoc.Size = New System.Drawing.Size(111, 16)
        Me.optDoc.TabIndex = 78176
        Me.optDoc.TabStop = True
        Me.optDoc.Text = "Documento"
        'optChave
        Me.optChave.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optChave.ForeColor = System.Drawing.Color.SteelBlue
        Me.optChave.Location = New System.Drawing.Point(359, 22)
        Me.optChave.Name = "optChave"
        Me.optChave.Size = New System.Drawing.Size(111, 16)
        Me.optChave.TabIndex = 78175
        Me.optChave.Text = "Chave MDF-e"
        'Button3
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.CadetBlue
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.Location = New System.Drawing.Point(1079, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(124, 44)
        Me.Button3.TabIndex = 78174
        Me.Button3.Text = "Status do Serviço"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Button3, "Ver Situação do Serviço")
        Me.Button3.UseVisualStyleBackColor = False
        'PictureBox4
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = My.Resources.Resources.filtro128preto
        Me.PictureBox4.Location = New System.Drawing.Point(1172, 56)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(27, 20)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 78173
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Desconectar do Usuário Logado")
        Me.PictureBox4.Visible = False
        'SolarUIButton2
        Me.SolarUIButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButton2.BackColor = System.Drawing.Color.SteelBlue
        Me.SolarUIButton2.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButton2.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.SolarUIButton2.FlatAppearance.BorderSize = 0
        Me.SolarUIButton2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButton2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.SolarUIButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButton2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButton2.ForeColor = System.Drawing.Color.White
        Me.SolarUIButton2.Image = CType(resources.GetObject("SolarUIButton2.Image"), System.Drawing.Image)
        Me.SolarUIButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SolarUIButton2.Location = New System.Drawing.Point(752, 52)
        Me.SolarUIButton2.Name = "SolarUIButton2"
        Me.SolarUIButton2.Size = New System.Drawing.Size(200, 27)
        Me.SolarUIButton2.TabIndex = 3
        Me.SolarUIButton2.Text = "Buscar por Resultados"
        Me.SolarUIButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SolarUIButton2.UseVisualStyleBackColor = False
        'txtBuscanoResultado
        Me.txtBuscanoResultado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuscanoResultado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBuscanoResultado.ArrowPersonalized = False
        Me.txtBuscanoResultado.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangular
        Me.txtBuscanoResultado.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuscanoResultado.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBuscanoResultado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuscanoResultado.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtBuscanoResultado.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtBuscanoResultado.Location = New System.Drawing.Point(958, 52)
        Me.txtBuscanoResultado.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtBuscanoResultado.MEUDecimais = 2
        Me.txtBuscanoResultado.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBuscanoResultado.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBuscanoResultado.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtBuscanoResultado.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtBuscanoResultado.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtBuscanoResultado.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Descricao
        Me.txtBuscanoResultado.Name = "txtBuscanoResultado"
        Me.txtBuscanoResultado.PassaFoco = Nothing
        Me.txtBuscanoResultado.Size = New System.Drawing.Size(245, 27)
        Me.txtBuscanoResultado.SizeHeight = 25
        Me.txtBuscanoResultado.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtBuscanoResultado, "Clique sobre a coluna que deseja utilizar como Filtro")
        Me.txtBuscanoResultado.UF = Nothing
        Me.txtBuscanoResultado.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtBuscanoResultado.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.W
        Me.txtBuscanoResultado.WaterMarkText = "Buscar no Resultado"
        'dtFim
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Retangular
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Pequeno
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(217, 52)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 1
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        'dtInicio
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Retangular
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Pequeno
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(94, 52)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 0
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        'SolarSeparator1
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(350, 22)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator1.TabIndex = 77974
        'PictureBox2
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(86, 80)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        'txtParametro
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangular
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtParametro.Location = New System.Drawing.Point(358, 52)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Descricao
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(388, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 2
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.W
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        'cbotpProdPred
        Me.cbotpProdPred.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbotpProdPred.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbotpProdPred.ArrowPersonalized = False
        Me.cbotpProdPred.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Retangular
        Me.cbotpProdPred.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbotpProdPred.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotpProdPred.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.cbotpProdPred.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Big
        Me.cbotpProdPred.FormattingEnabled = True
        Me.cbotpProdPred.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbotpProdPred.Items.AddRange(New Object() {"01-Granel sólido;", "02-Granel líquido;", "03-Frigorificada;", "04-Conteinerizada;", "05-Carga Geral;", "06-Neogranel;", "07-Perigosa (granel sólido);", "08-Perigosa (granel líquido);", "09-Perigosa (carga frigorificada);", "10-Perigosa (conteinerizada);", "11-Perigosa (carga geral)."})
        Me.cbotpProdPred.Location = New System.Drawing.Point(825, 668)
        Me.cbotpProdPred.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cbotpProdPred.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbotpProdPred.MEULostFocusColor = System.Drawing.Color.White
        Me.cbotpProdPred.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cbotpProdPred.MEUWatermark = "Opcional"
        Me.cbotpProdPred.Name = "cbotpProdPred"
        Me.cbotpProdPred.PassaFoco = Me.txtcapKG
        Me.cbotpProdPred.Size = New System.Drawing.Size(232, 28)
        Me.cbotpProdPred.SizeHeight = 27
        Me.cbotpProdPred.TabIndex = 78182
        Me.ToolTip1.SetToolTip(Me.cbotpProdPred, "informar o tipo da carga conforme Resolução ANTT nº 5.849/2019")
        Me.cbotpProdPred.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbotpProdPred.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Wa
        Me.cbotpProdPred.WaterMarkText = "Opcional"
        'txtcapKG
        Me.txtcapKG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtcapKG.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtcapKG.ArrowPersonalized = False
        Me.txtcapKG.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangular
        Me.txtcapKG.BackColor = System.Drawing.SystemColors.Window
        Me.txtcapKG.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtcapKG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcapKG.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcapKG.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtcapKG.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtcapKG.Location = New System.Drawing.Point(10, 95)
        Me.txtcapKG.MaxLength = 88888
        Me.txtcapKG.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtcapKG.MEUDecimais = 2
        Me.txtcapKG.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtcapKG.MEULostFocusColor = System.Drawing.Color.White
        Me.txtcapKG.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtcapKG.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtcapKG.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtcapKG.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtcapKG.Name = "txtcapKG"
        Me.txtcapKG.PassaFoco = Me.txtcapM3
        Me.txtcapKG.Size = New System.Drawing.Size(83, 27)
        Me.txtcapKG.SizeHeight = 25
        Me.txtcapKG.TabIndex = 5
        Me.txtcapKG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtcapKG, "Informar a Capacidade em KG.")
        Me.txtcapKG.UF = Nothing
        Me.txtcapKG.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtcapKG.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.W
        Me.txtcapKG.WaterMarkText = "0,00"
        'txtcapM3
        Me.txtcapM3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtcapM3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtcapM3.ArrowPersonalized = False
        Me.txtcapM3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangular
        Me.txtcapM3.BackColor = System.Drawing.SystemColors.Window
        Me.txtcapM3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtcapM3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcapM3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcapM3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtcapM3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtcapM3.Location = New System.Drawing.Point(99, 95)
        Me.txtcapM3.MaxLength = 88888
        Me.txtcapM3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtcapM3.MEUDecimais = 2
        Me.txtcapM3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtcapM3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtcapM3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtcapM3.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtcapM3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtcapM3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtcapM3.Name = "txtcapM3"
        Me.txtcapM3.PassaFoco = Me.txttara
        Me.txtcapM3.Size = New System.Drawing.Size(83, 27)
        Me.txtcapM3.SizeHeight = 25
        Me.txtcapM3.TabIndex = 6
        Me.txtcapM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtcapM3, "Informar a Capacidade em M3.")
        Me.txtcapM3.UF = Nothing
        Me.txtcapM3.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtcapM3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.W
        Me.txtcapM3.WaterMarkText = "0,00"
        'txttara
        Me.txttara.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txttara.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txttara.ArrowPersonalized = False
        Me.txttara.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangular
        Me.txttara.BackColor = System.Drawing.SystemColors.Window
        Me.txttara.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txttara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txttara.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txttara.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txttara.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txttara.Location = New System.Drawing.Point(188, 95)
        Me.txttara.MaxLength = 88888
        Me.txttara.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txttara.MEUDecimais = 2
        Me.txttara.MEUFocusColor = System.Drawing.Color.Gold
        Me.txttara.MEULostFocusColor = System.Drawing.Color.White
        Me.txttara.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txttara.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txttara.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txttara.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txttara.Name = "txttara"
        Me.txttara.PassaFoco = Me.txtRENAVAM
        Me.txttara.Size = New System.Drawing.Size(83, 27)
        Me.txttara.SizeHeight = 25
        Me.txttara.TabIndex = 7
        Me.txttara.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txttara, "Informar a Tara em KG.")
        Me.txttara.UF = Nothing
        Me.txttara.WaterMarkColor = System.Drawing.Color.Silver
        Me.txttara.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.W
        Me.txttara.WaterMarkText = "0,00"
        'txtRENAVAM
        Me.txtRENAVAM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRENAVAM.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRENAVAM.ArrowPersonalized = False
        Me.txtRENAVAM.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangular
        Me.txtRENAVAM.BackColor = System.Drawing.SystemColors.Window
        Me.txtRENAVAM.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRENAVAM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRENAVAM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRENAVAM.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtRENAVAM.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtRENAVAM.Location = New System.Drawing.Point(277, 95)
        Me.txtRENAVAM.MaxLength = 11
        Me.txtRENAVAM.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtRENAVAM.MEUDecimais = 2
        Me.txtRENAVAM.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRENAVAM.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRENAVAM.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRENAVAM.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRENAVAM.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtRENAVAM.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Renavam
        Me.txtRENAVAM.Name = "txtRENAVAM"
        Me.txtRENAVAM.PassaFoco = Me.txtcInt
        Me.txtRENAVAM.Size = New System.Drawing.Size(105, 27)
        Me.txtRENAVAM.SizeHeight = 25
        Me.txtRENAVAM.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtRENAVAM, "informar o RENAVAM do veículo.")
        Me.txtRENAVAM.UF = Nothing
        Me.txtRENAVAM.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtRENAVAM.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.W
        Me.txtRENAVAM.WaterMarkText = "RENAVAM"
        'txtcInt
        Me.txtcInt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtcInt.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtcInt.ArrowPersonalized = False
        Me.txtcInt.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangular
        Me.txtcInt.BackColor = System.Drawing.SystemColors.Window
        Me.txtcInt.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtcInt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcInt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcInt.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtcInt.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtcInt.Location = New System.Drawing.Point(388, 95)
        Me.txtcInt.MaxLength = 10
        Me.txtcInt.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtcInt.MEUDecimais = 2
        Me.txtcInt.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtcInt.MEULostFocusColor = System.Drawing.Color.White
        Me.txtcInt.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtcInt.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtcInt.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtcInt.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Renavam
        Me.txtcInt.Name = "txtcInt"
        Me.txtcInt.PassaFoco = Me.txtCprop
        Me.txtcInt.Size = New System.Drawing.Size(95, 27)
        Me.txtcInt.SizeHeight = 25
        Me.txtcInt.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtcInt, "informar o Código interno do veículo.")
        Me.txtcInt.UF = Nothing
        Me.txtcInt.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtcInt.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.W
        Me.txtcInt.WaterMarkText = "Código"
        'txtCprop
        Me.txtCprop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCprop.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCprop.ArrowPersonalized = False
        Me.txtCprop.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangular
        Me.txtCprop.BackColor = System.Drawing.SystemColors.Window
        Me.txtCprop.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCprop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCprop.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCprop.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCprop.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtCprop.Location = New System.Drawing.Point(10, 174)
        Me.txtCprop.MaxLength = 888888
        Me.txtCprop.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCprop.MEUDecimais = 2
        Me.txtCprop.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCprop.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCprop.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCprop.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCprop.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCprop.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Maiusculo
        Me.txtCprop.Name = "txtCprop"
        Me.txtCprop.PassaFoco = Me.txtRNTRC_Prop
        Me.txtCprop.Size = New System.Drawing.Size(355, 27)
        Me.txtCprop.SizeHeight = 25
        Me.txtCprop.TabIndex = 10
        Me.txtCprop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCprop, "Razão Social do Proprietário do Veículo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "informar o grupo de informações do" &
        "s Proprietários do Veículo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Só preenchido quando o veículo não pert" &
        "encer à empresa emitente do MDF-e")
        Me.txtCprop.UF = Nothing
        Me.txtCprop.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCprop.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.W
        Me.txtCprop.WaterMarkText = "Razão Social do Proprietário"
        'txtRNTRC_Prop
        Me.txtRNTRC_Prop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRNTRC_Prop.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRNTRC_Prop.ArrowPersonalized = False
        Me.txtRNTRC_Prop.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangular
        Me.txtRNTRC_Prop.BackColor = System.Drawing.SystemColors.Window
        Me.txtRNTRC_Prop.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRNTRC_Prop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRNTRC_Prop.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRNTRC_Prop.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtRNTRC_Prop.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtRNTRC_Prop.Location = New System.Drawing.Point(371, 174)
        Me.txtRNTRC_Prop.MaxLength = 8
        Me.txtRNTRC_Prop.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtRNTRC_Prop.MEUDecimais = 2
        Me.txtRNTRC_Prop.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRNTRC_Prop.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRNTRC_Prop.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRNTRC_Prop.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRNTRC_Prop.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtRNTRC_Prop.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Maiusculo
        Me.txtRNTRC_Prop.Name = "txtRNTRC_Prop"
        Me.txtRNTRC_Prop.PassaFoco = Me.cbotpProp
        Me.txtRNTRC_Prop.Size = New System.Drawing.Size(93, 27)
        Me.txtRNTRC_Prop.SizeHeight = 25
        Me.txtRNTRC_Prop.TabIndex = 11
        Me.txtRNTRC_Prop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRNTRC_Prop, resources.GetString("txtRNTRC_Prop.ToolTip"))
        Me.txtRNTRC_Prop.UF = Nothing
        Me.txtRNTRC_Prop.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtRNTRC_Prop.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.W
        Me.txtRNTRC_Prop.WaterMarkText = "R.N.T.R.C"
        'cbotpProp
        Me.cbotpProp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbotpProp.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbotpProp.ArrowPersonalized = False
        Me.cbotpProp.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Retangular
        Me.cbotpProp.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbotpProp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotpProp.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.cbotpProp.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Big
        Me.cbotpProp.FormattingEnabled = True
        Me.cbotpProp.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbotpProp.Items.AddRange(New Object() {"", "TAC - Transportador Autônomo de Cargas ", "ETC  - Empresas de Transporte Rodoviário de Carga", "CTC  - Cooperativa de Transporte Rodoviário de Cargas"})
        Me.cbotpProp.Location = New System.Drawing.Point(470, 174)
        Me.cbotpProp.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cbotpProp.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbotpProp.MEULostFocusColor = System.Drawing.Color.White
        Me.cbotpProp.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cbotpProp.MEUWatermark = "Opcional"
        Me.cbotpProp.Name = "cbotpProp"
        Me.cbotpProp.PassaFoco = Me.txtCMoto
        Me.cbotpProp.Size = New System.Drawing.Size(165, 28)
        Me.cbotpProp.SizeHeight = 27
        Me.cbotpProp.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.cbotpProp, "Tipo de Carroceria")
        Me.cbotpProp.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbotpProp.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Wa
        Me.cbotpProp.WaterMarkText = "Opcional"
        'txtCMoto
        Me.txtCMoto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCMoto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCMoto.ArrowPersonalized = False
        Me.txtCMoto.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangular
        Me.txtCMoto.BackColor = System.Drawing.SystemColors.Window
        Me.txtCMoto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCMoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMoto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCMoto.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCMoto.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtCMoto.Location = New System.Drawing.Point(10, 55)
        Me.txtCMoto.MaxLength = 888888
        Me.txtCMoto.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCMoto.MEUDecimais = 2
        Me.txtCMoto.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCMoto.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCMoto.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCMoto.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCMoto.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCMoto.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Maiusculo
        Me.txtCMoto.Name = "txtCMoto"
        Me.txtCMoto.PassaFoco = Nothing
        Me.txtCMoto.Size = New System.Drawing.Size(292, 27)
        Me.txtCMoto.SizeHeight = 25
        Me.txtCMoto.TabIndex = 78166
        Me.txtCMoto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCMoto, "Nome do Condutor")
        Me.txtCMoto.UF = Nothing
        Me.txtCMoto.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCMoto.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.W
        Me.txtCMoto.WaterMarkText = "Motorista do Veículo"
        'SolarUIButtonRodape4
        Me.SolarUIButtonRodape4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape4.AutoSize = True
        Me.SolarUIButtonRodape4.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape4.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape4.Image = My.Resources.Resources.zoom_out
        Me.SolarUIButtonRodape4.Location = New System.Drawing.Point(18, 16)
        Me.SolarUIButtonRodape4.Name = "SolarUIButtonRodape4"
        Me.SolarUIButtonRodape4.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape4.TabIndex = 78186
        Me.SolarUIButtonRodape4.Tag = "A"
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape4, "Voltar ao Tamanho Original")
        Me.SolarUIButtonRodape4.UseVisualStyleBackColor = False
        'txtpPred
        Me.txtpPred.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtpPred.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtpPred.ArrowPersonalized = False
        Me.txtpPred.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangular
        Me.txtpPred.BackColor = System.Drawing.SystemColors.Info
        Me.txtpPred.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtpPred.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpPred.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtpPred.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtpPred.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtpPred.Location = New System.Drawing.Point(513, 669)
        Me.txtpPred.MaxLength = 60
        Me.txtpPred.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtpPred.MEUDecimais = 2
        Me.txtpPred.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtpPred.MEULostFocusColor = System.Drawing.Color.White
        Me.txtpPred.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtpPred.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtpPred.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtpPred.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Descricao
        Me.txtpPred.Name = "txtpPred"
        Me.txtpPred.PassaFoco = Nothing
        Me.txtpPred.Size = New System.Drawing.Size(306, 27)
        Me.txtpPred.SizeHeight = 25
        Me.txtpPred.TabIndex = 78179
        Me.txtpPred.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtpPred, "Informar apenas em casos.:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MDF-e com o Modal (campo: modal) igual a '1" &
        "' - Rodoviário " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e com o Tipo do Emitente (campo: tpEmit) igual" &
        " " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a '1' - Prestador de serviço de transporte")
        Me.txtpPred.UF = Nothing
        Me.txtpPred.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtpPred.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Wa
        Me.txtpPred.WaterMarkText = "INFORME UM PRODUTO PREDOMINANTE"
        'pnCadastros
        Me.pnCadastros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnCadastros.Controls.Add(Me.NsGroupBox3)
        Me.pnCadastros.Controls.Add(Me.txtqCarga)
        Me.pnCadastros.Controls.Add(Me.Label29)
        Me.pnCadastros.Controls.Add(Me.txtvCarga)
        Me.pnCadastros.Controls.Add(Me.Label28)
        Me.pnCadastros.Controls.Add(Me.Label27)
        Me.pnCadastros.Controls.Add(Me.cbocUnid)
        Me.pnCadastros.Controls.Add(Me.SplitContainer2)
        Me.pnCadastros.Controls.Add(Me.SplitContainer1)
        Me.pnCadastros.Controls.Add(Me.Splitter1)
        Me.pnCadastros.Controls.Add(Me.NsGroupBox1)
        Me.pnCadastros.Controls.Add(Me.NsGroupBox2)
        Me.pnCadastros.Controls.Add(Me.ShapeContainer4)
        Me.pnCadastros.Controls.Add(Me.NsLabel9)
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(0, 1)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(1217, 659)
        Me.pnCadastros.TabIndex = 77969
        'NsGroupBox3
        Me.NsGroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox3.Controls.Add(Me.SplitContainer3)
        Me.NsGroupBox3.Location = New System.Drawing.Point(365, 533)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(845, 114)
        Me.NsGroupBox3.TabIndex = 78158
        Me.NsGroupBox3.TabStop = False
        Me.NsGroupBox3.Text = "NsGroupBox3"
        'SplitContainer3
        Me.SplitContainer3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer3.Location = New System.Drawing.Point(7, 2)
        Me.SplitContainer3.Name = "SplitContainer3"
        'SplitContainer3.Panel1
        Me.SplitContainer3.Panel1.Controls.Add(Me.txtinfAdFisco)
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblNNFe)
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblNCTes)
        'SplitContainer3.Panel2
        Me.SplitContainer3.Panel2.Controls.Add(Me.SolarUIButtonRodape5)
        Me.SplitContainer3.Panel2.Controls.Add(Me.PictureBox3)
        Me.SplitContainer3.Panel2.Controls.Add(Me.txtinfCpl)
        Me.SplitContainer3.Size = New System.Drawing.Size(835, 106)
        Me.SplitContainer3.SplitterDistance = 259
        Me.SplitContainer3.TabIndex = 0
        'txtinfAdFisco
        Me.txtinfAdFisco.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtinfAdFisco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtinfAdFisco.ArrowPersonalized = False
        Me.txtinfAdFisco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangular
        Me.txtinfAdFisco.BackColor = System.Drawing.SystemColors.Window
        Me.txtinfAdFisco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtinfAdFisco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtinfAdFisco.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtinfAdFisco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtinfAdFisco.Location = New System.Drawing.Point(5, 5)
        Me.txtinfAdFisco.MaxLength = 888888
        Me.txtinfAdFisco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtinfAdFisco.MEUDecimais = 2
        Me.txtinfAdFisco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtinfAdFisco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtinfAdFisco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtinfAdFisco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtinfAdFisco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtinfAdFisco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Renavam
        Me.txtinfAdFisco.Multiline = True
        Me.txtinfAdFisco.Name = "txtinfAdFisco"
        Me.txtinfAdFisco.PassaFoco = Me.txtinfCpl
        Me.txtinfAdFisco.Size = New System.Drawing.Size(249, 96)
        Me.txtinfAdFisco.SizeHeight = 25
        Me.txtinfAdFisco.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtinfAdFisco, "informar Informações adicionais de interesse do Fisco.")
        Me.txtinfAdFisco.UF = Nothing
        Me.txtinfAdFisco.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtinfAdFisco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.W
        Me.txtinfAdFisco.WaterMarkText = "Interesse do Fisco."
        'txtinfCpl
        Me.txtinfCpl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtinfCpl.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtinfCpl.ArrowPersonalized = False
    End Sub

End Class
