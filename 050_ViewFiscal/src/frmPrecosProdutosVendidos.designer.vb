<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrecosProdutosVendidos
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrecosProdutosVendidos))
        Me.SolarPanel1 = New Solar.Core.SolarPanel
        Me.lblUsuario = New System.Windows.Forms.Label
        Me.lblVersao = New System.Windows.Forms.Label
        Me.SolarBarraMenu = New Solar.Core.SolarPanel
        Me.SolarPanel2 = New Solar.Core.SolarPanel
        Me.NsControlButton2 = New System.Windows.Forms.Button
        Me.NsControlButton1 = New System.Windows.Forms.Button
        Me.NsLabel1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblCProd = New Solar.Core.SolarLabel
        Me.txtUltimos = New Solar.Core.SolarTextBox_
        Me.Label1 = New System.Windows.Forms.Label
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox
        Me.lstPreco = New System.Windows.Forms.ListBox
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox
        Me.lstVendas = New System.Windows.Forms.ListBox
        Me.lblRight = New System.Windows.Forms.Label
        Me.lblLeft = New System.Windows.Forms.Label
        Me.txtNProd = New Solar.Core.SolarTextBox_
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox1.SuspendLayout()
        Me.NsGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 259)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(936, 28)
        Me.SolarPanel1.TabIndex = 77950
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(626, 6)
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
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(936, 42)
        Me.SolarBarraMenu.TabIndex = 77949
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(877, 9)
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
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(592, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Outros Valores que poderão ser utilizados"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.UltimosPrecosProdutoVendidoBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'tm1
        '
        '
        'lblCProd
        '
        Me.lblCProd.AutoSize = True
        Me.lblCProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCProd.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.lblCProd.ForeColor = System.Drawing.Color.Red
        Me.lblCProd.Location = New System.Drawing.Point(1, 49)
        Me.lblCProd.Name = "lblCProd"
        Me.lblCProd.Size = New System.Drawing.Size(170, 19)
        Me.lblCProd.TabIndex = 77953
        Me.lblCProd.Text = "Código do Produto:00000"
        '
        'txtUltimos
        '
        Me.txtUltimos.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUltimos.ArrowPersonalized = False
        Me.txtUltimos.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.All
        Me.txtUltimos.BackColor = System.Drawing.SystemColors.Window
        Me.txtUltimos.BorderColor = System.Drawing.Color.Red
        Me.txtUltimos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUltimos.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUltimos.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtUltimos.Location = New System.Drawing.Point(858, 45)
        Me.txtUltimos.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.N_Permite_Letras
        Me.txtUltimos.MEUDecimais = 2
        Me.txtUltimos.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUltimos.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUltimos.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUltimos.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtUltimos.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtUltimos.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico_Positivo
        Me.txtUltimos.Name = "txtUltimos"
        Me.txtUltimos.PassaFoco = Nothing
        Me.txtUltimos.Size = New System.Drawing.Size(42, 25)
        Me.txtUltimos.SizeHeight = 25
        Me.txtUltimos.TabIndex = 77954
        Me.txtUltimos.Text = "10"
        Me.txtUltimos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtUltimos.UF = Nothing
        Me.txtUltimos.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtUltimos.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtUltimos.WaterMarkText = "Opcional"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(802, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 77955
        Me.Label1.Text = "Ultimos : "
        '
        'SolarUIButtonRodape2
        '
        Me.SolarUIButtonRodape2.AutoSize = True
        Me.SolarUIButtonRodape2.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape2.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape2.Image = My.Resources.Resources.atualizar16Preto
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(906, 45)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 77994
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.lstPreco)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(0, 73)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(345, 185)
        Me.NsGroupBox1.TabIndex = 77951
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Valores Disponíveis para o Produto"
        '
        'lstPreco
        '
        Me.lstPreco.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPreco.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstPreco.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPreco.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstPreco.FormattingEnabled = True
        Me.lstPreco.ItemHeight = 18
        Me.lstPreco.Location = New System.Drawing.Point(4, 18)
        Me.lstPreco.Name = "lstPreco"
        Me.lstPreco.Size = New System.Drawing.Size(336, 162)
        Me.lstPreco.TabIndex = 77956
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.lstVendas)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(350, 73)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(586, 185)
        Me.NsGroupBox2.TabIndex = 77952
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Ultimas Operações com o Produto"
        '
        'lstVendas
        '
        Me.lstVendas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstVendas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstVendas.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstVendas.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstVendas.FormattingEnabled = True
        Me.lstVendas.ItemHeight = 18
        Me.lstVendas.Location = New System.Drawing.Point(6, 18)
        Me.lstVendas.Name = "lstVendas"
        Me.lstVendas.Size = New System.Drawing.Size(576, 162)
        Me.lstVendas.TabIndex = 77957
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(932, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 217)
        Me.lblRight.TabIndex = 78176
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 217)
        Me.lblLeft.TabIndex = 78177
        '
        'txtNProd
        '
        Me.txtNProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNProd.ArrowPersonalized = False
        Me.txtNProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.All
        Me.txtNProd.BackColor = System.Drawing.SystemColors.Window
        Me.txtNProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtNProd.Location = New System.Drawing.Point(350, 45)
        Me.txtNProd.MaxLength = 888888
        Me.txtNProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txtNProd.MEUDecimais = 2
        Me.txtNProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNProd.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto_Geral
        Me.txtNProd.Name = "txtNProd"
        Me.txtNProd.PassaFoco = Nothing
        Me.txtNProd.Size = New System.Drawing.Size(202, 25)
        Me.txtNProd.SizeHeight = 25
        Me.txtNProd.TabIndex = 78178
        Me.txtNProd.UF = Nothing
        Me.txtNProd.Visible = False
        Me.txtNProd.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtNProd.WaterMarkText = "Filtrar por Cliente"
        '
        'frmPrecosProdutosVendidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(936, 287)
        Me.Controls.Add(Me.txtNProd)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.SolarUIButtonRodape2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtUltimos)
        Me.Controls.Add(Me.lblCProd)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPrecosProdutosVendidos"
        Me.Opacity = 0
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Valores Possíveis"
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents lblCProd As Solar.Core.SolarLabel
    Friend WithEvents lstPreco As System.Windows.Forms.ListBox
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents lstVendas As System.Windows.Forms.ListBox
    Friend WithEvents txtUltimos As Solar.Core.SolarTextBox_
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents SolarUIButtonRodape2 As Solar.Core.SolarUIButtonRodape
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Public WithEvents txtNProd As Solar.Core.SolarTextBox_
End Class
