<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCaptcha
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
        Me.captchaLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.captchaTextBox = New Solar.Core.SolarTextBox_()
        Me.enviarCaptchaButton = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.captchaPictureBox = New System.Windows.Forms.PictureBox()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        CType(Me.captchaPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'captchaLinkLabel
        '
        Me.captchaLinkLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.captchaLinkLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.captchaLinkLabel.Location = New System.Drawing.Point(3, 195)
        Me.captchaLinkLabel.Name = "captchaLinkLabel"
        Me.captchaLinkLabel.Size = New System.Drawing.Size(737, 30)
        Me.captchaLinkLabel.TabIndex = 77809
        Me.captchaLinkLabel.TabStop = True
        Me.captchaLinkLabel.Text = "Atualizar Imagem"
        Me.captchaLinkLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SolarLabel4
        '
        Me.SolarLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel4.Location = New System.Drawing.Point(313, 231)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(105, 19)
        Me.SolarLabel4.TabIndex = 77815
        Me.SolarLabel4.Text = "Repita as Letras"
        '
        'captchaTextBox
        '
        Me.captchaTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.captchaTextBox.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.captchaTextBox.ArrowPersonalized = False
        Me.captchaTextBox.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Simple
        Me.captchaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.captchaTextBox.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.captchaTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.captchaTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.captchaTextBox.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.captchaTextBox.Location = New System.Drawing.Point(317, 252)
        Me.captchaTextBox.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.captchaTextBox.MEUDecimais = 2
        Me.captchaTextBox.MEUFocusColor = System.Drawing.Color.Gold
        Me.captchaTextBox.MEULostFocusColor = System.Drawing.Color.White
        Me.captchaTextBox.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.captchaTextBox.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.captchaTextBox.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.captchaTextBox.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nenhum
        Me.captchaTextBox.Name = "captchaTextBox"
        Me.captchaTextBox.PassaFoco = Nothing
        Me.captchaTextBox.Size = New System.Drawing.Size(155, 25)
        Me.captchaTextBox.SizeHeight = 25
        Me.captchaTextBox.TabIndex = 77814
        Me.captchaTextBox.UF = Nothing
        Me.captchaTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.captchaTextBox.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativado
        Me.captchaTextBox.WaterMarkText = "Digite aqui"
        '
        'enviarCaptchaButton
        '
        Me.enviarCaptchaButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.enviarCaptchaButton.AutoSize = True
        Me.enviarCaptchaButton.BackColor = System.Drawing.Color.LightGray
        Me.enviarCaptchaButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.enviarCaptchaButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.enviarCaptchaButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.enviarCaptchaButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.enviarCaptchaButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enviarCaptchaButton.ForeColor = System.Drawing.Color.Black
        Me.enviarCaptchaButton.Location = New System.Drawing.Point(612, 252)
        Me.enviarCaptchaButton.Name = "enviarCaptchaButton"
        Me.enviarCaptchaButton.Size = New System.Drawing.Size(128, 53)
        Me.enviarCaptchaButton.TabIndex = 77816
        Me.enviarCaptchaButton.Text = "Consultar"
        Me.enviarCaptchaButton.UseVisualStyleBackColor = False
        '
        'SolarUIButtonRodape1
        '
        Me.SolarUIButtonRodape1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape1.AutoSize = True
        Me.SolarUIButtonRodape1.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape1.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(478, 252)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(128, 53)
        Me.SolarUIButtonRodape1.TabIndex = 77817
        Me.SolarUIButtonRodape1.Text = "Desistir"
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(745, 42)
        Me.SolarBarraMenu.TabIndex = 77947
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(432, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Dados em Consultas Online"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(688, 9)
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
        Me.NsControlButton2.Image = Global.Solar.My.Resources.Resources.minimize16Branco1
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78137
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
        Me.NsControlButton1.Image = Global.Solar.My.Resources.Resources.close16Branco1
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78136
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Solar.My.Resources.Resources.coletarDadosOnlineVerde
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 317)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(745, 28)
        Me.SolarPanel1.TabIndex = 77949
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
        'captchaPictureBox
        '
        Me.captchaPictureBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.captchaPictureBox.BackColor = System.Drawing.Color.White
        Me.captchaPictureBox.Image = Global.Solar.My.Resources.Resources.triste
        Me.captchaPictureBox.Location = New System.Drawing.Point(3, 48)
        Me.captchaPictureBox.Name = "captchaPictureBox"
        Me.captchaPictureBox.Size = New System.Drawing.Size(737, 144)
        Me.captchaPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.captchaPictureBox.TabIndex = 77808
        Me.captchaPictureBox.TabStop = False
        Me.captchaPictureBox.Tag = "nao"
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 275)
        Me.lblLeft.TabIndex = 78178
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(741, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 275)
        Me.lblRight.TabIndex = 78179
        '
        'FrmCaptcha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(745, 345)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.SolarUIButtonRodape1)
        Me.Controls.Add(Me.enviarCaptchaButton)
        Me.Controls.Add(Me.SolarLabel4)
        Me.Controls.Add(Me.captchaTextBox)
        Me.Controls.Add(Me.captchaLinkLabel)
        Me.Controls.Add(Me.captchaPictureBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmCaptcha"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        CType(Me.captchaPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents captchaPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents captchaLinkLabel As System.Windows.Forms.LinkLabel
    Private WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Private WithEvents enviarCaptchaButton As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarUIButtonRodape1 As Solar.Core.SolarUIButtonRodape
    Public WithEvents SolarBarraMenu As Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Core.SolarPanel
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Private WithEvents captchaTextBox As Solar.Core.SolarTextBox_
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
End Class
