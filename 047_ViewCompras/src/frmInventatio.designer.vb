<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventatio
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInventatio))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.txtCSec = New Solar.Core.SolarTextBox_()
        Me.txtCSub = New Solar.Core.SolarTextBox_()
        Me.txtCGru = New Solar.Core.SolarTextBox_()
        Me.txtNProd = New Solar.Core.SolarTextBox_()
        Me.txtRef = New Solar.Core.SolarTextBox_()
        Me.txtCProd = New Solar.Core.SolarTextBox_()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dgvProdutos = New System.Windows.Forms.DataGridView()
        Me.CProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fisico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fiscal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FisicoN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FiscalN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.marcado = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Bitola = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MetroLabel12 = New Solar.Core.SolarLabel()
        Me.SolarLabel24 = New Solar.Core.SolarLabel()
        Me.SolarLabel25 = New Solar.Core.SolarLabel()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 698)
        Me.lblLeft.TabIndex = 78193
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1020, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 698)
        Me.lblRight.TabIndex = 78192
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label20.ImageIndex = 0
        Me.Label20.Location = New System.Drawing.Point(-1, 169)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(2135, 15)
        Me.Label20.TabIndex = 78241
        Me.Label20.Text = resources.GetString("Label20.Text")
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Label20, "    Você poderá estar arrastando e soltando a linha do Grid para posição que melhor " & _
        "se ajustar a sua necessidade para facilitar a análise.")
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.ImageIndex = 0
        Me.Label1.Location = New System.Drawing.Point(4, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1012, 15)
        Me.Label1.TabIndex = 78242
        Me.Label1.Text = "    Para Inventariar um produto você precisa CLICAR NA CELULA INVENTÁRIAR e DIGITAR" & _
    " o novo VALOR e pressionar ENTER"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Label1, "    Para Inventariar um produto você precisa CLICAR NA CELULA INVENTÁRIAR e DIGITAR" & _
                " o novo VALOR e pressionar ENTER")
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.ImageIndex = 0
        Me.Label2.Location = New System.Drawing.Point(-547, 188)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(2135, 15)
        Me.Label2.TabIndex = 78243
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Label2, "    Você poderá estar arrastando e soltando a linha do Grid para posição que melhor " & _
        "se ajustar a sua necessidade para facilitar a análise.")
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Image = My.Resources.Resources.refresh32branco
        Me.Button9.Location = New System.Drawing.Point(905, 79)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(109, 101)
        Me.Button9.TabIndex = 3
        Me.Button9.Text = "Atualizar"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button9, "Atualizar Consulta")
        Me.Button9.UseVisualStyleBackColor = False
        '
        'txtCSec
        '
        Me.txtCSec.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCSec.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCSec.ArrowPersonalized = False
        Me.txtCSec.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Solar
        Me.txtCSec.BackColor = System.Drawing.Color.White
        Me.txtCSec.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCSec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSec.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCSec.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCSec.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtCSec.Location = New System.Drawing.Point(522, 25)
        Me.txtCSec.MaxLength = 88888
        Me.txtCSec.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NAO
        Me.txtCSec.MEUDecimais = 2
        Me.txtCSec.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCSec.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCSec.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtCSec.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCSec.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCSec.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa
        Me.txtCSec.Name = "txtCSec"
        Me.txtCSec.PassaFoco = Nothing
        Me.txtCSec.Size = New System.Drawing.Size(255, 25)
        Me.txtCSec.SizeHeight = 25
        Me.txtCSec.TabIndex = 6
        Me.txtCSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCSec, "Defina em qual Seção que se encontra seu produto/Serviço .  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex : 2 PORTAS...")
        Me.txtCSec.UF = Nothing
        Me.txtCSec.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCSec.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.V_WaterMark
        Me.txtCSec.WaterMarkText = "Enter para escolher a Seção"
        '
        'txtCSub
        '
        Me.txtCSub.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCSub.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCSub.ArrowPersonalized = False
        Me.txtCSub.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Solar
        Me.txtCSub.BackColor = System.Drawing.Color.White
        Me.txtCSub.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCSub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSub.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCSub.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCSub.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtCSub.Location = New System.Drawing.Point(262, 25)
        Me.txtCSub.MaxLength = 88888
        Me.txtCSub.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NAO
        Me.txtCSub.MEUDecimais = 2
        Me.txtCSub.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCSub.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCSub.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtCSub.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCSub.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCSub.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa
        Me.txtCSub.Name = "txtCSub"
        Me.txtCSub.PassaFoco = Me.txtCSec
        Me.txtCSub.Size = New System.Drawing.Size(254, 25)
        Me.txtCSub.SizeHeight = 25
        Me.txtCSub.TabIndex = 5
        Me.txtCSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCSub, "Defina em qual SubGrupo que se encontra seu produto/Serviço .  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex : MOVAL ...")
        Me.txtCSub.UF = Nothing
        Me.txtCSub.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCSub.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.V_WaterMark
        Me.txtCSub.WaterMarkText = "Enter para escolher o SubGrupo"
        '
        'txtCGru
        '
        Me.txtCGru.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCGru.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCGru.ArrowPersonalized = False
        Me.txtCGru.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Solar
        Me.txtCGru.BackColor = System.Drawing.Color.White
        Me.txtCGru.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCGru.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCGru.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCGru.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCGru.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtCGru.Location = New System.Drawing.Point(3, 25)
        Me.txtCGru.MaxLength = 88888
        Me.txtCGru.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NAO
        Me.txtCGru.MEUDecimais = 2
        Me.txtCGru.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCGru.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCGru.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtCGru.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCGru.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCGru.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa
        Me.txtCGru.Name = "txtCGru"
        Me.txtCGru.PassaFoco = Me.txtCSub
        Me.txtCGru.Size = New System.Drawing.Size(253, 25)
        Me.txtCGru.SizeHeight = 25
        Me.txtCGru.TabIndex = 4
        Me.txtCGru.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCGru, "Defina em qual Grupo que se encontra seu produto/Serviço . " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex : GUARDA ROUPAS...")
        Me.txtCGru.UF = Nothing
        Me.txtCGru.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCGru.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.V_WaterMark
        Me.txtCGru.WaterMarkText = "Enter para escolher o Grupo"
        '
        'txtNProd
        '
        Me.txtNProd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNProd.ArrowPersonalized = False
        Me.txtNProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Solar
        Me.txtNProd.BackColor = System.Drawing.SystemColors.Window
        Me.txtNProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtNProd.Location = New System.Drawing.Point(347, 96)
        Me.txtNProd.MaxLength = 888888
        Me.txtNProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtNProd.MEUDecimais = 2
        Me.txtNProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtNProd.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Descricao
        Me.txtNProd.Name = "txtNProd"
        Me.txtNProd.PassaFoco = Nothing
        Me.txtNProd.Size = New System.Drawing.Size(552, 25)
        Me.txtNProd.SizeHeight = 25
        Me.txtNProd.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtNProd, "Descrição / Nome do Produto")
        Me.txtNProd.UF = Nothing
        Me.txtNProd.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.V_WaterMark
        Me.txtNProd.WaterMarkText = "Nome do Produto"
        '
        'txtRef
        '
        Me.txtRef.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRef.ArrowPersonalized = False
        Me.txtRef.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Solar
        Me.txtRef.BackColor = System.Drawing.SystemColors.Window
        Me.txtRef.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRef.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRef.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtRef.Location = New System.Drawing.Point(241, 96)
        Me.txtRef.MaxLength = 888888
        Me.txtRef.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtRef.MEUDecimais = 2
        Me.txtRef.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRef.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRef.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtRef.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRef.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRef.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Ref
        Me.txtRef.Name = "txtRef"
        Me.txtRef.PassaFoco = Nothing
        Me.txtRef.Size = New System.Drawing.Size(100, 25)
        Me.txtRef.SizeHeight = 25
        Me.txtRef.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtRef, "Referência / Código de Barras" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apague o Conteúdo e pressione ENTER para abrir a cai" & _
        "xa de PESQUISA.")
        Me.txtRef.UF = Nothing
        Me.txtRef.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtRef.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.V_WaterMark
        Me.txtRef.WaterMarkText = "Referência"
        '
        'txtCProd
        '
        Me.txtCProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCProd.ArrowPersonalized = False
        Me.txtCProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Solar
        Me.txtCProd.BackColor = System.Drawing.SystemColors.Window
        Me.txtCProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtCProd.Location = New System.Drawing.Point(180, 96)
        Me.txtCProd.MaxLength = 888888
        Me.txtCProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NAO
        Me.txtCProd.MEUDecimais = 2
        Me.txtCProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtCProd.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa
        Me.txtCProd.Name = "txtCProd"
        Me.txtCProd.PassaFoco = Nothing
        Me.txtCProd.Size = New System.Drawing.Size(55, 25)
        Me.txtCProd.SizeHeight = 25
        Me.txtCProd.TabIndex = 0
        Me.txtCProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCProd, "Código interno do Produto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apague o Conteúdo e pressione ENTER para abrir a caixa de PESQUISA.")
        Me.txtCProd.UF = Nothing
        Me.txtCProd.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.V_WaterMark
        Me.txtCProd.WaterMarkText = "Código"
        '
        'tm1
        '
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label5.Location = New System.Drawing.Point(8, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(4, 135)
        Me.Label5.TabIndex = 78223
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(115, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 19)
        Me.Label6.TabIndex = 78232
        Me.Label6.Text = "Produto"
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.Gray
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(16, 45)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(998, 33)
        Me.Label18.TabIndex = 78240
        Me.Label18.Text = "Escolha entre as OPÇÕES de FILTRO abaixo e CLIQUE em ATUALIZAR"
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
        Me.dgvProdutos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvProdutos.ColumnHeadersHeight = 45
        Me.dgvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CProd, Me.Ref, Me.NProd, Me.Fisico, Me.Fiscal, Me.FisicoN, Me.FiscalN, Me.marcado, Me.Bitola})
        Me.dgvProdutos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProdutos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvProdutos.EnableHeadersVisualStyles = False
        Me.dgvProdutos.GridColor = System.Drawing.Color.White
        Me.dgvProdutos.Location = New System.Drawing.Point(6, 205)
        Me.dgvProdutos.MultiSelect = False
        Me.dgvProdutos.Name = "dgvProdutos"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvProdutos.Size = New System.Drawing.Size(1012, 532)
        Me.dgvProdutos.TabIndex = 78244
        '
        'CProd
        '
        Me.CProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProd.DataPropertyName = "CProd"
        Me.CProd.HeaderText = "Código"
        Me.CProd.Name = "CProd"
        Me.CProd.ReadOnly = True
        Me.CProd.Width = 84
        '
        'Ref
        '
        Me.Ref.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ref.DataPropertyName = "Ref"
        Me.Ref.HeaderText = "Referência"
        Me.Ref.Name = "Ref"
        Me.Ref.ReadOnly = True
        Me.Ref.Width = 108
        '
        'NProd
        '
        Me.NProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NProd.DataPropertyName = "NProd"
        Me.NProd.HeaderText = "Descrição"
        Me.NProd.Name = "NProd"
        Me.NProd.ReadOnly = True
        '
        'Fisico
        '
        Me.Fisico.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Fisico.DataPropertyName = "Fisico"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0,00"
        Me.Fisico.DefaultCellStyle = DataGridViewCellStyle4
        Me.Fisico.HeaderText = "Físico Atual"
        Me.Fisico.Name = "Fisico"
        Me.Fisico.ReadOnly = True
        Me.Fisico.ToolTipText = "Físico Atual"
        Me.Fisico.Width = 90
        '
        'Fiscal
        '
        Me.Fiscal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Fiscal.DataPropertyName = "Fiscal"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0,00"
        Me.Fiscal.DefaultCellStyle = DataGridViewCellStyle5
        Me.Fiscal.HeaderText = "Fiscal Atual"
        Me.Fiscal.Name = "Fiscal"
        Me.Fiscal.ReadOnly = True
        Me.Fiscal.ToolTipText = "Fiscal Atual"
        Me.Fiscal.Width = 90
        '
        'FisicoN
        '
        Me.FisicoN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FisicoN.DataPropertyName = "FisicoN"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0,00"
        Me.FisicoN.DefaultCellStyle = DataGridViewCellStyle6
        Me.FisicoN.HeaderText = "Inventariar Físico"
        Me.FisicoN.Name = "FisicoN"
        Me.FisicoN.Width = 90
        '
        'FiscalN
        '
        Me.FiscalN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FiscalN.DataPropertyName = "FiscalN"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0,00"
        Me.FiscalN.DefaultCellStyle = DataGridViewCellStyle7
        Me.FiscalN.HeaderText = "Inventariar Fiscal"
        Me.FiscalN.Name = "FiscalN"
        Me.FiscalN.Width = 90
        '
        'marcado
        '
        Me.marcado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.marcado.DataPropertyName = "marcado"
        Me.marcado.HeaderText = "Marcar Inventariado"
        Me.marcado.Name = "marcado"
        Me.marcado.ReadOnly = True
        Me.marcado.ToolTipText = "ATENÇÃO !!! Se Clicar aqui  e Se o produto NÃO ESTIVER com essa opção Marcada, vo" & _
    "cê Estará definindo este item como inventariado/contado/conferido não poderá de" & _
    "sfazer esta operação."
        '
        'Bitola
        '
        Me.Bitola.DataPropertyName = "Bitola"
        Me.Bitola.HeaderText = "Bitola"
        Me.Bitola.Name = "Bitola"
        Me.Bitola.Visible = False
        Me.Bitola.Width = 73
        '
        'lblMensagem
        '
        Me.lblMensagem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem.BackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderSize = 0
        Me.lblMensagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem.Image = CType(resources.GetObject("lblMensagem.Image"), System.Drawing.Image)
        Me.lblMensagem.Location = New System.Drawing.Point(73, 328)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(871, 329)
        Me.lblMensagem.TabIndex = 78245
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(16, 79)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 101)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 78224
        Me.PictureBox2.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel1.Controls.Add(Me.MetroLabel12, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SolarLabel24, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SolarLabel25, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCSec, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCSub, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCGru, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(119, 127)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(780, 53)
        Me.TableLayoutPanel1.TabIndex = 78246
        '
        'MetroLabel12
        '
        Me.MetroLabel12.AutoSize = True
        Me.MetroLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.MetroLabel12.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel12.Location = New System.Drawing.Point(3, 3)
        Me.MetroLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel12.Name = "MetroLabel12"
        Me.MetroLabel12.Size = New System.Drawing.Size(52, 16)
        Me.MetroLabel12.TabIndex = 78226
        Me.MetroLabel12.Text = "Grupo "
        '
        'SolarLabel24
        '
        Me.SolarLabel24.AutoSize = True
        Me.SolarLabel24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel24.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel24.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel24.Location = New System.Drawing.Point(262, 3)
        Me.SolarLabel24.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel24.Name = "SolarLabel24"
        Me.SolarLabel24.Size = New System.Drawing.Size(75, 16)
        Me.SolarLabel24.TabIndex = 78228
        Me.SolarLabel24.Text = "SubGrupo "
        '
        'SolarLabel25
        '
        Me.SolarLabel25.AutoSize = True
        Me.SolarLabel25.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel25.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel25.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel25.Location = New System.Drawing.Point(522, 3)
        Me.SolarLabel25.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel25.Name = "SolarLabel25"
        Me.SolarLabel25.Size = New System.Drawing.Size(48, 16)
        Me.SolarLabel25.TabIndex = 78230
        Me.SolarLabel25.Text = "Seção "
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 740)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1024, 28)
        Me.SolarPanel1.TabIndex = 78191
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(673, 7)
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
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1024, 42)
        Me.SolarBarraMenu.TabIndex = 78190
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(404, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Inventário de Estoque"
        Me.NsLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(967, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        '
        'NsControlButton2
        '
        Me.NsControlButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Image = CType(resources.GetObject("NsControlButton2.Image"), System.Drawing.Image)
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78133
        Me.NsControlButton2.UseVisualStyleBackColor = False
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
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78132
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'Timer1
        '
        '
        'frmInventatio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.dgvProdutos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtNProd)
        Me.Controls.Add(Me.txtRef)
        Me.Controls.Add(Me.txtCProd)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmInventatio"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inventário de Estoque"
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label

    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents txtCSec As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel25 As Solar.Core.SolarLabel
    Public WithEvents txtCSub As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel24 As Solar.Core.SolarLabel
    Public WithEvents txtCGru As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel12 As Solar.Core.SolarLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents txtCProd As Solar.Core.SolarTextBox_
    Public WithEvents txtNProd As Solar.Core.SolarTextBox_
    Public WithEvents txtRef As Solar.Core.SolarTextBox_
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvProdutos As System.Windows.Forms.DataGridView
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fisico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fiscal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FisicoN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FiscalN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents marcado As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Bitola As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
