<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmParametrosRpt
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametrosRpt))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkIgnorarFi = New System.Windows.Forms.CheckBox()
        Me.chkIgnorar = New System.Windows.Forms.CheckBox()
        Me.NsGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.optCresc = New System.Windows.Forms.RadioButton()
        Me.optDescres = New System.Windows.Forms.RadioButton()
        Me.optRef = New System.Windows.Forms.RadioButton()
        Me.optNProd = New System.Windows.Forms.RadioButton()
        Me.optCProd = New System.Windows.Forms.RadioButton()
        Me.btnDesistir = New Solar.Core.SolarUIButton()
        Me.btnImprimir = New Solar.Core.SolarUIButton()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkMovFISCAL = New System.Windows.Forms.CheckBox()
        Me.chkMovFISICO = New System.Windows.Forms.CheckBox()
        Me.NsGroupBox4 = New System.Windows.Forms.GroupBox()
        Me.optVerS = New System.Windows.Forms.RadioButton()
        Me.optVerN = New System.Windows.Forms.RadioButton()
        Me.ckhEstoque = New System.Windows.Forms.CheckBox()
        Me.chkFiscal = New System.Windows.Forms.CheckBox()
        Me.chkFisico = New System.Windows.Forms.CheckBox()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.dtIni = New Solar.Core.SolarDataPicker_()
        Me.chkNHabil = New System.Windows.Forms.CheckBox()
        Me.chkSemValor = New System.Windows.Forms.CheckBox()
        Me.chkConv = New System.Windows.Forms.CheckBox()
        Me.chkTransf = New System.Windows.Forms.CheckBox()
        Me.chkDiverso = New System.Windows.Forms.CheckBox()
        Me.chkDevol = New System.Windows.Forms.CheckBox()
        Me.chkInvent = New System.Windows.Forms.CheckBox()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.txtCprod = New Solar.Core.SolarTextBox_()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.txtCSec = New Solar.Core.SolarTextBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.txtCSub = New Solar.Core.SolarTextBox_()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.txtCgru = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.NsGroupBox3.SuspendLayout
        Me.SolarPanel3.SuspendLayout
        Me.NsGroupBox1.SuspendLayout
        Me.NsGroupBox4.SuspendLayout
        Me.NsGroupBox2.SuspendLayout
        Me.SolarPanel1.SuspendLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SolarPanel2.SuspendLayout
        Me.SolarBarraMenu.SuspendLayout
        Me.SuspendLayout
        '
        'Timer1
        '
        '
        'chkIgnorarFi
        '
        Me.chkIgnorarFi.Checked = true
        Me.chkIgnorarFi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnorarFi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkIgnorarFi.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.chkIgnorarFi.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkIgnorarFi.Location = New System.Drawing.Point(701, 287)
        Me.chkIgnorarFi.Name = "chkIgnorarFi"
        Me.chkIgnorarFi.Size = New System.Drawing.Size(73, 20)
        Me.chkIgnorarFi.TabIndex = 29
        Me.chkIgnorarFi.Text = "Ignorar"
        Me.ToolTip1.SetToolTip(Me.chkIgnorarFi, "Neste caso estará afirmando que NÃO QUER que o sistema"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"considere a questão MOVIMENTAR ESTOQUE , FÍSICO "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"trazendo como" &
        " resultado Todos independente destes parâmetros")
        '
        'chkIgnorar
        '
        Me.chkIgnorar.Checked = true
        Me.chkIgnorar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnorar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkIgnorar.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.chkIgnorar.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkIgnorar.Location = New System.Drawing.Point(701, 304)
        Me.chkIgnorar.Name = "chkIgnorar"
        Me.chkIgnorar.Size = New System.Drawing.Size(73, 20)
        Me.chkIgnorar.TabIndex = 28
        Me.chkIgnorar.Text = "Ignorar"
        Me.ToolTip1.SetToolTip(Me.chkIgnorar, "Neste caso estará afirmando que NÃO QUER que o sistema"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"considere a questão MOVIMENTAR ESTOQUE , FISCAL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"traze" &
        "ndo como resultado Todos independente destes parâmetros")
        '
        'NsGroupBox3
        '
        Me.NsGroupBox3.Controls.Add(Me.SolarPanel3)
        Me.NsGroupBox3.Controls.Add(Me.optRef)
        Me.NsGroupBox3.Controls.Add(Me.optNProd)
        Me.NsGroupBox3.Controls.Add(Me.optCProd)
        Me.NsGroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.NsGroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox3.Location = New System.Drawing.Point(0, 404)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(525, 57)
        Me.NsGroupBox3.TabIndex = 78080
        Me.NsGroupBox3.TabStop = false
        Me.NsGroupBox3.Text = "Imprimir na Seguinte Ordem "
        '
        'SolarPanel3
        '
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.Controls.Add(Me.optCresc)
        Me.SolarPanel3.Controls.Add(Me.optDescres)
        Me.SolarPanel3.Location = New System.Drawing.Point(396, 9)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(126, 48)
        Me.SolarPanel3.TabIndex = 3
        '
        'optCresc
        '
        Me.optCresc.Checked = true
        Me.optCresc.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.optCresc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCresc.Location = New System.Drawing.Point(16, 23)
        Me.optCresc.Name = "optCresc"
        Me.optCresc.Size = New System.Drawing.Size(107, 16)
        Me.optCresc.TabIndex = 4
        Me.optCresc.TabStop = true
        Me.optCresc.Text = "Crescente"
        '
        'optDescres
        '
        Me.optDescres.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.optDescres.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDescres.Location = New System.Drawing.Point(16, 5)
        Me.optDescres.Name = "optDescres"
        Me.optDescres.Size = New System.Drawing.Size(107, 16)
        Me.optDescres.TabIndex = 3
        Me.optDescres.Text = "Decrescente "
        '
        'optRef
        '
        Me.optRef.Checked = true
        Me.optRef.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.optRef.ForeColor = System.Drawing.Color.SteelBlue
        Me.optRef.Location = New System.Drawing.Point(265, 30)
        Me.optRef.Name = "optRef"
        Me.optRef.Size = New System.Drawing.Size(88, 21)
        Me.optRef.TabIndex = 2
        Me.optRef.TabStop = true
        Me.optRef.Text = "Referência"
        '
        'optNProd
        '
        Me.optNProd.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.optNProd.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNProd.Location = New System.Drawing.Point(183, 30)
        Me.optNProd.Name = "optNProd"
        Me.optNProd.Size = New System.Drawing.Size(88, 21)
        Me.optNProd.TabIndex = 1
        Me.optNProd.Text = "Descrição"
        '
        'optCProd
        '
        Me.optCProd.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.optCProd.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCProd.Location = New System.Drawing.Point(111, 30)
        Me.optCProd.Name = "optCProd"
        Me.optCProd.Size = New System.Drawing.Size(67, 21)
        Me.optCProd.TabIndex = 0
        Me.optCProd.Text = "Código"
        '
        'btnDesistir
        '
        Me.btnDesistir.BackColor = System.Drawing.Color.SteelBlue
        Me.btnDesistir.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218,Byte),Integer), CType(CType(82,Byte),Integer), CType(CType(44,Byte),Integer))
        Me.btnDesistir.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(122,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.btnDesistir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDesistir.FlatAppearance.BorderSize = 0
        Me.btnDesistir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218,Byte),Integer), CType(CType(82,Byte),Integer), CType(CType(44,Byte),Integer))
        Me.btnDesistir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(122,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.btnDesistir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesistir.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnDesistir.ForeColor = System.Drawing.Color.White
        Me.btnDesistir.Image = Global.RPT.Compras.Comparativo.LANNOTIA.My.Resources.Resources.sair32branco
        Me.btnDesistir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDesistir.Location = New System.Drawing.Point(549, 413)
        Me.btnDesistir.Name = "btnDesistir"
        Me.btnDesistir.Size = New System.Drawing.Size(119, 48)
        Me.btnDesistir.TabIndex = 78079
        Me.btnDesistir.Text = "Desistir"
        Me.btnDesistir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnDesistir.UseVisualStyleBackColor = false
        '
        'btnImprimir
        '
        Me.btnImprimir.BackColor = System.Drawing.Color.SteelBlue
        Me.btnImprimir.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218,Byte),Integer), CType(CType(82,Byte),Integer), CType(CType(44,Byte),Integer))
        Me.btnImprimir.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(122,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.FlatAppearance.BorderSize = 0
        Me.btnImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218,Byte),Integer), CType(CType(82,Byte),Integer), CType(CType(44,Byte),Integer))
        Me.btnImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(122,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.White
        Me.btnImprimir.Image = Global.RPT.Compras.Comparativo.LANNOTIA.My.Resources.Resources.okBranco32
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(671, 413)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(119, 48)
        Me.btnImprimir.TabIndex = 78078
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnImprimir.UseVisualStyleBackColor = false
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox1.Controls.Add(Me.chkIgnorarFi)
        Me.NsGroupBox1.Controls.Add(Me.chkIgnorar)
        Me.NsGroupBox1.Controls.Add(Me.Label2)
        Me.NsGroupBox1.Controls.Add(Me.chkMovFISCAL)
        Me.NsGroupBox1.Controls.Add(Me.chkMovFISICO)
        Me.NsGroupBox1.Controls.Add(Me.NsGroupBox4)
        Me.NsGroupBox1.Controls.Add(Me.ckhEstoque)
        Me.NsGroupBox1.Controls.Add(Me.chkFiscal)
        Me.NsGroupBox1.Controls.Add(Me.chkFisico)
        Me.NsGroupBox1.Controls.Add(Me.NsGroupBox2)
        Me.NsGroupBox1.Controls.Add(Me.chkNHabil)
        Me.NsGroupBox1.Controls.Add(Me.chkSemValor)
        Me.NsGroupBox1.Controls.Add(Me.chkConv)
        Me.NsGroupBox1.Controls.Add(Me.chkTransf)
        Me.NsGroupBox1.Controls.Add(Me.chkDiverso)
        Me.NsGroupBox1.Controls.Add(Me.chkDevol)
        Me.NsGroupBox1.Controls.Add(Me.chkInvent)
        Me.NsGroupBox1.Controls.Add(Me.SolarSeparator1)
        Me.NsGroupBox1.Controls.Add(Me.txtCprod)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel6)
        Me.NsGroupBox1.Controls.Add(Me.txtCSec)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel3)
        Me.NsGroupBox1.Controls.Add(Me.txtCSub)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel2)
        Me.NsGroupBox1.Controls.Add(Me.txtCgru)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel1)
        Me.NsGroupBox1.Controls.Add(Me.Label1)
        Me.NsGroupBox1.Controls.Add(Me.ShapeContainer1)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(0, 43)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(802, 332)
        Me.NsGroupBox1.TabIndex = 77955
        Me.NsGroupBox1.TabStop = false
        Me.NsGroupBox1.Text = "Opções do Relatório"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(538, 259)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(209, 18)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Incluir na Pesquisa apenas"
        '
        'chkMovFISCAL
        '
        Me.chkMovFISCAL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMovFISCAL.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.chkMovFISCAL.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkMovFISCAL.Location = New System.Drawing.Point(535, 304)
        Me.chkMovFISCAL.Name = "chkMovFISCAL"
        Me.chkMovFISCAL.Size = New System.Drawing.Size(160, 20)
        Me.chkMovFISCAL.TabIndex = 26
        Me.chkMovFISCAL.Text = "Que Mov.  Estoque Fiscal"
        '
        'chkMovFISICO
        '
        Me.chkMovFISICO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMovFISICO.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.chkMovFISICO.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkMovFISICO.Location = New System.Drawing.Point(535, 287)
        Me.chkMovFISICO.Name = "chkMovFISICO"
        Me.chkMovFISICO.Size = New System.Drawing.Size(160, 20)
        Me.chkMovFISICO.TabIndex = 25
        Me.chkMovFISICO.Text = "Que Mov.  Estoque Físico"
        '
        'NsGroupBox4
        '
        Me.NsGroupBox4.Controls.Add(Me.optVerS)
        Me.NsGroupBox4.Controls.Add(Me.optVerN)
        Me.NsGroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.NsGroupBox4.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox4.Location = New System.Drawing.Point(531, 0)
        Me.NsGroupBox4.Name = "NsGroupBox4"
        Me.NsGroupBox4.Size = New System.Drawing.Size(268, 41)
        Me.NsGroupBox4.TabIndex = 24
        Me.NsGroupBox4.TabStop = false
        Me.NsGroupBox4.Text = "Visualizar antes de Imprimir"
        '
        'optVerS
        '
        Me.optVerS.Checked = true
        Me.optVerS.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.optVerS.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerS.Location = New System.Drawing.Point(121, 17)
        Me.optVerS.Name = "optVerS"
        Me.optVerS.Size = New System.Drawing.Size(68, 16)
        Me.optVerS.TabIndex = 5
        Me.optVerS.TabStop = true
        Me.optVerS.Text = "Sim"
        '
        'optVerN
        '
        Me.optVerN.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.optVerN.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerN.Location = New System.Drawing.Point(195, 18)
        Me.optVerN.Name = "optVerN"
        Me.optVerN.Size = New System.Drawing.Size(66, 16)
        Me.optVerN.TabIndex = 4
        Me.optVerN.Text = "Não"
        '
        'ckhEstoque
        '
        Me.ckhEstoque.Checked = true
        Me.ckhEstoque.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckhEstoque.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ckhEstoque.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.ckhEstoque.ForeColor = System.Drawing.Color.SteelBlue
        Me.ckhEstoque.Location = New System.Drawing.Point(535, 227)
        Me.ckhEstoque.Name = "ckhEstoque"
        Me.ckhEstoque.Size = New System.Drawing.Size(185, 17)
        Me.ckhEstoque.TabIndex = 22
        Me.ckhEstoque.Text = "Que NÃO Movimente Estoque"
        '
        'chkFiscal
        '
        Me.chkFiscal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFiscal.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.chkFiscal.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkFiscal.Location = New System.Drawing.Point(535, 210)
        Me.chkFiscal.Name = "chkFiscal"
        Me.chkFiscal.Size = New System.Drawing.Size(129, 17)
        Me.chkFiscal.TabIndex = 21
        Me.chkFiscal.Text = "Sem Estoque Fiscal"
        '
        'chkFisico
        '
        Me.chkFisico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFisico.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.chkFisico.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkFisico.Location = New System.Drawing.Point(535, 193)
        Me.chkFisico.Name = "chkFisico"
        Me.chkFisico.Size = New System.Drawing.Size(129, 17)
        Me.chkFisico.TabIndex = 20
        Me.chkFisico.Text = "Sem Estoque Físico"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Controls.Add(Me.SolarLabel5)
        Me.NsGroupBox2.Controls.Add(Me.dtFim)
        Me.NsGroupBox2.Controls.Add(Me.SolarLabel4)
        Me.NsGroupBox2.Controls.Add(Me.dtIni)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(6, 259)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(519, 65)
        Me.NsGroupBox2.TabIndex = 7
        Me.NsGroupBox2.TabStop = false
        Me.NsGroupBox2.Text = "Movimentados Entre os Períodos de"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = true
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.Location = New System.Drawing.Point(326, 31)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(38, 19)
        Me.SolarLabel5.TabIndex = 9
        Me.SolarLabel5.Text = "Fim :"
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74,Byte),Integer), CType(CType(97,Byte),Integer), CType(CType(132,Byte),Integer))
        Me.dtFim.ArrowPersonalized = false
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.text
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Medio
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(370, 28)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(123, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 4
        Me.dtFim.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = true
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.Location = New System.Drawing.Point(145, 31)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(48, 19)
        Me.SolarLabel4.TabIndex = 7
        Me.SolarLabel4.Text = "Início :"
        '
        'dtIni
        '
        Me.dtIni.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74,Byte),Integer), CType(CType(97,Byte),Integer), CType(CType(132,Byte),Integer))
        Me.dtIni.ArrowPersonalized = false
        Me.dtIni.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.text
        Me.dtIni.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtIni.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.dtIni.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Medio
        Me.dtIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIni.Location = New System.Drawing.Point(197, 28)
        Me.dtIni.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtIni.MEULostFocusColor = System.Drawing.Color.White
        Me.dtIni.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtIni.Name = "dtIni"
        Me.dtIni.Size = New System.Drawing.Size(123, 25)
        Me.dtIni.SizeHeight = 25
        Me.dtIni.TabIndex = 3
        Me.dtIni.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtIni.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtIni.WaterMarkText = "Opcional"
        '
        'chkNHabil
        '
        Me.chkNHabil.Checked = true
        Me.chkNHabil.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNHabil.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkNHabil.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.chkNHabil.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkNHabil.Location = New System.Drawing.Point(535, 176)
        Me.chkNHabil.Name = "chkNHabil"
        Me.chkNHabil.Size = New System.Drawing.Size(160, 17)
        Me.chkNHabil.TabIndex = 19
        Me.chkNHabil.Text = "Produtos Desabilitados"
        '
        'chkSemValor
        '
        Me.chkSemValor.Checked = true
        Me.chkSemValor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSemValor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSemValor.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.chkSemValor.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkSemValor.Location = New System.Drawing.Point(535, 158)
        Me.chkSemValor.Name = "chkSemValor"
        Me.chkSemValor.Size = New System.Drawing.Size(160, 17)
        Me.chkSemValor.TabIndex = 18
        Me.chkSemValor.Text = "Sem Valor de Venda"
        '
        'chkConv
        '
        Me.chkConv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkConv.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.chkConv.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkConv.Location = New System.Drawing.Point(535, 141)
        Me.chkConv.Name = "chkConv"
        Me.chkConv.Size = New System.Drawing.Size(160, 17)
        Me.chkConv.TabIndex = 17
        Me.chkConv.Text = "Conversões"
        '
        'chkTransf
        '
        Me.chkTransf.Checked = true
        Me.chkTransf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkTransf.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.chkTransf.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkTransf.Location = New System.Drawing.Point(535, 124)
        Me.chkTransf.Name = "chkTransf"
        Me.chkTransf.Size = New System.Drawing.Size(160, 17)
        Me.chkTransf.TabIndex = 16
        Me.chkTransf.Text = "Transferências"
        '
        'chkDiverso
        '
        Me.chkDiverso.Checked = true
        Me.chkDiverso.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDiverso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDiverso.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.chkDiverso.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkDiverso.Location = New System.Drawing.Point(535, 107)
        Me.chkDiverso.Name = "chkDiverso"
        Me.chkDiverso.Size = New System.Drawing.Size(160, 17)
        Me.chkDiverso.TabIndex = 15
        Me.chkDiverso.Text = "Diversos"
        '
        'chkDevol
        '
        Me.chkDevol.Checked = true
        Me.chkDevol.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDevol.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDevol.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.chkDevol.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkDevol.Location = New System.Drawing.Point(535, 90)
        Me.chkDevol.Name = "chkDevol"
        Me.chkDevol.Size = New System.Drawing.Size(160, 17)
        Me.chkDevol.TabIndex = 14
        Me.chkDevol.Text = "Devolução"
        '
        'chkInvent
        '
        Me.chkInvent.Checked = true
        Me.chkInvent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInvent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkInvent.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.chkInvent.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkInvent.Location = New System.Drawing.Point(535, 73)
        Me.chkInvent.Name = "chkInvent"
        Me.chkInvent.Size = New System.Drawing.Size(160, 17)
        Me.chkInvent.TabIndex = 13
        Me.chkInvent.Text = "Inventariados"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.SolarSeparator1.AutoSize = true
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 181!)
        Me.SolarSeparator1.Location = New System.Drawing.Point(531, 47)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 276)
        Me.SolarSeparator1.TabIndex = 11
        '
        'txtCprod
        '
        Me.txtCprod.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74,Byte),Integer), CType(CType(97,Byte),Integer), CType(CType(132,Byte),Integer))
        Me.txtCprod.ArrowPersonalized = false
        Me.txtCprod.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.text
        Me.txtCprod.BackColor = System.Drawing.SystemColors.Window
        Me.txtCprod.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCprod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCprod.Font = New System.Drawing.Font("Segoe UI", 11!)
        Me.txtCprod.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Largo
        Me.txtCprod.Location = New System.Drawing.Point(183, 154)
        Me.txtCprod.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numero
        Me.txtCprod.MEUDecimais = 2
        Me.txtCprod.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCprod.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCprod.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCprod.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCprod.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCprod.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.xAutoIncrementavel
        Me.txtCprod.Name = "txtCprod"
        Me.txtCprod.PassaFoco = Nothing
        Me.txtCprod.Size = New System.Drawing.Size(343, 27)
        Me.txtCprod.SizeHeight = 25
        Me.txtCprod.TabIndex = 10
        Me.txtCprod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCprod.UF = Nothing
        Me.txtCprod.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCprod.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtCprod.WaterMarkText = "Você pode Escolher UM Produto para sua pesquisa."
        '
        'SolarLabel6
        '
        Me.SolarLabel6.AutoSize = true
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel6.Location = New System.Drawing.Point(13, 158)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(149, 19)
        Me.SolarLabel6.TabIndex = 9
        Me.SolarLabel6.Text = "Ou apenas do Produto"
        '
        'txtCSec
        '
        Me.txtCSec.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74,Byte),Integer), CType(CType(97,Byte),Integer), CType(CType(132,Byte),Integer))
        Me.txtCSec.ArrowPersonalized = false
        Me.txtCSec.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.text
        Me.txtCSec.BackColor = System.Drawing.SystemColors.Window
        Me.txtCSec.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCSec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSec.Font = New System.Drawing.Font("Segoe UI", 11!)
        Me.txtCSec.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Largo
        Me.txtCSec.Location = New System.Drawing.Point(183, 113)
        Me.txtCSec.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numero
        Me.txtCSec.MEUDecimais = 2
        Me.txtCSec.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCSec.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCSec.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCSec.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCSec.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCSec.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.xAutoIncrementavel
        Me.txtCSec.Name = "txtCSec"
        Me.txtCSec.PassaFoco = Nothing
        Me.txtCSec.Size = New System.Drawing.Size(343, 27)
        Me.txtCSec.SizeHeight = 25
        Me.txtCSec.TabIndex = 2
        Me.txtCSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCSec.UF = Nothing
        Me.txtCSec.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCSec.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtCSec.WaterMarkText = "Você pode Filtrar uma Seção de Estoque "
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = true
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(13, 117)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(137, 19)
        Me.SolarLabel3.TabIndex = 6
        Me.SolarLabel3.Text = "Da Seção de Estoque"
        '
        'txtCSub
        '
        Me.txtCSub.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74,Byte),Integer), CType(CType(97,Byte),Integer), CType(CType(132,Byte),Integer))
        Me.txtCSub.ArrowPersonalized = false
        Me.txtCSub.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.text
        Me.txtCSub.BackColor = System.Drawing.SystemColors.Window
        Me.txtCSub.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCSub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSub.Font = New System.Drawing.Font("Segoe UI", 11!)
        Me.txtCSub.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Largo
        Me.txtCSub.Location = New System.Drawing.Point(183, 80)
        Me.txtCSub.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numero
        Me.txtCSub.MEUDecimais = 2
        Me.txtCSub.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCSub.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCSub.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCSub.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCSub.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCSub.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.xAutoIncrementavel
        Me.txtCSub.Name = "txtCSub"
        Me.txtCSub.PassaFoco = Nothing
        Me.txtCSub.Size = New System.Drawing.Size(343, 27)
        Me.txtCSub.SizeHeight = 25
        Me.txtCSub.TabIndex = 1
        Me.txtCSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCSub.UF = Nothing
        Me.txtCSub.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCSub.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtCSub.WaterMarkText = "Você pode Filtrar um SubGrupo de Estoque "
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = true
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(13, 84)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(165, 19)
        Me.SolarLabel2.TabIndex = 4
        Me.SolarLabel2.Text = "Do SubGrupo de Estoque"
        '
        'txtCgru
        '
        Me.txtCgru.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74,Byte),Integer), CType(CType(97,Byte),Integer), CType(CType(132,Byte),Integer))
        Me.txtCgru.ArrowPersonalized = false
        Me.txtCgru.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.text
        Me.txtCgru.BackColor = System.Drawing.SystemColors.Window
        Me.txtCgru.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCgru.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCgru.Font = New System.Drawing.Font("Segoe UI", 11!)
        Me.txtCgru.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Largo
        Me.txtCgru.Location = New System.Drawing.Point(183, 47)
        Me.txtCgru.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numero
        Me.txtCgru.MEUDecimais = 2
        Me.txtCgru.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCgru.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCgru.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCgru.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCgru.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCgru.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.xAutoIncrementavel
        Me.txtCgru.Name = "txtCgru"
        Me.txtCgru.PassaFoco = Nothing
        Me.txtCgru.Size = New System.Drawing.Size(343, 27)
        Me.txtCgru.SizeHeight = 25
        Me.txtCgru.TabIndex = 0
        Me.txtCgru.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCgru.UF = Nothing
        Me.txtCgru.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCgru.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtCgru.WaterMarkText = "Você pode Filtrar um Grupo de Estoque "
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = true
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(13, 51)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(142, 19)
        Me.SolarLabel1.TabIndex = 1
        Me.SolarLabel1.Text = "Do Grupo de Estoque"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(538, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 18)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Remover da Pesquisa"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 18)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(796, 311)
        Me.ShapeContainer1.TabIndex = 30
        Me.ShapeContainer1.TabStop = false
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 14
        Me.LineShape3.X2 = 527
        Me.LineShape3.Y1 = 21
        Me.LineShape3.Y2 = 20
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 14
        Me.LineShape2.X2 = 527
        Me.LineShape2.Y1 = 133
        Me.LineShape2.Y2 = 132
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 14
        Me.LineShape1.X2 = 527
        Me.LineShape1.Y1 = 184
        Me.LineShape1.Y2 = 183
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13,Byte),Integer), CType(CType(57,Byte),Integer), CType(CType(141,Byte),Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 477)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(802, 28)
        Me.SolarPanel1.TabIndex = 77954
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = true
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(506, 7)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
        '
        'lblVersao
        '
        Me.lblVersao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblVersao.AutoSize = true
        Me.lblVersao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVersao.Font = New System.Drawing.Font("Segoe UI", 11!)
        Me.lblVersao.ForeColor = System.Drawing.Color.White
        Me.lblVersao.Location = New System.Drawing.Point(12, 3)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(0, 20)
        Me.lblVersao.TabIndex = 28
        '
        'Timer2
        '
        '
        'Timer3
        '
        '
        'Timer4
        '
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.RPT.Compras.Comparativo.LANNOTIA.My.Resources.Resources.printerBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = false
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(745, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        '
        'NsControlButton2
        '
        Me.NsControlButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.NsControlButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13,Byte),Integer), CType(CType(57,Byte),Integer), CType(CType(141,Byte),Integer))
        Me.NsControlButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Image = CType(resources.GetObject("NsControlButton2.Image"),System.Drawing.Image)
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78139
        Me.NsControlButton2.UseVisualStyleBackColor = false
        '
        'NsControlButton1
        '
        Me.NsControlButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.NsControlButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13,Byte),Integer), CType(CType(57,Byte),Integer), CType(CType(141,Byte),Integer))
        Me.NsControlButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.NsControlButton1.ForeColor = System.Drawing.Color.White
        Me.NsControlButton1.Image = CType(resources.GetObject("NsControlButton1.Image"),System.Drawing.Image)
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78138
        Me.NsControlButton1.UseVisualStyleBackColor = false
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 1)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(615, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Comparativo entre Entradas e Saídas / Produtos"
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13,Byte),Integer), CType(CType(57,Byte),Integer), CType(CType(141,Byte),Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(802, 42)
        Me.SolarBarraMenu.TabIndex = 77953
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(13,Byte),Integer), CType(CType(57,Byte),Integer), CType(CType(141,Byte),Integer))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(798, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(4, 435)
        Me.Label3.TabIndex = 78195
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13,Byte),Integer), CType(CType(57,Byte),Integer), CType(CType(141,Byte),Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 435)
        Me.lblLeft.TabIndex = 78194
        '
        'frmParametroRpt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(802, 505)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.NsGroupBox3)
        Me.Controls.Add(Me.btnDesistir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.Name = "frmParametroRpt"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de Compras"
        Me.NsGroupBox3.ResumeLayout(false)
        Me.SolarPanel3.ResumeLayout(false)
        Me.NsGroupBox1.ResumeLayout(false)
        Me.NsGroupBox1.PerformLayout
        Me.NsGroupBox4.ResumeLayout(false)
        Me.NsGroupBox2.ResumeLayout(false)
        Me.NsGroupBox2.PerformLayout
        Me.SolarPanel1.ResumeLayout(false)
        Me.SolarPanel1.PerformLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        Me.SolarPanel2.ResumeLayout(false)
        Me.SolarBarraMenu.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Friend WithEvents txtCprod As Solar.Core.SolarTextBox_
    Friend WithEvents SolarLabel6 As Solar.Core.SolarLabel
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Friend WithEvents dtFim As Solar.Core.SolarDataPicker_
    Friend WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Friend WithEvents dtIni As Solar.Core.SolarDataPicker_
    Friend WithEvents txtCSec As Solar.Core.SolarTextBox_
    Friend WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Friend WithEvents txtCSub As Solar.Core.SolarTextBox_
    Friend WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Friend WithEvents txtCgru As Solar.Core.SolarTextBox_
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents chkTransf As System.Windows.Forms.CheckBox
    Friend WithEvents chkDiverso As System.Windows.Forms.CheckBox
    Friend WithEvents chkDevol As System.Windows.Forms.CheckBox
    Friend WithEvents chkInvent As System.Windows.Forms.CheckBox
    Friend WithEvents chkConv As System.Windows.Forms.CheckBox
    Friend WithEvents chkFiscal As System.Windows.Forms.CheckBox
    Friend WithEvents chkFisico As System.Windows.Forms.CheckBox
    Friend WithEvents chkNHabil As System.Windows.Forms.CheckBox
    Friend WithEvents chkSemValor As System.Windows.Forms.CheckBox
    Friend WithEvents ckhEstoque As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDesistir As Solar.Core.SolarUIButton
    Friend WithEvents btnImprimir As Solar.Core.SolarUIButton
    Friend WithEvents NsGroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optRef As System.Windows.Forms.RadioButton
    Friend WithEvents optNProd As System.Windows.Forms.RadioButton
    Friend WithEvents optCProd As System.Windows.Forms.RadioButton
    Friend WithEvents SolarPanel3 As Solar.Core.SolarPanel
    Friend WithEvents optCresc As System.Windows.Forms.RadioButton
    Friend WithEvents optDescres As System.Windows.Forms.RadioButton
    Friend WithEvents NsGroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents optVerS As System.Windows.Forms.RadioButton
    Friend WithEvents optVerN As System.Windows.Forms.RadioButton
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkMovFISCAL As System.Windows.Forms.CheckBox
    Friend WithEvents chkMovFISICO As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkIgnorar As System.Windows.Forms.CheckBox
    Friend WithEvents chkIgnorarFi As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label3 As Label
    Friend WithEvents lblLeft As Label
End Class
