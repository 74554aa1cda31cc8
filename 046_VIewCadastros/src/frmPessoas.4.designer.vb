Partial Class frmPessoas
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPessoas))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'txtNClifor
        '
        Me.txtNClifor.MaxLength = 150
        Me.txtNClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNClifor.MEUDecimais = 2
        Me.txtNClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNClifor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras_e_Numeros
        Me.txtNClifor.Name = "txtNClifor"
        Me.txtNClifor.PassaFoco = Nothing
        Me.txtNClifor.Size = New System.Drawing.Size(400, 25)
        Me.txtNClifor.SizeHeight = 25
        Me.txtNClifor.TabIndex = 77959
        Me.txtNClifor.UF = Nothing
        Me.txtNClifor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Pode_Escolher
        Me.txtNClifor.WaterMarkText = ""
        '
        'PN1
        '
        Me.PN1.BackColor = System.Drawing.Color.White
        Me.PN1.Controls.Add(Me.S2)
        Me.PN1.Controls.Add(Me.SolarSeparator1)
        Me.PN1.Controls.Add(Me.S1)
        Me.PN1.Location = New System.Drawing.Point(689, 123)
        Me.PN1.Name = "PN1"
        Me.PN1.Size = New System.Drawing.Size(398, 32)
        Me.PN1.TabIndex = 77957
        Me.PN1.Visible = False
        '
        'S2
        '
        Me.S2.AutoSize = True
        Me.S2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.S2.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.S2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.S2.Location = New System.Drawing.Point(184, 4)
        Me.S2.Name = "S2"
        Me.S2.Size = New System.Drawing.Size(172, 25)
        Me.S2.TabIndex = 6
        Me.S2.Text = "Dados do Cadastro"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.SolarSeparator1.Location = New System.Drawing.Point(178, 3)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 26)
        Me.SolarSeparator1.TabIndex = 1
        '
        'S1
        '
        Me.S1.AutoSize = True
        Me.S1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.S1.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.S1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.S1.Location = New System.Drawing.Point(5, 4)
        Me.S1.Name = "S1"
        Me.S1.Size = New System.Drawing.Size(173, 25)
        Me.S1.TabIndex = 5
        Me.S1.Text = "Relação de Pessoas"
        '
        'lblMensagem
        '
        Me.lblMensagem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblMensagem.BackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderSize = 0
        Me.lblMensagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem.Image = CType(resources.GetObject("lblMensagem.Image"), System.Drawing.Image)
        Me.lblMensagem.Location = New System.Drawing.Point(36, 153)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(1065, 302)
        Me.lblMensagem.TabIndex = 77950
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'lstResultado
        '
        Me.lstResultado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstResultado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstResultado.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultado.FormattingEnabled = True
        Me.lstResultado.ItemHeight = 18
        Me.lstResultado.Location = New System.Drawing.Point(2, 114)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(1121, 360)
        Me.lstResultado.TabIndex = 77949
        '
        'MetroPanel2
        '
        Me.MetroPanel2.BackColor = System.Drawing.Color.White
        Me.MetroPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MetroPanel2.Controls.Add(Me.SolarSeparator2)
        Me.MetroPanel2.Controls.Add(Me.MetroPanel8)
        Me.MetroPanel2.Controls.Add(Me.MetroPanel7)
        Me.MetroPanel2.Controls.Add(Me.MetroPanel6)
        Me.MetroPanel2.Controls.Add(Me.MetroPanel5)
        Me.MetroPanel2.Controls.Add(Me.MetroPanel4)
        Me.MetroPanel2.Controls.Add(Me.MetroLabel1)
        Me.MetroPanel2.Controls.Add(Me.PictureBox2)
        Me.MetroPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.MetroPanel2.Location = New System.Drawing.Point(3, 3)
        Me.MetroPanel2.Name = "MetroPanel2"
        Me.MetroPanel2.Size = New System.Drawing.Size(1121, 100)
        Me.MetroPanel2.TabIndex = 77946
        '
        'SolarSeparator2
        '
        Me.SolarSeparator2.AutoSize = True
        Me.SolarSeparator2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator2.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator2.Location = New System.Drawing.Point(734, 21)
        Me.SolarSeparator2.Name = "SolarSeparator2"
        Me.SolarSeparator2.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator2.TabIndex = 77974
        '
        'MetroPanel8
        '
        Me.MetroPanel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel8.BackColor = System.Drawing.Color.White
        Me.MetroPanel8.Controls.Add(Me.lblRegistros)
        Me.MetroPanel8.Controls.Add(Me.txtParametro)
        Me.MetroPanel8.Location = New System.Drawing.Point(737, -2)
        Me.MetroPanel8.Name = "MetroPanel8"
        Me.MetroPanel8.Size = New System.Drawing.Size(379, 95)
        Me.MetroPanel8.TabIndex = 28
        '
        'lblRegistros
        '
        Me.lblRegistros.AutoSize = True
        Me.lblRegistros.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblRegistros.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.lblRegistros.Location = New System.Drawing.Point(3, 72)
        Me.lblRegistros.Name = "lblRegistros"
        Me.lblRegistros.Size = New System.Drawing.Size(179, 19)
        Me.lblRegistros.TabIndex = 21
        Me.lblRegistros.Text = "Quantidade de Registros : 0"
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Padrao
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.MediumUI
        Me.txtParametro.Location = New System.Drawing.Point(5, 37)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras_e_Numeros
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(365, 25)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 10
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Pode_Escolher
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'MetroPanel7
        '
        Me.MetroPanel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel7.BackColor = System.Drawing.Color.White
        Me.MetroPanel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MetroPanel7.Controls.Add(Me.optCelular)
        Me.MetroPanel7.Controls.Add(Me.optFone2)
        Me.MetroPanel7.Controls.Add(Me.optFone1)
        Me.MetroPanel7.Controls.Add(Me.optCPF)
        Me.MetroPanel7.Controls.Add(Me.optCodigo)
        Me.MetroPanel7.Controls.Add(Me.optIE)
        Me.MetroPanel7.Controls.Add(Me.optRG)
        Me.MetroPanel7.Controls.Add(Me.optCNPJ)
        Me.MetroPanel7.Controls.Add(Me.optApelido)
        Me.MetroPanel7.Controls.Add(Me.optNome)
        Me.MetroPanel7.Location = New System.Drawing.Point(448, 22)
        Me.MetroPanel7.Name = "MetroPanel7"
        Me.MetroPanel7.Size = New System.Drawing.Size(283, 71)
        Me.MetroPanel7.TabIndex = 27
        '
        'optCelular
        '
        Me.optCelular.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCelular.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCelular.Location = New System.Drawing.Point(193, 3)
        Me.optCelular.Name = "optCelular"
        Me.optCelular.Size = New System.Drawing.Size(64, 18)
        Me.optCelular.TabIndex = 8
        Me.optCelular.Text = "Celular"
        '
        'optFone2
        '
        Me.optFone2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optFone2.ForeColor = System.Drawing.Color.SteelBlue
        Me.optFone2.Location = New System.Drawing.Point(129, 24)
        Me.optFone2.Name = "optFone2"
        Me.optFone2.Size = New System.Drawing.Size(65, 18)
        Me.optFone2.TabIndex = 7
        Me.optFone2.Text = "Fone 2"
        '
        'optFone1
        '
        Me.optFone1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optFone1.ForeColor = System.Drawing.Color.SteelBlue
        Me.optFone1.Location = New System.Drawing.Point(129, 3)
        Me.optFone1.Name = "optFone1"
        Me.optFone1.Size = New System.Drawing.Size(65, 18)
        Me.optFone1.TabIndex = 6
        Me.optFone1.Text = "Fone 1"
        '
        'optCPF
        '
        Me.optCPF.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCPF.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCPF.Location = New System.Drawing.Point(129, 45)
        Me.optCPF.Name = "optCPF"
        Me.optCPF.Size = New System.Drawing.Size(52, 18)
        Me.optCPF.TabIndex = 2
        Me.optCPF.Text = "CPF"
        '
        'optCodigo
        '
        Me.optCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCodigo.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCodigo.Location = New System.Drawing.Point(4, 45)
        Me.optCodigo.Name = "optCodigo"
        Me.optCodigo.Size = New System.Drawing.Size(65, 18)
        Me.optCodigo.TabIndex = 9
        Me.optCodigo.Text = "Código"
        '
        'optIE
        '
        Me.optIE.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optIE.ForeColor = System.Drawing.Color.SteelBlue
        Me.optIE.Location = New System.Drawing.Point(72, 24)
        Me.optIE.Name = "optIE"
        Me.optIE.Size = New System.Drawing.Size(45, 18)
        Me.optIE.TabIndex = 4
        Me.optIE.Text = "I.E"
        '
        'optRG
        '
        Me.optRG.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optRG.ForeColor = System.Drawing.Color.SteelBlue
        Me.optRG.Location = New System.Drawing.Point(72, 3)
        Me.optRG.Name = "optRG"
        Me.optRG.Size = New System.Drawing.Size(51, 18)
        Me.optRG.TabIndex = 3
        Me.optRG.Text = "R.G"
        '
        'optCNPJ
        '
        Me.optCNPJ.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCNPJ.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCNPJ.Location = New System.Drawing.Point(72, 45)
        Me.optCNPJ.Name = "optCNPJ"
        Me.optCNPJ.Size = New System.Drawing.Size(59, 18)
        Me.optCNPJ.TabIndex = 5
        Me.optCNPJ.Text = "CNPJ"
        '
        'optApelido
        '
        Me.optApelido.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optApelido.ForeColor = System.Drawing.Color.SteelBlue
        Me.optApelido.Location = New System.Drawing.Point(4, 24)
        Me.optApelido.Name = "optApelido"
        Me.optApelido.Size = New System.Drawing.Size(67, 18)
        Me.optApelido.TabIndex = 1
        Me.optApelido.Text = "Apelido"
        '
        'optNome
        '
        Me.optNome.Checked = True
        Me.optNome.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNome.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNome.Location = New System.Drawing.Point(4, 3)
        Me.optNome.Name = "optNome"
        Me.optNome.Size = New System.Drawing.Size(60, 18)
        Me.optNome.TabIndex = 0
        Me.optNome.TabStop = True
        Me.optNome.Text = "Nome"
        '
        'MetroPanel6
        '
        Me.MetroPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel6.BackColor = System.Drawing.Color.White
        Me.MetroPanel6.Controls.Add(Me.optBloq)
        Me.MetroPanel6.Controls.Add(Me.optAtivos)
        Me.MetroPanel6.Controls.Add(Me.optUso)
        Me.MetroPanel6.Location = New System.Drawing.Point(336, 22)
        Me.MetroPanel6.Name = "MetroPanel6"
        Me.MetroPanel6.Size = New System.Drawing.Size(106, 71)
        Me.MetroPanel6.TabIndex = 26
        '
        'optBloq
        '
        Me.optBloq.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optBloq.ForeColor = System.Drawing.Color.SteelBlue
        Me.optBloq.Location = New System.Drawing.Point(3, 45)
        Me.optBloq.Name = "optBloq"
        Me.optBloq.Size = New System.Drawing.Size(88, 18)
        Me.optBloq.TabIndex = 2
        Me.optBloq.Text = "Bloqueados"
        '
        'optAtivos
        '
        Me.optAtivos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optAtivos.ForeColor = System.Drawing.Color.SteelBlue
        Me.optAtivos.Location = New System.Drawing.Point(3, 24)
        Me.optAtivos.Name = "optAtivos"
        Me.optAtivos.Size = New System.Drawing.Size(61, 18)
        Me.optAtivos.TabIndex = 1
        Me.optAtivos.Text = "Ativos"
        '
        'optUso
        '
        Me.optUso.Checked = True
        Me.optUso.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optUso.ForeColor = System.Drawing.Color.SteelBlue
        Me.optUso.Location = New System.Drawing.Point(3, 3)
        Me.optUso.Name = "optUso"
        Me.optUso.Size = New System.Drawing.Size(62, 18)
        Me.optUso.TabIndex = 0
        Me.optUso.TabStop = True
        Me.optUso.Text = "Todos"
        '
        'MetroPanel5
        '
        Me.MetroPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel5.BackColor = System.Drawing.Color.White
        Me.MetroPanel5.Controls.Add(Me.optDesabil)
        Me.MetroPanel5.Controls.Add(Me.optHabil)
        Me.MetroPanel5.Controls.Add(Me.optTodos)
        Me.MetroPanel5.Location = New System.Drawing.Point(224, 22)
        Me.MetroPanel5.Name = "MetroPanel5"
        Me.MetroPanel5.Size = New System.Drawing.Size(106, 71)
        Me.MetroPanel5.TabIndex = 25
        '
        'optDesabil
        '
        Me.optDesabil.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDesabil.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDesabil.Location = New System.Drawing.Point(3, 45)
        Me.optDesabil.Name = "optDesabil"
        Me.optDesabil.Size = New System.Drawing.Size(95, 18)
        Me.optDesabil.TabIndex = 2
        Me.optDesabil.Text = "Desabilitados"
        '
        'optHabil
        '
        Me.optHabil.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optHabil.ForeColor = System.Drawing.Color.SteelBlue
        Me.optHabil.Location = New System.Drawing.Point(3, 24)
        Me.optHabil.Name = "optHabil"
        Me.optHabil.Size = New System.Drawing.Size(84, 18)
        Me.optHabil.TabIndex = 1
        Me.optHabil.Text = "Habilitados"
        '
        'optTodos
        '
        Me.optTodos.Checked = True
        Me.optTodos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optTodos.ForeColor = System.Drawing.Color.SteelBlue
        Me.optTodos.Location = New System.Drawing.Point(3, 3)
        Me.optTodos.Name = "optTodos"
        Me.optTodos.Size = New System.Drawing.Size(62, 18)
        Me.optTodos.TabIndex = 0
        Me.optTodos.TabStop = True
        Me.optTodos.Text = "Todos"
        '
        'MetroPanel4
        '
        Me.MetroPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel4.BackColor = System.Drawing.Color.White
        Me.MetroPanel4.Controls.Add(Me.OPTtUDO)
        Me.MetroPanel4.Controls.Add(Me.optFun)
        Me.MetroPanel4.Controls.Add(Me.optFor)
        Me.MetroPanel4.Controls.Add(Me.optCli)
        Me.MetroPanel4.Location = New System.Drawing.Point(109, 22)
        Me.MetroPanel4.Name = "MetroPanel4"
        Me.MetroPanel4.Size = New System.Drawing.Size(109, 71)
        Me.MetroPanel4.TabIndex = 22
        '
        'OPTtUDO
        '
        Me.OPTtUDO.Checked = True
        Me.OPTtUDO.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.OPTtUDO.ForeColor = System.Drawing.Color.SteelBlue
        Me.OPTtUDO.Location = New System.Drawing.Point(3, 3)
        Me.OPTtUDO.Name = "OPTtUDO"
        Me.OPTtUDO.Size = New System.Drawing.Size(97, 18)
        Me.OPTtUDO.TabIndex = 3
        Me.OPTtUDO.TabStop = True
        Me.OPTtUDO.Text = "Todos"
        '
        'optFun
        '
        Me.optFun.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optFun.ForeColor = System.Drawing.Color.SteelBlue
        Me.optFun.Location = New System.Drawing.Point(3, 51)
        Me.optFun.Name = "optFun"
        Me.optFun.Size = New System.Drawing.Size(92, 18)
        Me.optFun.TabIndex = 2
        Me.optFun.Text = "Funcionários"
        '
        'optFor
        '
        Me.optFor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optFor.ForeColor = System.Drawing.Color.SteelBlue
        Me.optFor.Location = New System.Drawing.Point(3, 35)
        Me.optFor.Name = "optFor"
        Me.optFor.Size = New System.Drawing.Size(97, 18)
        Me.optFor.TabIndex = 1
        Me.optFor.Text = "Fornecedores"
        '
        'optCli
        '
        Me.optCli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCli.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCli.Location = New System.Drawing.Point(3, 20)
        Me.optCli.Name = "optCli"
        Me.optCli.Size = New System.Drawing.Size(97, 17)
        Me.optCli.TabIndex = 0
        Me.optCli.Text = "Clientes"
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.MetroLabel1.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel1.Location = New System.Drawing.Point(104, 3)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(459, 19)
        Me.MetroLabel1.TabIndex = 20
        Me.MetroLabel1.Text = "Escolha entre os Filtros disponíveis para Localizar o Cadastro que Procura."
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 93)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1121, 618)
        Me.ShapeContainer1.TabIndex = 77985
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -7
        Me.LineShape2.X2 = 1128
        Me.LineShape2.Y1 = 101
        Me.LineShape2.Y2 = 101
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -13
        Me.LineShape1.X2 = 1122
        Me.LineShape1.Y1 = 476
        Me.LineShape1.Y2 = 476
        '
        'tabCadastro
        '
        Me.tabCadastro.BackColor = System.Drawing.Color.White
        Me.tabCadastro.Controls.Add(Me.pnCadastros)
        Me.tabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.tabCadastro.Name = "tabCadastro"
        Me.tabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCadastro.Size = New System.Drawing.Size(1127, 624)
        Me.tabCadastro.TabIndex = 1
        Me.tabCadastro.Text = "Dados do Cadastro"
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.tabDados)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(1121, 618)
        Me.pnCadastros.TabIndex = 1
        '
        'tabDados
        '
        Me.tabDados.Controls.Add(Me.tabBasica)
        Me.tabDados.Controls.Add(Me.tabOutras)
        Me.tabDados.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabDados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDados.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabDados.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabDados.Location = New System.Drawing.Point(0, 0)
        Me.tabDados.Name = "tabDados"
        Me.tabDados.Padding = New System.Drawing.Point(24, 5)
        Me.tabDados.SelectedIndex = 0
        Me.tabDados.ShowToolTips = True
        Me.tabDados.Size = New System.Drawing.Size(1121, 618)
        Me.tabDados.TabIndex = 0
        '
        'tabBasica
        '
        Me.tabBasica.BackColor = System.Drawing.Color.White
        Me.tabBasica.Controls.Add(Me.lstDados)
        Me.tabBasica.Controls.Add(Me.picFotoX)
        Me.tabBasica.Controls.Add(Me.Button3)
        Me.tabBasica.Controls.Add(Me.Button2)
        Me.tabBasica.Controls.Add(Me.Label2)
        Me.tabBasica.Controls.Add(Me.Label20)
        Me.tabBasica.Controls.Add(Me.cboTipoPessoa)
        Me.tabBasica.Controls.Add(Me.NsGroupBox6)
        Me.tabBasica.Controls.Add(Me.SolarLabel2)
        Me.tabBasica.Controls.Add(Me.NsGroupBox5)
        Me.tabBasica.Controls.Add(Me.btnRemoveImagem)
        Me.tabBasica.Controls.Add(Me.btnBuscarFoto)
        Me.tabBasica.Controls.Add(Me.picFoto)
        Me.tabBasica.Controls.Add(Me.SolarUIButton2)
        Me.tabBasica.Controls.Add(Me.lblIdEmail)
        Me.tabBasica.Controls.Add(Me.lblIdFone)
        Me.tabBasica.Controls.Add(Me.MetroLabel15)
        Me.tabBasica.Controls.Add(Me.txtFone2x)
        Me.tabBasica.Controls.Add(Me.txtCelular)
        Me.tabBasica.Controls.Add(Me.MetroLabel30)
        Me.tabBasica.Controls.Add(Me.txtFone3)
        Me.tabBasica.Controls.Add(Me.MetroLabel26)
        Me.tabBasica.Controls.Add(Me.txtFone2)
        Me.tabBasica.Controls.Add(Me.cbotTributo)
        Me.tabBasica.Controls.Add(Me.MetroLabel99)
        Me.tabBasica.Controls.Add(Me.MetroButton4)
        Me.tabBasica.Controls.Add(Me.btnNovoCentroDeCustos)
        Me.tabBasica.Controls.Add(Me.cboCCusto)
        Me.tabBasica.Controls.Add(Me.SolarLabel3)
        Me.tabBasica.Controls.Add(Me.NsGroupBox2)
        Me.tabBasica.Controls.Add(Me.NsGroupBox1)
        Me.tabBasica.Controls.Add(Me.txtcSit)
        Me.tabBasica.Controls.Add(Me.picStatus)
        Me.tabBasica.Controls.Add(Me.MetroLabel17)
        Me.tabBasica.Controls.Add(Me.lblCadastro)
        Me.tabBasica.Controls.Add(Me.txtCXPOstal)
        Me.tabBasica.Controls.Add(Me.MetroLabel14)
        Me.tabBasica.Controls.Add(Me.dtNasc)
        Me.tabBasica.Controls.Add(Me.lblNascCad)
        Me.tabBasica.Controls.Add(Me.lblCCLifor)
        Me.tabBasica.Controls.Add(Me.txtUF2)
        Me.tabBasica.Controls.Add(Me.MetroLabel28)
        Me.tabBasica.Controls.Add(Me.txtxFant)
        Me.tabBasica.Controls.Add(Me.MetroLabel29)
        Me.tabBasica.Controls.Add(Me.MetroLabel40)
        Me.tabBasica.Controls.Add(Me.txtIBGE)
        Me.tabBasica.Controls.Add(Me.txtCEP)
        Me.tabBasica.Controls.Add(Me.txtxNome)
        Me.tabBasica.Controls.Add(Me.MetroLabel7)
        Me.tabBasica.Controls.Add(Me.MetroLabel21)
        Me.tabBasica.Controls.Add(Me.txtxMun)
        Me.tabBasica.Controls.Add(Me.txtCPF_CNPJ)
        Me.tabBasica.Controls.Add(Me.MetroLabel22)
        Me.tabBasica.Controls.Add(Me.MetroLabel23)
        Me.tabBasica.Controls.Add(Me.lblCPF_CNPJ)
        Me.tabBasica.Controls.Add(Me.MetroLabel18)
        Me.tabBasica.Controls.Add(Me.SolarLabel27)
        Me.tabBasica.Controls.Add(Me.txtCContaBCO)
        Me.tabBasica.Controls.Add(Me.cboConc)
        Me.tabBasica.Controls.Add(Me.MetroLabel109)
        Me.tabBasica.Controls.Add(Me.cboTipoCadastro)
        Me.tabBasica.Controls.Add(Me.txtNatu)
        Me.tabBasica.Controls.Add(Me.MetroLabel13)
        Me.tabBasica.Controls.Add(Me.txtSuframa)
        Me.tabBasica.Controls.Add(Me.MetroLabel11)
        Me.tabBasica.Controls.Add(Me.MetroLabel10)
        Me.tabBasica.Controls.Add(Me.dtDRG)
        Me.tabBasica.Controls.Add(Me.txtxIE)
        Me.tabBasica.Controls.Add(Me.txtRG)
        Me.tabBasica.Controls.Add(Me.MetroLabel8)
        Me.tabBasica.Controls.Add(Me.MetroLabel9)
        Me.tabBasica.Controls.Add(Me.lblIE_RG)
        Me.tabBasica.Controls.Add(Me.txtNPais)
        Me.tabBasica.Controls.Add(Me.SolarLabel26)
        Me.tabBasica.Controls.Add(Me.txtCPais)
        Me.tabBasica.Controls.Add(Me.MetroLabel16)
        Me.tabBasica.Controls.Add(Me.txtHome)
        Me.tabBasica.Controls.Add(Me.MetroLabel12)
        Me.tabBasica.Controls.Add(Me.txtxEnder)
        Me.tabBasica.Controls.Add(Me.txtxBairro)
        Me.tabBasica.Controls.Add(Me.MetroLabel24)
        Me.tabBasica.Controls.Add(Me.MetroLabel27)
        Me.tabBasica.Controls.Add(Me.SolarLabel1)
        Me.tabBasica.Location = New System.Drawing.Point(4, 32)
        Me.tabBasica.Name = "tabBasica"
        Me.tabBasica.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBasica.Size = New System.Drawing.Size(1113, 582)
        Me.tabBasica.TabIndex = 0
        Me.tabBasica.Text = "Informações Básicas"
        '
        'picFotoX
        '
        Me.picFotoX.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFotoX.BackColor = System.Drawing.Color.White
        Me.picFotoX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFotoX.Image = My.Resources.Resources.semImagem128
        Me.picFotoX.Location = New System.Drawing.Point(952, 434)
        Me.picFotoX.Name = "picFotoX"
        Me.picFotoX.Size = New System.Drawing.Size(147, 111)
        Me.picFotoX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFotoX.TabIndex = 78095
        Me.picFotoX.TabStop = False
        Me.picFotoX.Visible = False
        '
        'cboTipoPessoa
        '
        Me.cboTipoPessoa.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipoPessoa.ArrowPersonalized = False
        Me.cboTipoPessoa.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Padrao
        Me.cboTipoPessoa.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipoPessoa.BackColor = System.Drawing.Color.White
        Me.cboTipoPessoa.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipoPessoa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoPessoa.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipoPessoa.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.MediumUI
        Me.cboTipoPessoa.FormattingEnabled = True
        Me.cboTipoPessoa.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipoPessoa.ItemHeight = 17
        Me.cboTipoPessoa.Items.AddRange(New Object() {"FÍSICA", "JURÍDICA"})
        Me.cboTipoPessoa.Location = New System.Drawing.Point(256, 34)
        Me.cboTipoPessoa.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboTipoPessoa.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipoPessoa.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipoPessoa.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboTipoPessoa.MEUWatermark = "Obrigatório"
        Me.cboTipoPessoa.Name = "cboTipoPessoa"
        Me.cboTipoPessoa.PassaFoco = Me.txtxNome
        Me.cboTipoPessoa.Size = New System.Drawing.Size(108, 25)
        Me.cboTipoPessoa.SizeHeight = 25
        Me.cboTipoPessoa.TabIndex = 1
        Me.cboTipoPessoa.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipoPessoa.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Obrigatorio
        Me.cboTipoPessoa.WaterMarkText = "Obrigatório"
        '
        'txtxNome
        '
        Me.txtxNome.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxNome.ArrowPersonalized = False
        Me.txtxNome.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Padrao
        Me.txtxNome.BackColor = System.Drawing.Color.White
        Me.txtxNome.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxNome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxNome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxNome.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxNome.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.MediumUI
        Me.txtxNome.Location = New System.Drawing.Point(383, 35)
        Me.txtxNome.MaxLength = 150
        Me.txtxNome.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtxNome.MEUDecimais = 2
        Me.txtxNome.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxNome.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxNome.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtxNome.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtxNome.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtxNome.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras_e_Numeros
        Me.txtxNome.Name = "txtxNome"
        Me.txtxNome.PassaFoco = Me.txtxFant
        Me.txtxNome.Size = New System.Drawing.Size(375, 25)
        Me.txtxNome.SizeHeight = 25
        Me.txtxNome.TabIndex = 2
        Me.txtxNome.UF = Nothing
        Me.txtxNome.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtxNome.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Pode_Escolher
        Me.txtxNome.WaterMarkText = "Obrigatório"
        '
        'txtxFant
        '
        Me.txtxFant.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtxFant.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxFant.ArrowPersonalized = False
        Me.txtxFant.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Padrao
        Me.txtxFant.BackColor = System.Drawing.Color.Snow
        Me.txtxFant.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxFant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxFant.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxFant.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxFant.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.MediumUI
        Me.txtxFant.Location = New System.Drawing.Point(846, 35)
        Me.txtxFant.MaxLength = 150
        Me.txtxFant.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtxFant.MEUDecimais = 2
        Me.txtxFant.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxFant.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxFant.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtxFant.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtxFant.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtxFant.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras_e_Numeros
        Me.txtxFant.Name = "txtxFant"
        Me.txtxFant.PassaFoco = Me.cboTipoCadastro
        Me.txtxFant.Size = New System.Drawing.Size(248, 25)
        Me.txtxFant.SizeHeight = 25
        Me.txtxFant.TabIndex = 3
        Me.txtxFant.UF = Nothing
        Me.txtxFant.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtxFant.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Pode_Escolher
        Me.txtxFant.WaterMarkText = "Obrigatório"
        '
        'NsGroupBox6
        '
        Me.NsGroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox6.Controls.Add(Me.lblMensagemEmails)
        Me.NsGroupBox6.Controls.Add(Me.cboTipoEmails)
        Me.NsGroupBox6.Controls.Add(Me.txtEmail)
        Me.NsGroupBox6.Controls.Add(Me.MetroLabel42)
        Me.NsGroupBox6.Controls.Add(Me.SolarLabel16)
        Me.NsGroupBox6.Controls.Add(Me.btnAddEmails)
        Me.NsGroupBox6.Controls.Add(Me.dgEmails)
        Me.NsGroupBox6.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox6.Location = New System.Drawing.Point(561, 230)
        Me.NsGroupBox6.Name = "NsGroupBox6"
        Me.NsGroupBox6.Size = New System.Drawing.Size(546, 201)
        Me.NsGroupBox6.TabIndex = 78097
        Me.NsGroupBox6.TabStop = False
        Me.NsGroupBox6.Text = "Emails Para contato."
        '
        'lblMensagemEmails
        '
        Me.lblMensagemEmails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblMensagemEmails.BackColor = System.Drawing.Color.White
        Me.lblMensagemEmails.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemEmails.FlatAppearance.BorderSize = 0
        Me.lblMensagemEmails.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemEmails.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemEmails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemEmails.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemEmails.Image = CType(resources.GetObject("lblMensagemEmails.Image"), System.Drawing.Image)
        Me.lblMensagemEmails.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMensagemEmails.Location = New System.Drawing.Point(45, 91)
        Me.lblMensagemEmails.Name = "lblMensagemEmails"
        Me.lblMensagemEmails.Size = New System.Drawing.Size(446, 63)
        Me.lblMensagemEmails.TabIndex = 78090
        Me.lblMensagemEmails.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemEmails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMensagemEmails.UseVisualStyleBackColor = False
        Me.lblMensagemEmails.Visible = False
        '
        'MetroLabel42
        '
        Me.MetroLabel42.AutoSize = True
        Me.MetroLabel42.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel42.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.MetroLabel42.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel42.Location = New System.Drawing.Point(72, 29)
        Me.MetroLabel42.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel42.Name = "MetroLabel42"
        Me.MetroLabel42.Size = New System.Drawing.Size(57, 19)
        Me.MetroLabel42.TabIndex = 77933
        Me.MetroLabel42.Text = "Email's :"
        '
        'SolarLabel16
        '
        Me.SolarLabel16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel16.AutoSize = True
        Me.SolarLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel16.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel16.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel16.Location = New System.Drawing.Point(315, 29)
        Me.SolarLabel16.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel16.Name = "SolarLabel16"
        Me.SolarLabel16.Size = New System.Drawing.Size(42, 19)
        Me.SolarLabel16.TabIndex = 78079
        Me.SolarLabel16.Text = "Tipo :"
        '
        'dgEmails
        '
        Me.dgEmails.AllowUserToAddRows = False
        Me.dgEmails.AllowUserToDeleteRows = False
        Me.dgEmails.AllowUserToResizeRows = False
        Me.dgEmails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgEmails.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgEmails.BackgroundColor = System.Drawing.Color.White
        Me.dgEmails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgEmails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEmails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgEmails.ColumnHeadersHeight = 31
        Me.dgEmails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoEmail, Me.Email, Me.deletarEmail, Me.idEmail})
        Me.dgEmails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgEmails.EnableHeadersVisualStyles = False
        Me.dgEmails.GridColor = System.Drawing.Color.White
        Me.dgEmails.Location = New System.Drawing.Point(6, 59)
        Me.dgEmails.MultiSelect = False
        Me.dgEmails.Name = "dgEmails"
        Me.dgEmails.ReadOnly = True
        Me.dgEmails.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEmails.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgEmails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgEmails.Size = New System.Drawing.Size(534, 139)
        Me.dgEmails.TabIndex = 78086
        '
        'TipoEmail
        '
        Me.TipoEmail.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TipoEmail.DataPropertyName = "TipoEmail"
        Me.TipoEmail.HeaderText = "Tipo"
        Me.TipoEmail.Name = "TipoEmail"
        Me.TipoEmail.ReadOnly = True
        '
        'Email
        '
        Me.Email.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Email.DataPropertyName = "Email"
        Me.Email.HeaderText = "Telefone"
        Me.Email.Name = "Email"
        Me.Email.ReadOnly = True
        '
        'deletarEmail
        '
        Me.deletarEmail.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.deletarEmail.DataPropertyName = "deletarEmail"
        Me.deletarEmail.HeaderText = "#"
        Me.deletarEmail.Image = My.Resources.Resources.lixeira16Preto
        Me.deletarEmail.Name = "deletarEmail"
        Me.deletarEmail.ReadOnly = True
        Me.deletarEmail.Width = 40
        '
        'idEmail
        '
        Me.idEmail.DataPropertyName = "ID"
        Me.idEmail.HeaderText = "ID"
        Me.idEmail.Name = "idEmail"
        Me.idEmail.ReadOnly = True
        Me.idEmail.Visible = False
        Me.idEmail.Width = 48
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel2.Location = New System.Drawing.Point(252, 13)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(50, 19)
        Me.SolarLabel2.TabIndex = 77956
        Me.SolarLabel2.Text = "Pessoa"
        '
        'NsGroupBox5
        '
        Me.NsGroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox5.Controls.Add(Me.lblMensagemFones)
        Me.NsGroupBox5.Controls.Add(Me.txtFone)
        Me.NsGroupBox5.Controls.Add(Me.MetroLabel41)
        Me.NsGroupBox5.Controls.Add(Me.SolarLabel17)
        Me.NsGroupBox5.Controls.Add(Me.cboTipoFones)
        Me.NsGroupBox5.Controls.Add(Me.btnAddFones)
        Me.NsGroupBox5.Controls.Add(Me.dgTelefones)
        Me.NsGroupBox5.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox5.Location = New System.Drawing.Point(6, 230)
        Me.NsGroupBox5.Name = "NsGroupBox5"
        Me.NsGroupBox5.Size = New System.Drawing.Size(550, 201)
        Me.NsGroupBox5.TabIndex = 78096
        Me.NsGroupBox5.TabStop = False
        Me.NsGroupBox5.Text = "Telefones Para contato."
        '
        'lblMensagemFones
        '
        Me.lblMensagemFones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblMensagemFones.BackColor = System.Drawing.Color.White
        Me.lblMensagemFones.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemFones.FlatAppearance.BorderSize = 0
        Me.lblMensagemFones.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemFones.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemFones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemFones.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemFones.Image = CType(resources.GetObject("lblMensagemFones.Image"), System.Drawing.Image)
        Me.lblMensagemFones.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMensagemFones.Location = New System.Drawing.Point(76, 91)
        Me.lblMensagemFones.Name = "lblMensagemFones"
        Me.lblMensagemFones.Size = New System.Drawing.Size(393, 63)
        Me.lblMensagemFones.TabIndex = 78089
        Me.lblMensagemFones.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemFones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMensagemFones.UseVisualStyleBackColor = False
        Me.lblMensagemFones.Visible = False
        '
        'MetroLabel41
        '
        Me.MetroLabel41.AutoSize = True
        Me.MetroLabel41.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel41.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.MetroLabel41.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel41.Location = New System.Drawing.Point(7, 29)
        Me.MetroLabel41.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel41.Name = "MetroLabel41"
        Me.MetroLabel41.Size = New System.Drawing.Size(46, 19)
        Me.MetroLabel41.TabIndex = 77911
        Me.MetroLabel41.Text = "Fone :"
        '
        'SolarLabel17
        '
        Me.SolarLabel17.AutoSize = True
        Me.SolarLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel17.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel17.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel17.Location = New System.Drawing.Point(318, 29)
        Me.SolarLabel17.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel17.Name = "SolarLabel17"
        Me.SolarLabel17.Size = New System.Drawing.Size(42, 19)
        Me.SolarLabel17.TabIndex = 78081
        Me.SolarLabel17.Text = "Tipo :"
        '
        'dgTelefones
        '
        Me.dgTelefones.AllowUserToAddRows = False
        Me.dgTelefones.AllowUserToDeleteRows = False
        Me.dgTelefones.AllowUserToResizeRows = False
        Me.dgTelefones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgTelefones.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgTelefones.BackgroundColor = System.Drawing.Color.White
    End Sub
End Class
