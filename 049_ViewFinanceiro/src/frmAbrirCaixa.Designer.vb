<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbrirCaixa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbrirCaixa))
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCancelarItem = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox1 = New Solar.Core.SolarTextBox_()
        Me.txtCConta = New Solar.Core.SolarTextBox_()
        Me.txtAbrirCX = New Solar.Core.SolarTextBox_()
        Me.lblCodigoCaixa = New System.Windows.Forms.Label()
        Me.picCalc1 = New System.Windows.Forms.PictureBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.lblNProd = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSaldo = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.dtMov = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.picCalc1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(621, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 636)
        Me.lblRight.TabIndex = 78182
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 636)
        Me.lblLeft.TabIndex = 78181
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(14, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 576)
        Me.Label1.TabIndex = 78183
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'btnCancelarItem
        '
        Me.btnCancelarItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancelarItem.BackColor = System.Drawing.Color.CadetBlue
        Me.btnCancelarItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelarItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelarItem.Font = New System.Drawing.Font("Arial", 19.25!, System.Drawing.FontStyle.Bold)
        Me.btnCancelarItem.ForeColor = System.Drawing.Color.White
        Me.btnCancelarItem.Image = CType(resources.GetObject("btnCancelarItem.Image"), System.Drawing.Image)
        Me.btnCancelarItem.Location = New System.Drawing.Point(24, 278)
        Me.btnCancelarItem.Name = "btnCancelarItem"
        Me.btnCancelarItem.Size = New System.Drawing.Size(229, 381)
        Me.btnCancelarItem.TabIndex = 78222
        Me.btnCancelarItem.Text = "F7 - Abrir Caixa"
        Me.btnCancelarItem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnCancelarItem, "Clique neste Botão para iniciar seu Caixa")
        Me.btnCancelarItem.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Arial", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = My.Resources.Resources.atualizarVermelho32
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(566, 460)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(47, 43)
        Me.Button3.TabIndex = 78266
        Me.Button3.Tag = "R"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button3, "Trocar Imagem")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.TextBox1.ArrowPersonalized = False
        Me.TextBox1.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.TextBox1.BackColor = System.Drawing.Color.PaleGreen
        Me.TextBox1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 21.0!)
        Me.TextBox1.FontSize = CType(4, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.TextBox1.Location = New System.Drawing.Point(306, 613)
        Me.TextBox1.MaxLength = 888888
        Me.TextBox1.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.TextBox1.MEUDecimais = 2
        Me.TextBox1.MEUFocusColor = System.Drawing.Color.Gold
        Me.TextBox1.MEULostFocusColor = System.Drawing.Color.White
        Me.TextBox1.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.TextBox1.MEUPassaFoco = CType(1, Solar.Core.SimNao)
        Me.TextBox1.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.TextBox1.MEUTipodeCampo = CType(6, Solar.Core.SolarTextBox_.TipoCampo)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.PassaFoco = Nothing
        Me.TextBox1.Size = New System.Drawing.Size(308, 45)
        Me.TextBox1.SizeHeight = 25
        Me.TextBox1.TabIndex = 78267
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox1, "Informe o Valor para Sangria ou Suprimento.")
        Me.TextBox1.UF = Nothing
        Me.TextBox1.WaterMarkColor = System.Drawing.Color.Silver
        Me.TextBox1.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.TextBox1.WaterMarkText = "DIGITE AS LETRAS"
        '
        'txtCConta
        '
        Me.txtCConta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCConta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCConta.ArrowPersonalized = False
        Me.txtCConta.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtCConta.BackColor = System.Drawing.Color.Snow
        Me.txtCConta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCConta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCConta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCConta.Font = New System.Drawing.Font("Segoe UI", 13.0!)
        Me.txtCConta.FontSize = CType(4, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtCConta.Location = New System.Drawing.Point(594, 382)
        Me.txtCConta.MaxLength = 888888
        Me.txtCConta.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtCConta.MEUDecimais = 2
        Me.txtCConta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCConta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCConta.MEUObrigatorio = CType(0, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtCConta.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtCConta.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtCConta.MEUTipodeCampo = CType(4, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtCConta.Name = "txtCConta"
        Me.txtCConta.PassaFoco = Nothing
        Me.txtCConta.Size = New System.Drawing.Size(589, 31)
        Me.txtCConta.SizeHeight = 25
        Me.txtCConta.TabIndex = 78252
        Me.txtCConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCConta, "Conta Gerencial do pagamento ou recebimento." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apague o Conteúdo e pressione ENTER para abrir a ca" & _
        "ixa de PESQUISA.")
        Me.txtCConta.UF = Nothing
        Me.txtCConta.Visible = False
        Me.txtCConta.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCConta.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtCConta.WaterMarkText = "Conta Gerencial do Lançamento"
        '
        'txtAbrirCX
        '
        Me.txtAbrirCX.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAbrirCX.ArrowPersonalized = False
        Me.txtAbrirCX.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtAbrirCX.BackColor = System.Drawing.SystemColors.Window
        Me.txtAbrirCX.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAbrirCX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAbrirCX.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAbrirCX.Font = New System.Drawing.Font("Segoe UI", 40.0!)
        Me.txtAbrirCX.FontSize = CType(4, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtAbrirCX.Location = New System.Drawing.Point(53, 194)
        Me.txtAbrirCX.MaxLength = 888888
        Me.txtAbrirCX.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtAbrirCX.MEUDecimais = 2
        Me.txtAbrirCX.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAbrirCX.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAbrirCX.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtAbrirCX.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtAbrirCX.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtAbrirCX.MEUTipodeCampo = CType(5, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtAbrirCX.Name = "txtAbrirCX"
        Me.txtAbrirCX.PassaFoco = Me.btnCancelarItem
        Me.txtAbrirCX.Size = New System.Drawing.Size(514, 78)
        Me.txtAbrirCX.SizeHeight = 25
        Me.txtAbrirCX.TabIndex = 78220
        Me.txtAbrirCX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAbrirCX, "Digite o Valor de Abertura do Seu caixa e clique no botão abaixo para gravar.")
        Me.txtAbrirCX.UF = Nothing
        Me.txtAbrirCX.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtAbrirCX.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtAbrirCX.WaterMarkText = "Valor de Abertura"
        '
        'lblCodigoCaixa
        '
        Me.lblCodigoCaixa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCodigoCaixa.AutoSize = True
        Me.lblCodigoCaixa.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblCodigoCaixa.ForeColor = System.Drawing.Color.White
        Me.lblCodigoCaixa.Location = New System.Drawing.Point(136, 8)
        Me.lblCodigoCaixa.Name = "lblCodigoCaixa"
        Me.lblCodigoCaixa.Size = New System.Drawing.Size(100, 14)
        Me.lblCodigoCaixa.TabIndex = 78100
        Me.lblCodigoCaixa.Text = "Código do Caixa : 0"
        Me.ToolTip1.SetToolTip(Me.lblCodigoCaixa, "Clique aqui e informe o seu código de Caixa.")
        '
        'picCalc1
        '
        Me.picCalc1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCalc1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCalc1.Image = My.Resources.Resources.calculadora128Vermelho
        Me.picCalc1.Location = New System.Drawing.Point(257, 613)
        Me.picCalc1.Name = "picCalc1"
        Me.picCalc1.Size = New System.Drawing.Size(43, 45)
        Me.picCalc1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCalc1.TabIndex = 78276
        Me.picCalc1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCalc1, "Calculadora")
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Red
        Me.CheckBox1.Location = New System.Drawing.Point(12, 661)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(312, 17)
        Me.CheckBox1.TabIndex = 78277
        Me.CheckBox1.Text = "Não desejo mais ver essae MÓDULO no FUTURO."
        Me.ToolTip1.SetToolTip(Me.CheckBox1, resources.GetString("CheckBox1.ToolTip"))
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'lblNProd
        '
        Me.lblNProd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNProd.BackColor = System.Drawing.Color.LightGray
        Me.lblNProd.Font = New System.Drawing.Font("Segoe UI", 22.75!, System.Drawing.FontStyle.Bold)
        Me.lblNProd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblNProd.Location = New System.Drawing.Point(24, 134)
        Me.lblNProd.Name = "lblNProd"
        Me.lblNProd.Size = New System.Drawing.Size(589, 44)
        Me.lblNProd.TabIndex = 78221
        Me.lblNProd.Text = "Informar valor para Abertura do Caixa"
        Me.lblNProd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(20, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(339, 23)
        Me.Label2.TabIndex = 78223
        Me.Label2.Text = "Valor sugerido para abertura deste caixa."
        '
        'lblSaldo
        '
        Me.lblSaldo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSaldo.BackColor = System.Drawing.Color.LightGray
        Me.lblSaldo.Font = New System.Drawing.Font("Segoe UI", 22.75!, System.Drawing.FontStyle.Bold)
        Me.lblSaldo.ForeColor = System.Drawing.Color.Red
        Me.lblSaldo.Location = New System.Drawing.Point(24, 75)
        Me.lblSaldo.Name = "lblSaldo"
        Me.lblSaldo.Size = New System.Drawing.Size(367, 44)
        Me.lblSaldo.TabIndex = 78224
        Me.lblSaldo.Text = "0,00"
        Me.lblSaldo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.DimGray
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.75!, System.Drawing.FontStyle.Bold)
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Location = New System.Drawing.Point(594, 359)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(589, 20)
        Me.Label51.TabIndex = 78258
        Me.Label51.Text = "Conta Gerencial"
        Me.Label51.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(257, 460)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(303, 43)
        Me.Label3.TabIndex = 78268
        Me.Label3.Text = "Repita as Letras para Prosseguir."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(257, 506)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(357, 102)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 78265
        Me.PictureBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.LightGray
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(259, 278)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(354, 177)
        Me.Label4.TabIndex = 78264
        Me.Label4.Text = "Se deseja fazer a retirada por sangria, ou fazer uma entrada por suprimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "em um movimento" & _
        " existente." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clique no dia que deseja DIMINUIR ou AUMENTAR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e " & _
        "então aperte o botão Sangria ou Suprimento."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblCodigoCaixa)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 678)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(625, 28)
        Me.SolarPanel1.TabIndex = 78180
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(274, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(625, 42)
        Me.SolarBarraMenu.TabIndex = 78179
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(460, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Abrir Caixa"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(568, 9)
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
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco1
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78131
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
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78130
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.abrirCaixa128Branco
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'dtMov
        '
        Me.dtMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 23.25!)
        Me.dtMov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMov.Location = New System.Drawing.Point(397, 76)
        Me.dtMov.Name = "dtMov"
        Me.dtMov.Size = New System.Drawing.Size(216, 43)
        Me.dtMov.TabIndex = 78269
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(512, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 23)
        Me.Label5.TabIndex = 78270
        Me.Label5.Text = "Movimento"
        '
        'frmAbrirCaixa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(625, 706)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.picCalc1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtMov)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.txtCConta)
        Me.Controls.Add(Me.lblSaldo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCancelarItem)
        Me.Controls.Add(Me.lblNProd)
        Me.Controls.Add(Me.txtAbrirCX)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmAbrirCaixa"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abertura de Caixa"
        Me.TopMost = True
        CType(Me.picCalc1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtAbrirCX As Solar.Core.SolarTextBox_
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblNProd As System.Windows.Forms.Label
    Friend WithEvents lblCodigoCaixa As System.Windows.Forms.Label
    Friend WithEvents btnCancelarItem As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSaldo As System.Windows.Forms.Label
    Public WithEvents txtCConta As Solar.Core.SolarTextBox_
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TextBox1 As Solar.Core.SolarTextBox_
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtMov As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents picCalc1 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As CheckBox
End Class
