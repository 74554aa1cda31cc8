<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColetarChave
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmColetarChave))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblAviso = New Solar.Core.SolarLabel()
        Me.MetroLabel1 = New Solar.Core.SolarLabel()
        Me.btnColetarChave = New Solar.Core.SolarUIButtonRodape()
        Me.btnRegistrarDesco = New Solar.Core.SolarUIButtonRodape()
        Me.txtNovaChave = New Solar.Core.SolarTextBox_()
        Me.metroLabel2 = New Solar.Core.SolarLabel()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.pnControl = New Solar.Core.SolarPanel()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bkgInternetSOLAR = New System.ComponentModel.BackgroundWorker()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picLogoTela = New System.Windows.Forms.PictureBox()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.SolarBarraMenu.SuspendLayout()
        Me.pnControl.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogoTela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(0, 379)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(710, 4)
        Me.Label1.TabIndex = 78179
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 337)
        Me.lblLeft.TabIndex = 78180
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(706, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 337)
        Me.lblRight.TabIndex = 78181
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'lblAviso
        '
        Me.lblAviso.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblAviso.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblAviso.ForeColor = System.Drawing.Color.Red
        Me.lblAviso.Location = New System.Drawing.Point(10, 113)
        Me.lblAviso.Name = "lblAviso"
        Me.lblAviso.Size = New System.Drawing.Size(690, 131)
        Me.lblAviso.TabIndex = 33
        Me.lblAviso.Text = resources.GetString("lblAviso.Text")
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.MetroLabel1.Location = New System.Drawing.Point(580, 44)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(123, 38)
        Me.MetroLabel1.TabIndex = 32
        Me.MetroLabel1.Text = "(65)    5555-0100 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(65) 9 5555-0101"
        '
        'btnColetarChave
        '
        Me.btnColetarChave.AutoSize = True
        Me.btnColetarChave.BackColor = System.Drawing.Color.Green
        Me.btnColetarChave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnColetarChave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnColetarChave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnColetarChave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColetarChave.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold)
        Me.btnColetarChave.ForeColor = System.Drawing.Color.White
        Me.btnColetarChave.Location = New System.Drawing.Point(0, 194)
        Me.btnColetarChave.Name = "btnColetarChave"
        Me.btnColetarChave.Size = New System.Drawing.Size(710, 132)
        Me.btnColetarChave.TabIndex = 27
        Me.btnColetarChave.Text = "&CLIQUE AQUI PARA " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "COLETAR UMA CHAVE DE REGISTRO ONLINE"
        Me.btnColetarChave.UseVisualStyleBackColor = False
        '
        'btnRegistrarDesco
        '
        Me.btnRegistrarDesco.AutoSize = True
        Me.btnRegistrarDesco.BackColor = System.Drawing.Color.Red
        Me.btnRegistrarDesco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRegistrarDesco.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnRegistrarDesco.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnRegistrarDesco.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegistrarDesco.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegistrarDesco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnRegistrarDesco.Location = New System.Drawing.Point(250, 247)
        Me.btnRegistrarDesco.Name = "btnRegistrarDesco"
        Me.btnRegistrarDesco.Size = New System.Drawing.Size(710, 132)
        Me.btnRegistrarDesco.TabIndex = 29
        Me.btnRegistrarDesco.Text = "&Clique aqui SE TIVER uma Chave " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de Registro em MÃOS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
    "e for Registrar Desconectado"
        Me.btnRegistrarDesco.UseVisualStyleBackColor = False
        Me.btnRegistrarDesco.Visible = False
        '
        'txtNovaChave
        '
        Me.txtNovaChave.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNovaChave.ArrowPersonalized = False
        Me.txtNovaChave.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtNovaChave.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNovaChave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNovaChave.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNovaChave.Enabled = False
        Me.txtNovaChave.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNovaChave.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Standard
        Me.txtNovaChave.Location = New System.Drawing.Point(6, 85)
        Me.txtNovaChave.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNovaChave.MEUDecimais = 2
        Me.txtNovaChave.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNovaChave.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNovaChave.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNovaChave.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNovaChave.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNovaChave.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Receber
        Me.txtNovaChave.Name = "txtNovaChave"
        Me.txtNovaChave.PassaFoco = Nothing
        Me.txtNovaChave.Size = New System.Drawing.Size(697, 25)
        Me.txtNovaChave.SizeHeight = 25
        Me.txtNovaChave.TabIndex = 28
        Me.txtNovaChave.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNovaChave.UF = Nothing
        Me.txtNovaChave.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNovaChave.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.WorksOnEmpty
        Me.txtNovaChave.WaterMarkText = "STATUS DA COLETA DA CHAVE DE REGISTRO"
        '
        'metroLabel2
        '
        Me.metroLabel2.AutoSize = True
        Me.metroLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.metroLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.metroLabel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.metroLabel2.Location = New System.Drawing.Point(3, 44)
        Me.metroLabel2.Name = "metroLabel2"
        Me.metroLabel2.Size = New System.Drawing.Size(472, 38)
        Me.metroLabel2.TabIndex = 30
        Me.metroLabel2.Text = " " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "POR FAVOR CLIQUE NO BOTÃO VERDE SE TIVER CONECTADO A INTERNET" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarBarraMenu.Controls.Add(Me.lblRotulo)
        Me.SolarBarraMenu.Controls.Add(Me.picLogoTela)
        Me.SolarBarraMenu.Controls.Add(Me.pnControl)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(710, 42)
        Me.SolarBarraMenu.TabIndex = 18
        '
        'lblRotulo
        '
        Me.lblRotulo.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Location = New System.Drawing.Point(68, -1)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(197, 35)
        Me.lblRotulo.TabIndex = 20
        Me.lblRotulo.Text = "Registrar Sistema"
        Me.lblRotulo.UseWaitCursor = True
        '
        'pnControl
        '
        Me.pnControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnControl.BackColor = System.Drawing.Color.Transparent
        Me.pnControl.Controls.Add(Me.NsControlButton2)
        Me.pnControl.Controls.Add(Me.NsControlButton1)
        Me.pnControl.Location = New System.Drawing.Point(646, 10)
        Me.pnControl.Name = "pnControl"
        Me.pnControl.Size = New System.Drawing.Size(50, 24)
        Me.pnControl.TabIndex = 0
        '
        'SolarUIButtonRodape1
        '
        Me.SolarUIButtonRodape1.AutoSize = True
        Me.SolarUIButtonRodape1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SolarUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(2, 327)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(710, 52)
        Me.SolarUIButtonRodape1.TabIndex = 78182
        Me.SolarUIButtonRodape1.Text = "Gerar chave provisória (Servidor OffLine)"
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape1, "Só use este recurso em caso de nossos servidores estarem Offline")
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'bkgInternetSOLAR
        '
        Me.bkgInternetSOLAR.WorkerReportsProgress = True
        Me.bkgInternetSOLAR.WorkerSupportsCancellation = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PictureBox1.Image = My.Resources.Resources.call_contact
        Me.PictureBox1.Location = New System.Drawing.Point(536, 48)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(38, 34)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'picLogoTela
        '
        Me.picLogoTela.Image = My.Resources.Resources.registro2561
        Me.picLogoTela.Location = New System.Drawing.Point(7, 4)
        Me.picLogoTela.Name = "picLogoTela"
        Me.picLogoTela.Size = New System.Drawing.Size(36, 33)
        Me.picLogoTela.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogoTela.TabIndex = 16
        Me.picLogoTela.TabStop = False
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
        Me.NsControlButton2.TabIndex = 78139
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
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco1
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78138
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'frmColetarChave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(710, 383)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MetroLabel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnColetarChave)
        Me.Controls.Add(Me.txtNovaChave)
        Me.Controls.Add(Me.metroLabel2)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.SolarUIButtonRodape1)
        Me.Controls.Add(Me.lblAviso)
        Me.Controls.Add(Me.btnRegistrarDesco)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmColetarChave"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Coletar Chave de Registro"
        Me.TopMost = True
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.pnControl.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogoTela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents lblRotulo As System.Windows.Forms.Label
    Public WithEvents picLogoTela As System.Windows.Forms.PictureBox
    Friend WithEvents pnControl As Solar.Core.SolarPanel
    Private WithEvents MetroLabel1 As Solar.Core.SolarLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents btnColetarChave As Solar.Core.SolarUIButtonRodape
    Private WithEvents btnRegistrarDesco As Solar.Core.SolarUIButtonRodape
    Private WithEvents txtNovaChave As Solar.Core.SolarTextBox_
    Private WithEvents metroLabel2 As Solar.Core.SolarLabel
    Friend WithEvents lblAviso As Solar.Core.SolarLabel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Private WithEvents SolarUIButtonRodape1 As Solar.Core.SolarUIButtonRodape
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bkgInternetSOLAR As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
