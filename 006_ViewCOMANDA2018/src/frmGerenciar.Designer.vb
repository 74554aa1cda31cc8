<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGerenciar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGerenciar))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.gridMesas = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.gridMesas, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(939, 42)
        Me.SolarBarraMenu.TabIndex = 78093
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(530, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Gerenciador de Comandas"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(882, 9)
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
        Me.NsControlButton1.Image = CType(resources.GetObject("NsControlButton1.Image"), System.Drawing.Image)
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78130
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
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
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 512)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(939, 28)
        Me.SolarPanel1.TabIndex = 78099
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(588, 7)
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(62, 28)
        Me.TabControl1.Location = New System.Drawing.Point(0, 42)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(939, 470)
        Me.TabControl1.TabIndex = 78100
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Controls.Add(Me.gridMesas)
        Me.TabPage1.Location = New System.Drawing.Point(4, 32)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(931, 434)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Relação de Mesas"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'gridMesas
        '
        Me.gridMesas.AllowUserToAddRows = False
        Me.gridMesas.AllowUserToDeleteRows = False
        Me.gridMesas.AllowUserToResizeRows = False
        Me.gridMesas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.gridMesas.BackgroundColor = System.Drawing.Color.White
        Me.gridMesas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridMesas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridMesas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridMesas.ColumnHeadersHeight = 31
        Me.gridMesas.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridMesas.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridMesas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMesas.EnableHeadersVisualStyles = False
        Me.gridMesas.GridColor = System.Drawing.Color.White
        Me.gridMesas.Location = New System.Drawing.Point(3, 3)
        Me.gridMesas.MultiSelect = False
        Me.gridMesas.Name = "gridMesas"
        Me.gridMesas.ReadOnly = True
        Me.gridMesas.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridMesas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridMesas.RowHeadersVisible = False
        Me.gridMesas.RowTemplate.Height = 44
        Me.gridMesas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridMesas.Size = New System.Drawing.Size(925, 428)
        Me.gridMesas.TabIndex = 78007
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 8
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.18182!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.18182!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.18182!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.45454!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(138, 44)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(453, 249)
        Me.TableLayoutPanel1.TabIndex = 78008
        '
        'frmGerenciar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(939, 540)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmGerenciar"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gerenciador de Comandas"
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.gridMesas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As Button
    Friend WithEvents NsControlButton1 As Button
    Public WithEvents PictureBox1 As PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As Label
    Private WithEvents lblVersao As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents gridMesas As DataGridView
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
End Class
