<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDownloadFSist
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

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDownloadFSist))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SimpleButton3 = New Solar.Core.SolarUIButtonRodape()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.blCaracteres = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New System.Windows.Forms.Button()
        Me.txtCaminho = New Solar.Core.SolarTextBox_()
        Me.EditChave = New Solar.Core.SolarTextBox_()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SimpleButton2 = New System.Windows.Forms.Button()
        Me.EditCaptcha = New Solar.Core.SolarTextBox_()
        Me.Img1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NsGroupBox1.SuspendLayout()
        CType(Me.Img1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(342, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 24)
        Me.Label1.TabIndex = 77954
        Me.Label1.Text = "Digite a chave da NF-e"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(342, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(347, 24)
        Me.Label2.TabIndex = 78123
        Me.Label2.Text = "Caminho onde será Baixado o XML."
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.AutoSize = True
        Me.SimpleButton3.BackColor = System.Drawing.Color.LightGray
        Me.SimpleButton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SimpleButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SimpleButton3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SimpleButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SimpleButton3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton3.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Image = CType(resources.GetObject("SimpleButton3.Image"), System.Drawing.Image)
        Me.SimpleButton3.Location = New System.Drawing.Point(843, 112)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(24, 25)
        Me.SimpleButton3.TabIndex = 78124
        Me.ToolTip1.SetToolTip(Me.SimpleButton3, "Clique aqui para escolher um local Diferente para guardar o XML")
        Me.SimpleButton3.UseVisualStyleBackColor = False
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
        Me.ToolTip1.SetToolTip(Me.NsControlButton2, "Minimizar o Formulário")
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
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'tm1
        '
        '
        'blCaracteres
        '
        Me.blCaracteres.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.blCaracteres.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.blCaracteres.Location = New System.Drawing.Point(823, 48)
        Me.blCaracteres.Name = "blCaracteres"
        Me.blCaracteres.Size = New System.Drawing.Size(44, 24)
        Me.blCaracteres.TabIndex = 78125
        Me.blCaracteres.Text = "0"
        Me.blCaracteres.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.BackColor = System.Drawing.Color.Firebrick
        Me.SimpleButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.ForeColor = System.Drawing.Color.White
        Me.SimpleButton1.Image = My.Resources.Resources.downloadbranco32
        Me.SimpleButton1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SimpleButton1.Location = New System.Drawing.Point(725, 179)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(143, 59)
        Me.SimpleButton1.TabIndex = 78121
        Me.SimpleButton1.Text = "Clique aqui para Baixar"
        Me.SimpleButton1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SimpleButton1.UseVisualStyleBackColor = False
        '
        'txtCaminho
        '
        Me.txtCaminho.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCaminho.ArrowPersonalized = False
        Me.txtCaminho.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Custom
        Me.txtCaminho.BackColor = System.Drawing.SystemColors.Window
        Me.txtCaminho.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCaminho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCaminho.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCaminho.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Default
        Me.txtCaminho.Location = New System.Drawing.Point(346, 139)
        Me.txtCaminho.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCaminho.MEUDecimais = 2
        Me.txtCaminho.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCaminho.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCaminho.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCaminho.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCaminho.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCaminho.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Diretorio
        Me.txtCaminho.Name = "txtCaminho"
        Me.txtCaminho.PassaFoco = Nothing
        Me.txtCaminho.Size = New System.Drawing.Size(522, 25)
        Me.txtCaminho.SizeHeight = 25
        Me.txtCaminho.TabIndex = 78122
        Me.txtCaminho.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCaminho.UF = Nothing
        Me.txtCaminho.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCaminho.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Always
        Me.txtCaminho.WaterMarkText = "Local onde o XML será baixado"
        '
        'EditChave
        '
        Me.EditChave.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.EditChave.ArrowPersonalized = False
        Me.EditChave.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Custom
        Me.EditChave.BackColor = System.Drawing.SystemColors.Window
        Me.EditChave.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.EditChave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EditChave.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.EditChave.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.EditChave.Location = New System.Drawing.Point(346, 75)
        Me.EditChave.MaxLength = 44
        Me.EditChave.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.EditChave.MEUDecimais = 2
        Me.EditChave.MEUFocusColor = System.Drawing.Color.Gold
        Me.EditChave.MEULostFocusColor = System.Drawing.Color.White
        Me.EditChave.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.EditChave.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.EditChave.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.EditChave.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Float_14
        Me.EditChave.Name = "EditChave"
        Me.EditChave.PassaFoco = Nothing
        Me.EditChave.Size = New System.Drawing.Size(522, 34)
        Me.EditChave.SizeHeight = 25
        Me.EditChave.TabIndex = 77953
        Me.EditChave.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.EditChave.UF = Nothing
        Me.EditChave.WaterMarkColor = System.Drawing.Color.Silver
        Me.EditChave.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Always
        Me.EditChave.WaterMarkText = "Digite uma chave de Nf-e com 44 Caracteres."
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.SimpleButton2)
        Me.NsGroupBox1.Controls.Add(Me.EditCaptcha)
        Me.NsGroupBox1.Controls.Add(Me.Img1)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(0, 48)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(336, 190)
        Me.NsGroupBox1.TabIndex = 77952
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Repita os Caracteres - Digite no campo abaixo os caracteres conforme a Imagem"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.BackColor = System.Drawing.Color.SteelBlue
        Me.SimpleButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.ForeColor = System.Drawing.Color.White
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SimpleButton2.Location = New System.Drawing.Point(205, 150)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(124, 34)
        Me.SimpleButton2.TabIndex = 78119
        Me.SimpleButton2.Text = "Atualizar"
        Me.SimpleButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SimpleButton2.UseVisualStyleBackColor = False
        '
        'EditCaptcha
        '
        Me.EditCaptcha.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EditCaptcha.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.EditCaptcha.ArrowPersonalized = False
        Me.EditCaptcha.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Custom
        Me.EditCaptcha.BackColor = System.Drawing.SystemColors.Window
        Me.EditCaptcha.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.EditCaptcha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EditCaptcha.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.EditCaptcha.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.EditCaptcha.Location = New System.Drawing.Point(7, 150)
        Me.EditCaptcha.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.EditCaptcha.MEUDecimais = 2
        Me.EditCaptcha.MEUFocusColor = System.Drawing.Color.Gold
        Me.EditCaptcha.MEULostFocusColor = System.Drawing.Color.White
        Me.EditCaptcha.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.EditCaptcha.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.EditCaptcha.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.EditCaptcha.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Diretorio
        Me.EditCaptcha.Name = "EditCaptcha"
        Me.EditCaptcha.PassaFoco = Nothing
        Me.EditCaptcha.Size = New System.Drawing.Size(192, 34)
        Me.EditCaptcha.SizeHeight = 25
        Me.EditCaptcha.TabIndex = 1
        Me.EditCaptcha.UF = Nothing
        Me.EditCaptcha.WaterMarkColor = System.Drawing.Color.Silver
        Me.EditCaptcha.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Always
        Me.EditCaptcha.WaterMarkText = "Repita os Caracteres"
        '
        'Img1
        '
        Me.Img1.Location = New System.Drawing.Point(7, 39)
        Me.Img1.Name = "Img1"
        Me.Img1.Size = New System.Drawing.Size(322, 107)
        Me.Img1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Img1.TabIndex = 0
        Me.Img1.TabStop = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 244)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(880, 28)
        Me.SolarPanel1.TabIndex = 77951
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(529, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(880, 42)
        Me.SolarBarraMenu.TabIndex = 77950
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(464, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Download NF-e Sem Certificado"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(823, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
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
        'frmDownloadFSist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(880, 272)
        Me.Controls.Add(Me.blCaracteres)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCaminho)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.EditChave)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDownloadFSist"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download NFe sem Certificado"
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        CType(Me.Img1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EditCaptcha As Solar.Core.SolarTextBox_
    Friend WithEvents Img1 As System.Windows.Forms.PictureBox
    Friend WithEvents SimpleButton2 As System.Windows.Forms.Button
    Friend WithEvents EditChave As Solar.Core.SolarTextBox_
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As System.Windows.Forms.Button
    Friend WithEvents txtCaminho As Solar.Core.SolarTextBox_
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents SimpleButton3 As Solar.Core.SolarUIButtonRodape
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents blCaracteres As System.Windows.Forms.Label
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
End Class
