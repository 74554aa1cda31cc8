<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmObservacao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmObservacao))
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkPular = New System.Windows.Forms.CheckBox()
        Me.txtObsDiversas = New Solar.Core.SolarTextBox_()
        Me.txtDeolhoNoImposto = New Solar.Core.SolarTextBox_()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtObsCoi = New Solar.Core.SolarTextBox_()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(696, 42)
        Me.SolarBarraMenu.TabIndex = 77947
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(404, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Observações do Documento"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(639, 9)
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
        Me.NsControlButton2.Image = My.Resources.minimize16Branco1
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78131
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
        Me.NsControlButton1.Image = My.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78130
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.observacaoBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'chkPular
        '
        Me.chkPular.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPular.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.chkPular.ForeColor = System.Drawing.Color.Red
        Me.chkPular.Location = New System.Drawing.Point(12, 364)
        Me.chkPular.Name = "chkPular"
        Me.chkPular.Size = New System.Drawing.Size(333, 23)
        Me.chkPular.TabIndex = 78177
        Me.chkPular.Tag = "processar"
        Me.chkPular.Text = "Marque para escrever a SUA OBSERVAÇÃO do seu JEITO."
        Me.ToolTip1.SetToolTip(Me.chkPular, "Arraste e controle se deseja ou não que os Campos Acima devem ou não aceitar car" & _
        "acteres especiais.")
        '
        'txtObsDiversas
        '
        Me.txtObsDiversas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObsDiversas.ArrowPersonalized = False
        Me.txtObsDiversas.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtObsDiversas.BackColor = System.Drawing.SystemColors.Window
        Me.txtObsDiversas.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtObsDiversas.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObsDiversas.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObsDiversas.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObsDiversas.Location = New System.Drawing.Point(12, 173)
        Me.txtObsDiversas.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtObsDiversas.MEUDecimais = 2
        Me.txtObsDiversas.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObsDiversas.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObsDiversas.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObsDiversas.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObsDiversas.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObsDiversas.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.processar
        Me.txtObsDiversas.Multiline = True
        Me.txtObsDiversas.Name = "txtObsDiversas"
        Me.txtObsDiversas.PassaFoco = Nothing
        Me.txtObsDiversas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObsDiversas.Size = New System.Drawing.Size(672, 108)
        Me.txtObsDiversas.SizeHeight = 25
        Me.txtObsDiversas.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtObsDiversas, resources.GetString("txtObsDiversas.ToolTip"))
        Me.txtObsDiversas.UF = Nothing
        Me.txtObsDiversas.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtObsDiversas.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.None
        Me.txtObsDiversas.WaterMarkText = "Opcional"
        '
        'txtDeolhoNoImposto
        '
        Me.txtDeolhoNoImposto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDeolhoNoImposto.ArrowPersonalized = False
        Me.txtDeolhoNoImposto.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtDeolhoNoImposto.BackColor = System.Drawing.SystemColors.Window
        Me.txtDeolhoNoImposto.BorderColor = System.Drawing.Color.DarkOrange
        Me.txtDeolhoNoImposto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDeolhoNoImposto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDeolhoNoImposto.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDeolhoNoImposto.Location = New System.Drawing.Point(12, 307)
        Me.txtDeolhoNoImposto.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtDeolhoNoImposto.MEUDecimais = 2
        Me.txtDeolhoNoImposto.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDeolhoNoImposto.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDeolhoNoImposto.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtDeolhoNoImposto.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDeolhoNoImposto.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDeolhoNoImposto.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.processar
        Me.txtDeolhoNoImposto.Multiline = True
        Me.txtDeolhoNoImposto.Name = "txtDeolhoNoImposto"
        Me.txtDeolhoNoImposto.PassaFoco = Me.btnGravar
        Me.txtDeolhoNoImposto.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDeolhoNoImposto.Size = New System.Drawing.Size(672, 43)
        Me.txtDeolhoNoImposto.SizeHeight = 25
        Me.txtDeolhoNoImposto.TabIndex = 2
        Me.txtDeolhoNoImposto.UF = Nothing
        Me.txtDeolhoNoImposto.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDeolhoNoImposto.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.None
        Me.txtDeolhoNoImposto.WaterMarkText = "Opcional"
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.AutoSize = True
        Me.btnGravar.BackColor = System.Drawing.Color.LightGray
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnGravar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.Black
        Me.btnGravar.Location = New System.Drawing.Point(564, 356)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(120, 30)
        Me.btnGravar.TabIndex = 3
        Me.btnGravar.Text = "&Gravar"
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 393)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(696, 28)
        Me.SolarPanel1.TabIndex = 77948
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(345, 7)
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
        'tm1
        '
        '
        'txtObsCoi
        '
        Me.txtObsCoi.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObsCoi.ArrowPersonalized = False
        Me.txtObsCoi.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtObsCoi.BackColor = System.Drawing.SystemColors.Window
        Me.txtObsCoi.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtObsCoi.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObsCoi.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObsCoi.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObsCoi.Location = New System.Drawing.Point(12, 80)
        Me.txtObsCoi.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtObsCoi.MEUDecimais = 2
        Me.txtObsCoi.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObsCoi.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObsCoi.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObsCoi.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtObsCoi.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObsCoi.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.processar
        Me.txtObsCoi.Multiline = True
        Me.txtObsCoi.Name = "txtObsCoi"
        Me.txtObsCoi.PassaFoco = Me.txtObsDiversas
        Me.txtObsCoi.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObsCoi.Size = New System.Drawing.Size(672, 69)
        Me.txtObsCoi.SizeHeight = 25
        Me.txtObsCoi.TabIndex = 0
        Me.txtObsCoi.UF = Nothing
        Me.txtObsCoi.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtObsCoi.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.None
        Me.txtObsCoi.WaterMarkText = "Opcional"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label10.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label10.Location = New System.Drawing.Point(8, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(485, 19)
        Me.Label10.TabIndex = 78015
        Me.Label10.Text = "Observações da Operação Interna / Situação Tributária / De Interesse do Fisco"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Teal
        Me.Label1.Location = New System.Drawing.Point(8, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(554, 19)
        Me.Label1.TabIndex = 78017
        Me.Label1.Text = "Observações Diversas    (TECLAS > CTRL + ENTER PARA PULAR PARA LINHA DE BAIXO. )"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(8, 285)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 19)
        Me.Label2.TabIndex = 78018
        Me.Label2.Text = "De olho no Imposto"
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(692, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 351)
        Me.lblRight.TabIndex = 78178
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 351)
        Me.lblLeft.TabIndex = 78179
        '
        'frmObservacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(696, 421)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.chkPular)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.txtDeolhoNoImposto)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtObsDiversas)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtObsCoi)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmObservacao"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Observações"
        Me.TopMost = True
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents btnGravar As System.Windows.Forms.Button
    Public WithEvents txtObsCoi As Solar.Core.SolarTextBox_
    Public WithEvents txtObsDiversas As Solar.Core.SolarTextBox_
    Public WithEvents txtDeolhoNoImposto As Solar.Core.SolarTextBox_
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Public WithEvents chkPular As System.Windows.Forms.CheckBox
End Class
