Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.Button12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.White
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(337, 2)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(23, 22)
        Me.Button12.TabIndex = 78139
        Me.Button12.UseVisualStyleBackColor = False
        '
        'lblCAreceber
        '
        Me.lblCAreceber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCAreceber.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.lblCAreceber.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblCAreceber.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCAreceber.ForeColor = System.Drawing.Color.White
        Me.lblCAreceber.Location = New System.Drawing.Point(1, -3)
        Me.lblCAreceber.Name = "lblCAreceber"
        Me.lblCAreceber.Size = New System.Drawing.Size(369, 34)
        Me.lblCAreceber.TabIndex = 47
        Me.lblCAreceber.Tag = "n"
        Me.lblCAreceber.Text = "Você tem Contas para Receber Hoje !!!"
        Me.lblCAreceber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnRelatorios
        '
        Me.pnRelatorios.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnRelatorios.Controls.Add(Me.Button49)
        Me.pnRelatorios.Controls.Add(Me.btnRelVendas)
        Me.pnRelatorios.Controls.Add(Me.btnRelFinanceiro)
        Me.pnRelatorios.Controls.Add(Me.btnRelCompras)
        Me.pnRelatorios.Controls.Add(Me.btnRelCad)
        Me.pnRelatorios.Controls.Add(Me.Label10)
        Me.pnRelatorios.Location = New System.Drawing.Point(307, 68)
        Me.pnRelatorios.Name = "pnRelatorios"
        Me.pnRelatorios.Size = New System.Drawing.Size(80, 46)
        Me.pnRelatorios.TabIndex = 38
        Me.pnRelatorios.Tag = "Subm"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(-344, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 13)
        Me.Label10.TabIndex = 14
        '
        'pnSubRelCadastros
        '
        Me.pnSubRelCadastros.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnSubRelCadastros.Controls.Add(Me.Button34)
        Me.pnSubRelCadastros.Controls.Add(Me.btnEtiqP)
        Me.pnSubRelCadastros.Controls.Add(Me.btnFichaInd)
        Me.pnSubRelCadastros.Controls.Add(Me.Label11)
        Me.pnSubRelCadastros.Location = New System.Drawing.Point(578, 313)
        Me.pnSubRelCadastros.Name = "pnSubRelCadastros"
        Me.pnSubRelCadastros.Size = New System.Drawing.Size(65, 34)
        Me.pnSubRelCadastros.TabIndex = 40
        Me.pnSubRelCadastros.Tag = "S_Subm"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(-359, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 13)
        Me.Label11.TabIndex = 14
        '
        'pnCompras
        '
        Me.pnCompras.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnCompras.Controls.Add(Me.btnRequisicao)
        Me.pnCompras.Controls.Add(Me.btnEntradaNF)
        Me.pnCompras.Controls.Add(Me.btnMDe)
        Me.pnCompras.Controls.Add(Me.Label14)
        Me.pnCompras.Location = New System.Drawing.Point(366, 342)
        Me.pnCompras.Name = "pnCompras"
        Me.pnCompras.Size = New System.Drawing.Size(56, 57)
        Me.pnCompras.TabIndex = 44
        Me.pnCompras.Tag = "Subm"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(-368, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(0, 13)
        Me.Label14.TabIndex = 14
        '
        'pnFinanceiro
        '
        Me.pnFinanceiro.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnFinanceiro.Controls.Add(Me.btnCustoProducao)
        Me.pnFinanceiro.Controls.Add(Me.Button47)
        Me.pnFinanceiro.Controls.Add(Me.Button3)
        Me.pnFinanceiro.Controls.Add(Me.btnMmAPagar)
        Me.pnFinanceiro.Controls.Add(Me.Button9)
        Me.pnFinanceiro.Controls.Add(Me.btnMmAreceber)
        Me.pnFinanceiro.Controls.Add(Me.Label13)
        Me.pnFinanceiro.Location = New System.Drawing.Point(578, 60)
        Me.pnFinanceiro.Name = "pnFinanceiro"
        Me.pnFinanceiro.Size = New System.Drawing.Size(235, 316)
        Me.pnFinanceiro.TabIndex = 42
        Me.pnFinanceiro.Tag = "Subm"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(-189, 298)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(0, 13)
        Me.Label13.TabIndex = 14
        '
        'pnSeguranca
        '
        Me.pnSeguranca.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnSeguranca.Controls.Add(Me.btnLiberacao)
        Me.pnSeguranca.Controls.Add(Me.Label9)
        Me.pnSeguranca.Location = New System.Drawing.Point(362, 499)
        Me.pnSeguranca.Name = "pnSeguranca"
        Me.pnSeguranca.Size = New System.Drawing.Size(221, 60)
        Me.pnSeguranca.TabIndex = 37
        Me.pnSeguranca.Tag = "Subm"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(-203, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 13)
        Me.Label9.TabIndex = 14
        '
        'txtBusca
        '
        Me.txtBusca.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBusca.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBusca.ArrowPersonalized = False
        Me.txtBusca.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtBusca.BackColor = System.Drawing.SystemColors.Window
        Me.txtBusca.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBusca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBusca.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtBusca.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtBusca.Location = New System.Drawing.Point(818, 62)
        Me.txtBusca.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.BloquearLetras
        Me.txtBusca.MEUDecimais = 2
        Me.txtBusca.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBusca.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBusca.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtBusca.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBusca.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBusca.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Seleção_Place
        Me.txtBusca.Name = "txtBusca"
        Me.txtBusca.PassaFoco = Me.txtSenha
        Me.txtBusca.Size = New System.Drawing.Size(222, 27)
        Me.txtBusca.SizeHeight = 25
        Me.txtBusca.TabIndex = 34
        Me.txtBusca.UF = Nothing
        Me.txtBusca.Visible = False
        Me.txtBusca.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtBusca.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.MostraCor
        Me.txtBusca.WaterMarkText = "Telas do Sistema"
        '
        'pnMenu
        '
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.btnSeguranca)
        Me.pnMenu.Controls.Add(Me.btnPDV)
        Me.pnMenu.Controls.Add(Me.btnConfiguracao)
        Me.pnMenu.Controls.Add(Me.btnRelatorios)
        Me.pnMenu.Controls.Add(Me.btnOrcamento)
        Me.pnMenu.Controls.Add(Me.btnVendas)
        Me.pnMenu.Controls.Add(Me.bntCompras)
        Me.pnMenu.Controls.Add(Me.btnEstoque)
        Me.pnMenu.Controls.Add(Me.btnFaturamento)
        Me.pnMenu.Controls.Add(Me.btnFinanceiro)
        Me.pnMenu.Controls.Add(Me.btnCadastros)
        Me.pnMenu.Controls.Add(Me.picMenu)
        Me.pnMenu.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnMenu.Location = New System.Drawing.Point(0, 60)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(62, 699)
        Me.pnMenu.TabIndex = 0
        Me.pnMenu.Visible = False
        '
        'picMenu
        '
        Me.picMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMenu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu.Image = My.Resources.Resources.menuBranco
        Me.picMenu.Location = New System.Drawing.Point(3, 6)
        Me.picMenu.Name = "picMenu"
        Me.picMenu.Size = New System.Drawing.Size(53, 52)
        Me.picMenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMenu.TabIndex = 17
        Me.picMenu.TabStop = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblResolucao)
        Me.SolarPanel1.Controls.Add(Me.Label3)
        Me.SolarPanel1.Controls.Add(Me.Label2)
        Me.SolarPanel1.Controls.Add(Me.lblSistemaExpira)
        Me.SolarPanel1.Controls.Add(Me.Label1)
        Me.SolarPanel1.Controls.Add(Me.picCheckUser)
        Me.SolarPanel1.Controls.Add(Me.pcChaveRemota)
        Me.SolarPanel1.Controls.Add(Me.picChaveLocal)
        Me.SolarPanel1.Controls.Add(Me.picStatus)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 759)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1044, 28)
        Me.SolarPanel1.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(271, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(319, 12)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Contato (00) 0000-0000 / 0 0000-0000 ou contato@empresa.example"
        '
        'lblSistemaExpira
        '
        Me.lblSistemaExpira.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSistemaExpira.AutoSize = True
        Me.lblSistemaExpira.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSistemaExpira.ForeColor = System.Drawing.Color.White
        Me.lblSistemaExpira.Location = New System.Drawing.Point(533, 9)
        Me.lblSistemaExpira.Name = "lblSistemaExpira"
        Me.lblSistemaExpira.Size = New System.Drawing.Size(0, 13)
        Me.lblSistemaExpira.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(236, 20)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "https://www.empresa.example/"
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.chkAtualizar)
        Me.SolarBarraMenu.Controls.Add(Me.lblAtualizacao)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox7)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox3)
        Me.SolarBarraMenu.Controls.Add(Me.picFotoUser)
        Me.SolarBarraMenu.Controls.Add(Me.pnControl)
        Me.SolarBarraMenu.Controls.Add(Me.lblTextoSuperior)
        Me.SolarBarraMenu.Controls.Add(Me.lblNomeUsuario)
        Me.SolarBarraMenu.Controls.Add(Me.lblDepartamento)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1044, 60)
        Me.SolarBarraMenu.TabIndex = 16
        '
        'lblAtualizacao
        '
        Me.lblAtualizacao.AutoSize = True
        Me.lblAtualizacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAtualizacao.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lblAtualizacao.ForeColor = System.Drawing.Color.Lime
        Me.lblAtualizacao.Location = New System.Drawing.Point(270, 43)
        Me.lblAtualizacao.Name = "lblAtualizacao"
        Me.lblAtualizacao.Size = New System.Drawing.Size(0, 13)
        Me.lblAtualizacao.TabIndex = 29
        '
        'picFotoUser
        '
        Me.picFotoUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFotoUser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFotoUser.Image = My.Resources.Resources.fotousuario32branco
        Me.picFotoUser.Location = New System.Drawing.Point(943, 10)
        Me.picFotoUser.Name = "picFotoUser"
        Me.picFotoUser.Size = New System.Drawing.Size(43, 39)
        Me.picFotoUser.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFotoUser.TabIndex = 19
        Me.picFotoUser.TabStop = False
        '
        'pnControl
        '
        Me.pnControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnControl.BackColor = System.Drawing.Color.Transparent
        Me.pnControl.Controls.Add(Me.NsControlButton1)
        Me.pnControl.Controls.Add(Me.NsControlButton2)
        Me.pnControl.Location = New System.Drawing.Point(988, 20)
        Me.pnControl.Name = "pnControl"
        Me.pnControl.Size = New System.Drawing.Size(50, 24)
        Me.pnControl.TabIndex = 0
        '
        'NsControlButton1
        '
        Me.NsControlButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton1.ForeColor = System.Drawing.Color.White
        Me.NsControlButton1.Image = CType(resources.GetObject("NsControlButton1.Image"), System.Drawing.Image)
        Me.NsControlButton1.Location = New System.Drawing.Point(27, 0)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78138
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'NsControlButton2
        '
        Me.NsControlButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco
        Me.NsControlButton2.Location = New System.Drawing.Point(1, 0)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78137
        Me.NsControlButton2.UseVisualStyleBackColor = False
        '
        'lblTextoSuperior
        '
        Me.lblTextoSuperior.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTextoSuperior.BackColor = System.Drawing.Color.Transparent
        Me.lblTextoSuperior.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblTextoSuperior.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblTextoSuperior.ForeColor = System.Drawing.Color.White
        Me.lblTextoSuperior.Location = New System.Drawing.Point(301, 1)
        Me.lblTextoSuperior.Name = "lblTextoSuperior"
        Me.lblTextoSuperior.Size = New System.Drawing.Size(385, 22)
        Me.lblTextoSuperior.TabIndex = 16
        Me.lblTextoSuperior.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNomeUsuario
        '
        Me.lblNomeUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNomeUsuario.BackColor = System.Drawing.Color.Transparent
        Me.lblNomeUsuario.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblNomeUsuario.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblNomeUsuario.ForeColor = System.Drawing.Color.White
        Me.lblNomeUsuario.Location = New System.Drawing.Point(692, 35)
        Me.lblNomeUsuario.Name = "lblNomeUsuario"
        Me.lblNomeUsuario.Size = New System.Drawing.Size(197, 16)
        Me.lblNomeUsuario.TabIndex = 17
        Me.lblNomeUsuario.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDepartamento
        '
        Me.lblDepartamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDepartamento.BackColor = System.Drawing.Color.Transparent
        Me.lblDepartamento.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblDepartamento.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblDepartamento.ForeColor = System.Drawing.Color.White
        Me.lblDepartamento.Location = New System.Drawing.Point(692, 10)
        Me.lblDepartamento.Name = "lblDepartamento"
        Me.lblDepartamento.Size = New System.Drawing.Size(197, 16)
        Me.lblDepartamento.TabIndex = 18
        Me.lblDepartamento.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnCadastros.Controls.Add(Me.Button45)
        Me.pnCadastros.Controls.Add(Me.btnFolha)
        Me.pnCadastros.Controls.Add(Me.Button31)
        Me.pnCadastros.Controls.Add(Me.btnCadCheques)
        Me.pnCadastros.Controls.Add(Me.btnBancos)
        Me.pnCadastros.Controls.Add(Me.btnProdutos)
        Me.pnCadastros.Controls.Add(Me.btnPlanoDeContasGerencial)
        Me.pnCadastros.Controls.Add(Me.btnST)
        Me.pnCadastros.Controls.Add(Me.Button5)
        Me.pnCadastros.Controls.Add(Me.btnCOI)
        Me.pnCadastros.Controls.Add(Me.btnVeiculoCliente)
        Me.pnCadastros.Controls.Add(Me.btnLocalFazenda)
        Me.pnCadastros.Controls.Add(Me.btnFormaDeParcelamento)
        Me.pnCadastros.Controls.Add(Me.btnCentrodeCustos)
        Me.pnCadastros.Controls.Add(Me.Label6)
        Me.pnCadastros.Location = New System.Drawing.Point(96, 638)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(43, 82)
        Me.pnCadastros.TabIndex = 30
        Me.pnCadastros.Tag = "Subm"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(-381, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 13)
        Me.Label6.TabIndex = 14
        '
        'pnEstoque
        '
        Me.pnEstoque.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnEstoque.Controls.Add(Me.btnCalcularPreco)
        Me.pnEstoque.Controls.Add(Me.Label7)
        Me.pnEstoque.Location = New System.Drawing.Point(178, 65)
        Me.pnEstoque.Name = "pnEstoque"
        Me.pnEstoque.Size = New System.Drawing.Size(47, 51)
        Me.pnEstoque.TabIndex = 33
        Me.pnEstoque.Tag = "Subm"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(-377, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 13)
        Me.Label7.TabIndex = 14
        '
        'pnFaturamento
        '
        Me.pnFaturamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnFaturamento.Controls.Add(Me.btnPDV3)
        Me.pnFaturamento.Controls.Add(Me.btnPDV2)
        Me.pnFaturamento.Controls.Add(Me.btnMDfe)
        Me.pnFaturamento.Controls.Add(Me.btnCte)
        Me.pnFaturamento.Controls.Add(Me.btnDownloadXML)
        Me.pnFaturamento.Controls.Add(Me.Button4)
        Me.pnFaturamento.Controls.Add(Me.Button2)
        Me.pnFaturamento.Controls.Add(Me.Label5)
        Me.pnFaturamento.Location = New System.Drawing.Point(685, 172)
        Me.pnFaturamento.Name = "pnFaturamento"
        Me.pnFaturamento.Size = New System.Drawing.Size(93, 64)
        Me.pnFaturamento.TabIndex = 32
        Me.pnFaturamento.Tag = "Subm"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(-331, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 13)
        Me.Label5.TabIndex = 14
        '
        'MetroPanel5
        '
        Me.MetroPanel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel5.BackColor = System.Drawing.Color.White
        Me.MetroPanel5.Controls.Add(Me.lstBusca)
        Me.MetroPanel5.Controls.Add(Me.NsLabel1)
        Me.MetroPanel5.Controls.Add(Me.picAtualizaDolar2)
        Me.MetroPanel5.Controls.Add(Me.lblDolar2)
        Me.MetroPanel5.Location = New System.Drawing.Point(818, 89)
        Me.MetroPanel5.Name = "MetroPanel5"
        Me.MetroPanel5.Size = New System.Drawing.Size(224, 138)
        Me.MetroPanel5.TabIndex = 26
        '
        'lstBusca
        '
        Me.lstBusca.BackColor = System.Drawing.Color.White
        Me.lstBusca.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstBusca.ForeColor = System.Drawing.Color.White
        Me.lstBusca.FormattingEnabled = True
        Me.lstBusca.Location = New System.Drawing.Point(1, 3)
        Me.lstBusca.Name = "lstBusca"
        Me.lstBusca.SelectedItem = Nothing
        Me.lstBusca.Size = New System.Drawing.Size(221, 4)
        Me.lstBusca.TabIndex = 28
        Me.lstBusca.Visible = False
        '
        'NsLabel1
        '
        Me.NsLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsLabel1.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 18.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.NsLabel1.Location = New System.Drawing.Point(1, 3)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(221, 30)
        Me.NsLabel1.TabIndex = 27
        Me.NsLabel1.Text = "Cotação do Dolar "
        Me.NsLabel1.UseWaitCursor = True
        '
        'lblDolar2
        '
        Me.lblDolar2.Font = New System.Drawing.Font("Eras Medium ITC", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDolar2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblDolar2.Location = New System.Drawing.Point(3, 42)
        Me.lblDolar2.Name = "lblDolar2"
        Me.lblDolar2.Size = New System.Drawing.Size(217, 91)
        Me.lblDolar2.TabIndex = 26
        Me.lblDolar2.Text = "Aguarde..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tentando comunicação com Banco Central..."
        '
        'PrevisaoDoTempo1x
        '
        Me.PrevisaoDoTempo1x.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrevisaoDoTempo1x.BackColor = System.Drawing.Color.Transparent
        Me.PrevisaoDoTempo1x.CIdade = "CAMPO NOVO DO PARECIS"
        Me.PrevisaoDoTempo1x.DEURUIM = False
        Me.PrevisaoDoTempo1x.Ligado = False
        Me.PrevisaoDoTempo1x.Location = New System.Drawing.Point(1018, 377)
        Me.PrevisaoDoTempo1x.Name = "PrevisaoDoTempo1x"
        Me.PrevisaoDoTempo1x.Size = New System.Drawing.Size(20, 15)
        Me.PrevisaoDoTempo1x.TabIndex = 29
        Me.PrevisaoDoTempo1x.UF = "MT"
        Me.PrevisaoDoTempo1x.Visible = False
        '
        'pnSubFinanceiroAP
        '
        Me.pnSubFinanceiroAP.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnSubFinanceiroAP.Controls.Add(Me.Button17)
        Me.pnSubFinanceiroAP.Controls.Add(Me.btnApagar)
        Me.pnSubFinanceiroAP.Controls.Add(Me.Label19)
        Me.pnSubFinanceiroAP.Location = New System.Drawing.Point(665, 267)
        Me.pnSubFinanceiroAP.Name = "pnSubFinanceiroAP"
        Me.pnSubFinanceiroAP.Size = New System.Drawing.Size(81, 47)
        Me.pnSubFinanceiroAP.TabIndex = 78180
        Me.pnSubFinanceiroAP.Tag = "S_Subm"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(-343, 29)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(0, 13)
        Me.Label19.TabIndex = 14
        '
        'pnSubProdutos
        '
        Me.pnSubProdutos.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnSubProdutos.Controls.Add(Me.Button39)
        Me.pnSubProdutos.Controls.Add(Me.Button38)
        Me.pnSubProdutos.Controls.Add(Me.Button37)
        Me.pnSubProdutos.Controls.Add(Me.Button36)
        Me.pnSubProdutos.Controls.Add(Me.btnImportarXML)
        Me.pnSubProdutos.Controls.Add(Me.btnPrecoVenda)
        Me.pnSubProdutos.Controls.Add(Me.btnCest)
        Me.pnSubProdutos.Controls.Add(Me.btnIsentos)
        Me.pnSubProdutos.Controls.Add(Me.btnNCM)
        Me.pnSubProdutos.Controls.Add(Me.Label8)
        Me.pnSubProdutos.Controls.Add(Me.btnGSS)
        Me.pnSubProdutos.Location = New System.Drawing.Point(822, 256)
        Me.pnSubProdutos.Name = "pnSubProdutos"
        Me.pnSubProdutos.Size = New System.Drawing.Size(61, 64)
        Me.pnSubProdutos.TabIndex = 36
        Me.pnSubProdutos.Tag = "S_Subm"
        '
        'Button39
        '
        Me.Button39.AutoSize = True
        Me.Button39.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button39.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button39.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button39.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button39.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button39.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button39.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button39.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button39.ForeColor = System.Drawing.Color.White
        Me.Button39.Image = My.Resources.Resources.Similares32Branco
        Me.Button39.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button39.Location = New System.Drawing.Point(3, 426)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(213, 47)
        Me.Button39.TabIndex = 32
        Me.Button39.Text = "Produtos Similares"
        Me.Button39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button39.UseVisualStyleBackColor = False
        '
        'Button38
        '
        Me.Button38.AutoSize = True
        Me.Button38.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button38.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button38.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button38.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button38.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button38.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button38.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button38.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button38.ForeColor = System.Drawing.Color.White
        Me.Button38.Image = My.Resources.Resources.agrupados32Branco
        Me.Button38.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button38.Location = New System.Drawing.Point(4, 373)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(213, 47)
        Me.Button38.TabIndex = 31
        Me.Button38.Text = "Produtos Agrupados"
        Me.Button38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button38.UseVisualStyleBackColor = False
        '
        'Button37
        '
        Me.Button37.AutoSize = True
        Me.Button37.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button37.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button37.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button37.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button37.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button37.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button37.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button37.ForeColor = System.Drawing.Color.White
        Me.Button37.Image = My.Resources.Resources.inventario32branco
        Me.Button37.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button37.Location = New System.Drawing.Point(3, 320)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(213, 47)
        Me.Button37.TabIndex = 30
        Me.Button37.Text = "Inventário de Estoque"
        Me.Button37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button37.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(-363, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 13)
        Me.Label8.TabIndex = 14
        '
        'pnSubFinanceiroAR
        '
        Me.pnSubFinanceiroAR.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnSubFinanceiroAR.Controls.Add(Me.btnContasRecebidas)
        Me.pnSubFinanceiroAR.Controls.Add(Me.btnAreceber)
        Me.pnSubFinanceiroAR.Controls.Add(Me.Button1)
        Me.pnSubFinanceiroAR.Controls.Add(Me.btnBuscaAreceber)
        Me.pnSubFinanceiroAR.Controls.Add(Me.btnBoletoAvulso)
        Me.pnSubFinanceiroAR.Controls.Add(Me.Label4)
        Me.pnSubFinanceiroAR.Location = New System.Drawing.Point(530, 166)
        Me.pnSubFinanceiroAR.Name = "pnSubFinanceiroAR"
        Me.pnSubFinanceiroAR.Size = New System.Drawing.Size(79, 63)
        Me.pnSubFinanceiroAR.TabIndex = 31
        Me.pnSubFinanceiroAR.Tag = "S_Subm"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(-345, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 13)
        Me.Label4.TabIndex = 14
        '
        'pnSubRelCompras
        '
        Me.pnSubRelCompras.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnSubRelCompras.Controls.Add(Me.Button35)
        Me.pnSubRelCompras.Controls.Add(Me.btnComparativoEntraES)
        Me.pnSubRelCompras.Controls.Add(Me.Label12)
        Me.pnSubRelCompras.Location = New System.Drawing.Point(472, 279)
        Me.pnSubRelCompras.Name = "pnSubRelCompras"
        Me.pnSubRelCompras.Size = New System.Drawing.Size(51, 40)
        Me.pnSubRelCompras.TabIndex = 41
        Me.pnSubRelCompras.Tag = "S_Subm"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(-373, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(0, 13)
        Me.Label12.TabIndex = 14
        '
        'pnSubRelVendas
        '
        Me.pnSubRelVendas.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnSubRelVendas.Controls.Add(Me.Button33)
        Me.pnSubRelVendas.Controls.Add(Me.btnRelVendasML)
    End Sub
End Class
