Partial Class frmCte
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCte))
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.optplaca)
        Me.pnBusca.Controls.Add(Me.SolarPanel3)
        Me.pnBusca.Controls.Add(Me.btnCorrecao)
        Me.pnBusca.Controls.Add(Me.chkInutilizada)
        Me.pnBusca.Controls.Add(Me.btnInutilizar)
        Me.pnBusca.Controls.Add(Me.Button3)
        Me.pnBusca.Controls.Add(Me.PictureBox4)
        Me.pnBusca.Controls.Add(Me.SolarUIButton2)
        Me.pnBusca.Controls.Add(Me.txtBuscanoResultado)
        Me.pnBusca.Controls.Add(Me.chkCancel)
        Me.pnBusca.Controls.Add(Me.optValorFrete)
        Me.pnBusca.Controls.Add(Me.optChave)
        Me.pnBusca.Controls.Add(Me.optRemetente)
        Me.pnBusca.Controls.Add(Me.optNomeDest)
        Me.pnBusca.Controls.Add(Me.dtFim)
        Me.pnBusca.Controls.Add(Me.dtInicio)
        Me.pnBusca.Controls.Add(Me.Label2)
        Me.pnBusca.Controls.Add(Me.Label1)
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.optNumeroCte)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Location = New System.Drawing.Point(3, 3)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(1221, 84)
        Me.pnBusca.TabIndex = 77951
        '
        'optplaca
        '
        Me.optplaca.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optplaca.ForeColor = System.Drawing.Color.SteelBlue
        Me.optplaca.Location = New System.Drawing.Point(727, 7)
        Me.optplaca.Name = "optplaca"
        Me.optplaca.Size = New System.Drawing.Size(54, 19)
        Me.optplaca.TabIndex = 78179
        Me.optplaca.Text = "Placa"
        '
        'SolarPanel3
        '
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.Controls.Add(Me.optZeus)
        Me.SolarPanel3.Controls.Add(Me.optUninfe)
        Me.SolarPanel3.Location = New System.Drawing.Point(358, 29)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(156, 22)
        Me.SolarPanel3.TabIndex = 78178
        '
        'optZeus
        '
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
        Me.ToolTip1.SetToolTip(Me.optZeus, "Usando o Zeus " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este valor pode ser manipulado pela chave de Configuração 608")
        '
        'optUninfe
        '
        Me.optUninfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optUninfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optUninfe.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optUninfe.ForeColor = System.Drawing.Color.SteelBlue
        Me.optUninfe.Location = New System.Drawing.Point(24, 2)
        Me.optUninfe.Name = "optUninfe"
        Me.optUninfe.Size = New System.Drawing.Size(49, 18)
        Me.optUninfe.TabIndex = 78180
        Me.optUninfe.Text = "Uninfe"
        Me.ToolTip1.SetToolTip(Me.optUninfe, "Usando o Uninfe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este valor pode ser manipulado pela chave de Configuração 608")
        Me.optUninfe.Visible = False
        '
        'btnCorrecao
        '
        Me.btnCorrecao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCorrecao.BackColor = System.Drawing.Color.Olive
        Me.btnCorrecao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCorrecao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCorrecao.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCorrecao.ForeColor = System.Drawing.Color.White
        Me.btnCorrecao.Image = CType(resources.GetObject("btnCorrecao.Image"), System.Drawing.Image)
        Me.btnCorrecao.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCorrecao.Location = New System.Drawing.Point(837, 3)
        Me.btnCorrecao.Name = "btnCorrecao"
        Me.btnCorrecao.Size = New System.Drawing.Size(149, 44)
        Me.btnCorrecao.TabIndex = 78177
        Me.btnCorrecao.Text = "Carta de Correção"
        Me.btnCorrecao.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnCorrecao, "Carta de Correção para o CT-e Selecionado")
        Me.btnCorrecao.UseVisualStyleBackColor = False
        '
        'chkInutilizada
        '
        Me.chkInutilizada.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkInutilizada.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkInutilizada.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkInutilizada.Location = New System.Drawing.Point(688, 29)
        Me.chkInutilizada.Name = "chkInutilizada"
        Me.chkInutilizada.Size = New System.Drawing.Size(143, 17)
        Me.chkInutilizada.TabIndex = 78176
        Me.chkInutilizada.Text = "Mostrar Inutilizadas ?"
        Me.chkInutilizada.Visible = False
        '
        'btnInutilizar
        '
        Me.btnInutilizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInutilizar.BackColor = System.Drawing.Color.Firebrick
        Me.btnInutilizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInutilizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInutilizar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInutilizar.ForeColor = System.Drawing.Color.White
        Me.btnInutilizar.Image = CType(resources.GetObject("btnInutilizar.Image"), System.Drawing.Image)
        Me.btnInutilizar.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnInutilizar.Location = New System.Drawing.Point(988, 3)
        Me.btnInutilizar.Name = "btnInutilizar"
        Me.btnInutilizar.Size = New System.Drawing.Size(113, 44)
        Me.btnInutilizar.TabIndex = 78175
        Me.btnInutilizar.Text = "Inutilizar"
        Me.btnInutilizar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnInutilizar, "Inutilização de Faixas de NF-e e NFC-e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clique neste botão para inutilizar F" & _
                "aixas de Documentos Fiscais.")
        Me.btnInutilizar.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.CadetBlue
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.Location = New System.Drawing.Point(1102, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(113, 44)
        Me.Button3.TabIndex = 78174
        Me.Button3.Text = "Status do Serviço"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Button3, "Ver Situação do Serviço")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(1184, 56)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(27, 20)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 78173
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Desconectar do Usuário Logado")
        Me.PictureBox4.Visible = False
        '
        'SolarUIButton2
        '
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
        Me.SolarUIButton2.Location = New System.Drawing.Point(764, 52)
        Me.SolarUIButton2.Name = "SolarUIButton2"
        Me.SolarUIButton2.Size = New System.Drawing.Size(200, 27)
        Me.SolarUIButton2.TabIndex = 3
        Me.SolarUIButton2.Text = "Buscar por Resultados"
        Me.SolarUIButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SolarUIButton2.UseVisualStyleBackColor = False
        '
        'txtBuscanoResultado
        '
        Me.txtBuscanoResultado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuscanoResultado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBuscanoResultado.ArrowPersonalized = False
        Me.txtBuscanoResultado.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtBuscanoResultado.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuscanoResultado.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBuscanoResultado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuscanoResultado.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtBuscanoResultado.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtBuscanoResultado.Location = New System.Drawing.Point(970, 52)
        Me.txtBuscanoResultado.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtBuscanoResultado.MEUDecimais = 2
        Me.txtBuscanoResultado.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBuscanoResultado.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBuscanoResultado.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtBuscanoResultado.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBuscanoResultado.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBuscanoResultado.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto_Geral
        Me.txtBuscanoResultado.Name = "txtBuscanoResultado"
        Me.txtBuscanoResultado.PassaFoco = Nothing
        Me.txtBuscanoResultado.Size = New System.Drawing.Size(245, 27)
        Me.txtBuscanoResultado.SizeHeight = 25
        Me.txtBuscanoResultado.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtBuscanoResultado, "Clique sobre a coluna que deseja utilizar como Filtro")
        Me.txtBuscanoResultado.UF = Nothing
        Me.txtBuscanoResultado.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtBuscanoResultado.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtBuscanoResultado.WaterMarkText = "Buscar no Resultado"
        '
        'chkCancel
        '
        Me.chkCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCancel.Checked = True
        Me.chkCancel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCancel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCancel.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkCancel.Location = New System.Drawing.Point(539, 29)
        Me.chkCancel.Name = "chkCancel"
        Me.chkCancel.Size = New System.Drawing.Size(143, 17)
        Me.chkCancel.TabIndex = 10
        Me.chkCancel.Text = "Mostrar Cancelados ?"
        '
        'optValorFrete
        '
        Me.optValorFrete.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optValorFrete.ForeColor = System.Drawing.Color.SteelBlue
        Me.optValorFrete.Location = New System.Drawing.Point(621, 7)
        Me.optValorFrete.Name = "optValorFrete"
        Me.optValorFrete.Size = New System.Drawing.Size(180, 16)
        Me.optValorFrete.TabIndex = 9
        Me.optValorFrete.Text = "Valor do Frete"
        '
        'optChave
        '
        Me.optChave.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optChave.ForeColor = System.Drawing.Color.SteelBlue
        Me.optChave.Location = New System.Drawing.Point(507, 7)
        Me.optChave.Name = "optChave"
        Me.optChave.Size = New System.Drawing.Size(180, 16)
        Me.optChave.TabIndex = 8
        Me.optChave.Text = "Chave do CT-e"
        '
        'optRemetente
        '
        Me.optRemetente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optRemetente.ForeColor = System.Drawing.Color.SteelBlue
        Me.optRemetente.Location = New System.Drawing.Point(358, 7)
        Me.optRemetente.Name = "optRemetente"
        Me.optRemetente.Size = New System.Drawing.Size(180, 16)
        Me.optRemetente.TabIndex = 7
        Me.optRemetente.Text = "Nome do Remetente"
        '
        'optNomeDest
        '
        Me.optNomeDest.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNomeDest.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNomeDest.Location = New System.Drawing.Point(206, 7)
        Me.optNomeDest.Name = "optNomeDest"
        Me.optNomeDest.Size = New System.Drawing.Size(180, 16)
        Me.optNomeDest.TabIndex = 6
        Me.optNomeDest.Text = "Nome do Destinatário"
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Normal
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Smal
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(217, 52)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 1
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Normal
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Smal
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(94, 52)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 0
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(214, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 18)
        Me.Label2.TabIndex = 78000
        Me.Label2.Text = "e..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(91, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 18)
        Me.Label1.TabIndex = 77999
        Me.Label1.Text = "Emitido entre"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(350, 22)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator1.TabIndex = 77974
        '
        'optNumeroCte
        '
        Me.optNumeroCte.Checked = True
        Me.optNumeroCte.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNumeroCte.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNumeroCte.Location = New System.Drawing.Point(92, 7)
        Me.optNumeroCte.Name = "optNumeroCte"
        Me.optNumeroCte.Size = New System.Drawing.Size(119, 16)
        Me.optNumeroCte.TabIndex = 5
        Me.optNumeroCte.TabStop = True
        Me.optNumeroCte.Text = "Númeo do CT-e"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(86, 80)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtParametro.Location = New System.Drawing.Point(358, 52)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto_Geral
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(400, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 2
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.NsGroupBox7)
        Me.pnCadastros.Controls.Add(Me.NsGroupBox6)
        Me.pnCadastros.Controls.Add(Me.NsGroupBox4)
        Me.pnCadastros.Controls.Add(Me.NsGroupBox3)
        Me.pnCadastros.Controls.Add(Me.NsGroupBox2)
        Me.pnCadastros.Controls.Add(Me.NsGroupBox1)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(1221, 617)
        Me.pnCadastros.TabIndex = 0
        '
        'NsGroupBox7
        '
        Me.NsGroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox7.Controls.Add(Me.Label48)
        Me.NsGroupBox7.Controls.Add(Me.Label47)
        Me.NsGroupBox7.Controls.Add(Me.Label41)
        Me.NsGroupBox7.Controls.Add(Me.txtDOIP)
        Me.NsGroupBox7.Controls.Add(Me.Label35)
        Me.NsGroupBox7.Controls.Add(Me.txtpICMSST)
        Me.NsGroupBox7.Controls.Add(Me.Label36)
        Me.NsGroupBox7.Controls.Add(Me.txtvICMSST)
        Me.NsGroupBox7.Controls.Add(Me.Label37)
        Me.NsGroupBox7.Controls.Add(Me.txtvBCST)
        Me.NsGroupBox7.Controls.Add(Me.Label38)
        Me.NsGroupBox7.Controls.Add(Me.txtvBC)
        Me.NsGroupBox7.Controls.Add(Me.Label39)
        Me.NsGroupBox7.Controls.Add(Me.txtvICMS)
        Me.NsGroupBox7.Controls.Add(Me.Label40)
        Me.NsGroupBox7.Controls.Add(Me.txtpICMS)
        Me.NsGroupBox7.Controls.Add(Me.Label34)
        Me.NsGroupBox7.Controls.Add(Me.Label33)
        Me.NsGroupBox7.Controls.Add(Me.txtCST)
        Me.NsGroupBox7.Controls.Add(Me.txtCFOP)
        Me.NsGroupBox7.Controls.Add(Me.txtxObs)
        Me.NsGroupBox7.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox7.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox7.Location = New System.Drawing.Point(586, 386)
        Me.NsGroupBox7.Name = "NsGroupBox7"
        Me.NsGroupBox7.Size = New System.Drawing.Size(630, 228)
        Me.NsGroupBox7.TabIndex = 78127
        Me.NsGroupBox7.TabStop = False
        Me.NsGroupBox7.Text = "4-) Informações Complementares  / Informações Tributárias"
        '
        'Label48
        '
        Me.Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label48.BackColor = System.Drawing.Color.Red
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label48.Location = New System.Drawing.Point(8, 149)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(4, 24)
        Me.Label48.TabIndex = 78303
        Me.ToolTip1.SetToolTip(Me.Label48, "Campo de preenchimento Obrigatório")
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label47.BackColor = System.Drawing.Color.Red
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label47.Location = New System.Drawing.Point(299, 149)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(4, 25)
        Me.Label47.TabIndex = 78302
        Me.ToolTip1.SetToolTip(Me.Label47, "Campo de preenchimento Obrigatório")
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label41.ForeColor = System.Drawing.Color.Red
        Me.Label41.Location = New System.Drawing.Point(472, 177)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(147, 19)
        Me.Label41.TabIndex = 78149
        Me.Label41.Text = "% De olho no Imposto"
        '
        'txtDOIP
        '
        Me.txtDOIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDOIP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDOIP.ArrowPersonalized = False
        Me.txtDOIP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtDOIP.BackColor = System.Drawing.SystemColors.Window
        Me.txtDOIP.BorderColor = System.Drawing.Color.Maroon
        Me.txtDOIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDOIP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDOIP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDOIP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDOIP.Location = New System.Drawing.Point(564, 198)
        Me.txtDOIP.MaxLength = 888888
        Me.txtDOIP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtDOIP.MEUDecimais = 2
        Me.txtDOIP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDOIP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDOIP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDOIP.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtDOIP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtDOIP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valores_Decimais
        Me.txtDOIP.Name = "txtDOIP"
        Me.txtDOIP.PassaFoco = Me.txtCFOP
        Me.txtDOIP.Size = New System.Drawing.Size(53, 25)
        Me.txtDOIP.SizeHeight = 25
        Me.txtDOIP.TabIndex = 78148
        Me.txtDOIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDOIP, "% Alíquota para cálculo de Valor Aproximado dos Tributos")
        Me.txtDOIP.UF = Nothing
        Me.txtDOIP.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDOIP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtDOIP.WaterMarkText = "0,00"
        '
        'txtCFOP
        '
        Me.txtCFOP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCFOP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCFOP.ArrowPersonalized = False
        Me.txtCFOP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCFOP.BackColor = System.Drawing.Color.Snow
        Me.txtCFOP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCFOP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCFOP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCFOP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCFOP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCFOP.Location = New System.Drawing.Point(309, 149)
        Me.txtCFOP.MaxLength = 4
        Me.txtCFOP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCFOP.MEUDecimais = 2
        Me.txtCFOP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCFOP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCFOP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCFOP.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCFOP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCFOP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeros_Inteiros
        Me.txtCFOP.Name = "txtCFOP"
        Me.txtCFOP.PassaFoco = Me.cbotpDoc
        Me.txtCFOP.Size = New System.Drawing.Size(310, 25)
        Me.txtCFOP.SizeHeight = 25
        Me.txtCFOP.TabIndex = 78128
        Me.txtCFOP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCFOP, "CFOP (Código Fiscal da Operação)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chave" & _
                " de Configuração 602 (duplo clique manter este valor como padrão)")
        Me.txtCFOP.UF = Nothing
        Me.txtCFOP.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCFOP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtCFOP.WaterMarkText = "Obrigatório (C.F.O.P)"
        '
        'cbotpDoc
        '
        Me.cbotpDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbotpDoc.ArrowPersonalized = False
        Me.cbotpDoc.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cbotpDoc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbotpDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotpDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cbotpDoc.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Smal
        Me.cbotpDoc.FormattingEnabled = True
        Me.cbotpDoc.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbotpDoc.Items.AddRange(New Object() {"NF-e", "CT-e", "Outros"})
        Me.cbotpDoc.Location = New System.Drawing.Point(332, 31)
        Me.cbotpDoc.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cbotpDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbotpDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.cbotpDoc.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cbotpDoc.MEUWatermark = "Opcional"
        Me.cbotpDoc.Name = "cbotpDoc"
        Me.cbotpDoc.PassaFoco = Me.cboTpDocRef
        Me.cbotpDoc.Size = New System.Drawing.Size(105, 25)
        Me.cbotpDoc.SizeHeight = 27
        Me.cbotpDoc.TabIndex = 78127
        Me.ToolTip1.SetToolTip(Me.cbotpDoc, "Tipo de Documento você está querendo adicionar a relação de documentos referentes" & _
                " ao CT-e.")
        Me.cbotpDoc.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbotpDoc.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.No
        Me.cbotpDoc.WaterMarkText = "Opcional"
        '
        'cboTpDocRef
        '
        Me.cboTpDocRef.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTpDocRef.ArrowPersonalized = False
        Me.cboTpDocRef.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cboTpDocRef.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTpDocRef.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTpDocRef.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTpDocRef.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Smal
        Me.cboTpDocRef.FormattingEnabled = True
        Me.cboTpDocRef.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTpDocRef.Items.AddRange(New Object() {"Normal", "Anulação", "Substituição", "Complemento", "Subcontratado"})
        Me.cboTpDocRef.Location = New System.Drawing.Point(443, 31)
        Me.cboTpDocRef.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboTpDocRef.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTpDocRef.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTpDocRef.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboTpDocRef.MEUWatermark = "Opcional"
        Me.cboTpDocRef.Name = "cboTpDocRef"
        Me.cboTpDocRef.PassaFoco = Me.txtDocumento
        Me.cboTpDocRef.Size = New System.Drawing.Size(133, 25)
        Me.cboTpDocRef.SizeHeight = 27
        Me.cboTpDocRef.TabIndex = 78134
        Me.ToolTip1.SetToolTip(Me.cboTpDocRef, resources.GetString("cboTpDocRef.ToolTip"))
        Me.cboTpDocRef.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTpDocRef.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.No
        Me.cboTpDocRef.WaterMarkText = "Opcional"
        '
        'txtDocumento
        '
        Me.txtDocumento.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDocumento.ArrowPersonalized = False
        Me.txtDocumento.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtDocumento.BackColor = System.Drawing.SystemColors.Window
        Me.txtDocumento.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDocumento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDocumento.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtDocumento.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtDocumento.Location = New System.Drawing.Point(47, 58)
        Me.txtDocumento.MaxLength = 44
        Me.txtDocumento.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtDocumento.MEUDecimais = 2
        Me.txtDocumento.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDocumento.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDocumento.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDocumento.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtDocumento.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtDocumento.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numeros_Inteiros
        Me.txtDocumento.Name = "txtDocumento"
        Me.txtDocumento.PassaFoco = Me.SolarUIButtonRodape7
        Me.txtDocumento.Size = New System.Drawing.Size(528, 27)
        Me.txtDocumento.SizeHeight = 25
        Me.txtDocumento.TabIndex = 78128
        Me.txtDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDocumento, "Chave do Documento ou Número / Identificação do Documento.")
        Me.txtDocumento.UF = Nothing
        Me.txtDocumento.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDocumento.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtDocumento.WaterMarkText = "Chave ou Número do Documento Referenciado"
        '
        'SolarUIButtonRodape7
        '
        Me.SolarUIButtonRodape7.AutoSize = True
        Me.SolarUIButtonRodape7.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape7.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape7.Image = CType(resources.GetObject("SolarUIButtonRodape7.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape7.Location = New System.Drawing.Point(6, 58)
        Me.SolarUIButtonRodape7.Name = "SolarUIButtonRodape7"
        Me.SolarUIButtonRodape7.Size = New System.Drawing.Size(25, 27)
        Me.SolarUIButtonRodape7.TabIndex = 78129
        Me.SolarUIButtonRodape7.UseVisualStyleBackColor = False
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(312, 176)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(38, 19)
        Me.Label35.TabIndex = 78147
        Me.Label35.Text = "% ST"
        '
        'txtpICMSST
        '
        Me.txtpICMSST.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtpICMSST.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtpICMSST.ArrowPersonalized = False
        Me.txtpICMSST.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtpICMSST.BackColor = System.Drawing.SystemColors.Window
        Me.txtpICMSST.BorderColor = System.Drawing.Color.Maroon
        Me.txtpICMSST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpICMSST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtpICMSST.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtpICMSST.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtpICMSST.Location = New System.Drawing.Point(316, 198)
        Me.txtpICMSST.MaxLength = 888888
        Me.txtpICMSST.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtpICMSST.MEUDecimais = 2
        Me.txtpICMSST.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtpICMSST.MEULostFocusColor = System.Drawing.Color.White
        Me.txtpICMSST.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtpICMSST.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtpICMSST.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtpICMSST.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valores_Decimais
        Me.txtpICMSST.Name = "txtpICMSST"
        Me.txtpICMSST.PassaFoco = Me.txtvICMSST
        Me.txtpICMSST.Size = New System.Drawing.Size(53, 25)
        Me.txtpICMSST.SizeHeight = 25
        Me.txtpICMSST.TabIndex = 78139
        Me.txtpICMSST.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtpICMSST, "% Alíquota do ICMS S.T")
        Me.txtpICMSST.UF = Nothing
        Me.txtpICMSST.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtpICMSST.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtpICMSST.WaterMarkText = "0,00"
        '
        'txtvICMSST
        '
        Me.txtvICMSST.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtvICMSST.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvICMSST.ArrowPersonalized = False
        Me.txtvICMSST.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtvICMSST.BackColor = System.Drawing.SystemColors.Window
        Me.txtvICMSST.BorderColor = System.Drawing.Color.Maroon
        Me.txtvICMSST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvICMSST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvICMSST.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvICMSST.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvICMSST.Location = New System.Drawing.Point(376, 198)
        Me.txtvICMSST.MaxLength = 888888
        Me.txtvICMSST.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtvICMSST.MEUDecimais = 2
        Me.txtvICMSST.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvICMSST.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvICMSST.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtvICMSST.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvICMSST.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvICMSST.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valores_Decimais
        Me.txtvICMSST.Name = "txtvICMSST"
        Me.txtvICMSST.PassaFoco = Me.txtDOIP
        Me.txtvICMSST.Size = New System.Drawing.Size(73, 25)
        Me.txtvICMSST.SizeHeight = 25
        Me.txtvICMSST.TabIndex = 78140
        Me.txtvICMSST.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvICMSST, "Valor do ICMS do ICMS ST")
        Me.txtvICMSST.UF = Nothing
        Me.txtvICMSST.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvICMSST.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtvICMSST.WaterMarkText = "0,00"
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(372, 176)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(58, 19)
        Me.Label36.TabIndex = 78146
        Me.Label36.Text = "Valor ST"
        '
        'Label37
        '
        Me.Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(228, 176)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(63, 19)
        Me.Label37.TabIndex = 78145
        Me.Label37.Text = "R$ BC.ST"
        '
        'txtvBCST
        '
        Me.txtvBCST.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtvBCST.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvBCST.ArrowPersonalized = False
        Me.txtvBCST.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtvBCST.BackColor = System.Drawing.SystemColors.Window
        Me.txtvBCST.BorderColor = System.Drawing.Color.Maroon
        Me.txtvBCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvBCST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvBCST.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvBCST.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvBCST.Location = New System.Drawing.Point(232, 198)
        Me.txtvBCST.MaxLength = 888888
        Me.txtvBCST.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtvBCST.MEUDecimais = 2
        Me.txtvBCST.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvBCST.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvBCST.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtvBCST.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvBCST.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvBCST.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valores_Decimais
        Me.txtvBCST.Name = "txtvBCST"
        Me.txtvBCST.PassaFoco = Me.txtpICMSST
        Me.txtvBCST.Size = New System.Drawing.Size(78, 25)
        Me.txtvBCST.SizeHeight = 25
        Me.txtvBCST.TabIndex = 78138
        Me.txtvBCST.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvBCST, "Informar o Valor da BC do ICMS ST, apenas no caso de ser realmente necessário.")
        Me.txtvBCST.UF = Nothing
        Me.txtvBCST.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvBCST.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtvBCST.WaterMarkText = "0,00"
        '
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(6, 176)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(82, 19)
        Me.Label38.TabIndex = 78144
        Me.Label38.Text = "R$ BC.ICMS"
        '
        'txtvBC
        '
        Me.txtvBC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtvBC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvBC.ArrowPersonalized = False
        Me.txtvBC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtvBC.BackColor = System.Drawing.SystemColors.Window
        Me.txtvBC.BorderColor = System.Drawing.Color.Teal
        Me.txtvBC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvBC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvBC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvBC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvBC.Location = New System.Drawing.Point(10, 198)
        Me.txtvBC.MaxLength = 888888
        Me.txtvBC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtvBC.MEUDecimais = 2
        Me.txtvBC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvBC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvBC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtvBC.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvBC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvBC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valores_Decimais
        Me.txtvBC.Name = "txtvBC"
        Me.txtvBC.PassaFoco = Me.txtpICMS
        Me.txtvBC.Size = New System.Drawing.Size(78, 25)
        Me.txtvBC.SizeHeight = 25
        Me.txtvBC.TabIndex = 78135
        Me.txtvBC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvBC, resources.GetString("txtvBC.ToolTip"))
        Me.txtvBC.UF = Nothing
        Me.txtvBC.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvBC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtvBC.WaterMarkText = "0,00"
        '
        'txtpICMS
        '
        Me.txtpICMS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtpICMS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtpICMS.ArrowPersonalized = False
        Me.txtpICMS.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtpICMS.BackColor = System.Drawing.SystemColors.Window
        Me.txtpICMS.BorderColor = System.Drawing.Color.Teal
        Me.txtpICMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpICMS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtpICMS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtpICMS.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtpICMS.Location = New System.Drawing.Point(94, 198)
        Me.txtpICMS.MaxLength = 888888
        Me.txtpICMS.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtpICMS.MEUDecimais = 2
        Me.txtpICMS.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtpICMS.MEULostFocusColor = System.Drawing.Color.White
        Me.txtpICMS.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtpICMS.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtpICMS.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtpICMS.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valores_Decimais
        Me.txtpICMS.Name = "txtpICMS"
        Me.txtpICMS.PassaFoco = Me.txtvICMS
        Me.txtpICMS.Size = New System.Drawing.Size(53, 25)
        Me.txtpICMS.SizeHeight = 25
        Me.txtpICMS.TabIndex = 78136
        Me.txtpICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtpICMS, resources.GetString("txtpICMS.ToolTip"))
        Me.txtpICMS.UF = Nothing
        Me.txtpICMS.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtpICMS.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtpICMS.WaterMarkText = "0,00"
        '
        'txtvICMS
        '
        Me.txtvICMS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtvICMS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvICMS.ArrowPersonalized = False
        Me.txtvICMS.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtvICMS.BackColor = System.Drawing.SystemColors.Window
        Me.txtvICMS.BorderColor = System.Drawing.Color.Teal
        Me.txtvICMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvICMS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvICMS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvICMS.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvICMS.Location = New System.Drawing.Point(153, 198)
        Me.txtvICMS.MaxLength = 888888
        Me.txtvICMS.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtvICMS.MEUDecimais = 2
        Me.txtvICMS.MEUFocusColor = System.Drawing.Color.Gold
    End Sub

End Class
