Partial Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

    'OBS: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPontodeVendasNaoFiscal))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtVTotal = New System.Windows.Forms.TextBox()
        Me.txtVOutro = New System.Windows.Forms.TextBox()
        Me.txtVDesc = New System.Windows.Forms.TextBox()
        Me.txtSubTotal = New System.Windows.Forms.TextBox()
        Me.lblFiscal = New System.Windows.Forms.Label()
        Me.lblFisico = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblNProd = New System.Windows.Forms.Label()
        Me.txtDoc = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvProdutos = New System.Windows.Forms.DataGridView()
        Me.CProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qCOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUnCom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.deletar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.CMC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VUnTrib = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QTrib = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CEST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ANP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cEAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cEANTrib = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.uTrib = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vFrete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vSeg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vOutro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indTot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.produto_especifico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vTotTrib = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vBC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vICMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pMVAST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pRedBCST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vBCST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pICMSST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pRedBC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cEnq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vBCIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vIPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qUnid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vUnid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTPis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vBCPis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vPIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTCOFINS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vBCCofins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pCOFINS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vCOFINS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vBCUFDest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pFCPUFDest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pICMSUFDest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pICMSInter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pICMSInterPart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vFCPUFDest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vICMSUFDest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vICMSUFRemet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.orig = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Retirado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CUSTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LUCRO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEDERAIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SolarLabel4 = New System.Windows.Forms.Label()
        Me.SolarLabel5 = New System.Windows.Forms.Label()
        Me.SolarLabel6 = New System.Windows.Forms.Label()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.picInfoCoi = New System.Windows.Forms.PictureBox()
        Me.picInfoCliente = New System.Windows.Forms.PictureBox()
        Me.picStatus = New System.Windows.Forms.PictureBox()
        Me.picFaturarAcima = New System.Windows.Forms.PictureBox()
        Me.picVIp = New System.Windows.Forms.PictureBox()
        Me.picObsdoCliente = New System.Windows.Forms.PictureBox()
        Me.picFazendaCliente = New System.Windows.Forms.PictureBox()
        Me.picEnderecoCobranca = New System.Windows.Forms.PictureBox()
        Me.lblProdutosVenda = New System.Windows.Forms.Button()
        Me.picBusca = New System.Windows.Forms.PictureBox()
        Me.lstDados = New System.Windows.Forms.ListBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.txtNProd = New Solar.Core.SolarTextBox_()
        Me.txtBuscaProdutos = New Solar.Core.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.btnPesquisar = New Solar.Core.SolarUIButton()
        Me.SolarUIButton1 = New Solar.Core.SolarUIButton()
        Me.btnReceber = New Solar.Core.SolarUIButton()
        Me.btnCancelarItem = New Solar.Core.SolarUIButton()
        Me.btnLimpar = New Solar.Core.SolarUIButton()
        Me.txtObsDiversas = New Solar.Core.SolarTextBox_()
        Me.cboCCusto = New Solar.Core.SolarComboBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.txtCCoi = New Solar.Core.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.txtCClifor = New Solar.Core.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.SolarPanel4 = New Solar.Core.SolarPanel()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lblItens = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.chpPrint1a1 = New System.Windows.Forms.CheckBox()
        Me.dtEmis = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkImpedirImpressao = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfoCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFaturarAcima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVIp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picObsdoCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFazendaCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnderecoCobranca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBusca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel4.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel3.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 77)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 623)
        Me.lblLeft.TabIndex = 78245
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1061, 77)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 623)
        Me.lblRight.TabIndex = 78244
        '
        'txtVTotal
        '
        Me.txtVTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtVTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVTotal.Font = New System.Drawing.Font("Segoe UI", 22.25!)
        Me.txtVTotal.ForeColor = System.Drawing.Color.White
        Me.txtVTotal.Location = New System.Drawing.Point(717, 655)
        Me.txtVTotal.Name = "txtVTotal"
        Me.txtVTotal.Size = New System.Drawing.Size(334, 40)
        Me.txtVTotal.TabIndex = 78261
        Me.txtVTotal.Text = "0,00"
        Me.txtVTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtVTotal, "Total do Documento.")
        '
        'txtVOutro
        '
        Me.txtVOutro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVOutro.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtVOutro.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVOutro.Font = New System.Drawing.Font("Segoe UI", 17.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVOutro.ForeColor = System.Drawing.Color.White
        Me.txtVOutro.Location = New System.Drawing.Point(935, 613)
        Me.txtVOutro.Name = "txtVOutro"
        Me.txtVOutro.Size = New System.Drawing.Size(117, 31)
        Me.txtVOutro.TabIndex = 78259
        Me.txtVOutro.Text = "0,00"
        Me.txtVOutro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtVOutro, resources.GetString("txtVOutro.ToolTip"))
        '
        'txtVDesc
        '
        Me.txtVDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtVDesc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVDesc.Font = New System.Drawing.Font("Segoe UI", 17.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVDesc.ForeColor = System.Drawing.Color.White
        Me.txtVDesc.Location = New System.Drawing.Point(744, 613)
        Me.txtVDesc.Name = "txtVDesc"
        Me.txtVDesc.Size = New System.Drawing.Size(117, 31)
        Me.txtVDesc.TabIndex = 78257
        Me.txtVDesc.Text = "0,00"
        Me.txtVDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtVDesc, resources.GetString("txtVDesc.ToolTip"))
        '
        'txtSubTotal
        '
        Me.txtSubTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtSubTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSubTotal.Font = New System.Drawing.Font("Segoe UI", 17.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubTotal.ForeColor = System.Drawing.Color.White
        Me.txtSubTotal.Location = New System.Drawing.Point(633, 613)
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.Size = New System.Drawing.Size(40, 31)
        Me.txtSubTotal.TabIndex = 78255
        Me.txtSubTotal.Text = "0,00"
        Me.txtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSubTotal, "SubTotal do Documento")
        '
        'lblFiscal
        '
        Me.lblFiscal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFiscal.BackColor = System.Drawing.Color.Teal
        Me.lblFiscal.Font = New System.Drawing.Font("Segoe UI", 12.75!, System.Drawing.FontStyle.Bold)
        Me.lblFiscal.ForeColor = System.Drawing.Color.White
        Me.lblFiscal.Location = New System.Drawing.Point(796, 78)
        Me.lblFiscal.Name = "lblFiscal"
        Me.lblFiscal.Size = New System.Drawing.Size(71, 44)
        Me.lblFiscal.TabIndex = 78297
        Me.lblFiscal.Text = "0,00"
        Me.lblFiscal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFiscal, "Estoque Fiscal do Produto Selecionado.")
        '
        'lblFisico
        '
        Me.lblFisico.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFisico.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.lblFisico.Font = New System.Drawing.Font("Segoe UI", 12.75!, System.Drawing.FontStyle.Bold)
        Me.lblFisico.ForeColor = System.Drawing.Color.White
        Me.lblFisico.Location = New System.Drawing.Point(723, 78)
        Me.lblFisico.Name = "lblFisico"
        Me.lblFisico.Size = New System.Drawing.Size(71, 44)
        Me.lblFisico.TabIndex = 78296
        Me.lblFisico.Text = "0,00"
        Me.lblFisico.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFisico, "Estoque Físico do Produto Selecionado.")
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Red
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label14.Location = New System.Drawing.Point(8, 156)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(4, 30)
        Me.Label14.TabIndex = 78298
        Me.ToolTip1.SetToolTip(Me.Label14, "Campo de preenchimento Obrigatório")
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Red
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label20.Location = New System.Drawing.Point(8, 251)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(4, 30)
        Me.Label20.TabIndex = 78299
        Me.ToolTip1.SetToolTip(Me.Label20, "Campo de preenchimento Obrigatório")
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label21.Location = New System.Drawing.Point(8, 383)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(4, 60)
        Me.Label21.TabIndex = 78300
        Me.ToolTip1.SetToolTip(Me.Label21, "Campo de preenchimento Opcional")
        '
        'PictureBox7
        '
        Me.PictureBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Image = My.Resources.Resources.vassouraBranco32
        Me.PictureBox7.Location = New System.Drawing.Point(874, 627)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(22, 17)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 78301
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Tag = "d"
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "Limpa Seleção de Linha")
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.atualizar128Verde
        Me.PictureBox2.Location = New System.Drawing.Point(509, 252)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(47, 30)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 78275
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = "d"
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Clique aqui para recarregar a relação de operações internas.")
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.atualizar128Verde
        Me.PictureBox1.Location = New System.Drawing.Point(509, 156)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(47, 30)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 78263
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = "d"
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Clique aqui para recarregar a relação de clientes.")
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = My.Resources.Resources.atualizar128Verde
        Me.PictureBox3.Location = New System.Drawing.Point(950, 547)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(47, 38)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 78248
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Tag = "d"
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Clique aqui para recarregar a relação de produtos.")
        Me.PictureBox3.Visible = False
        '
        'Timer1
        '
        '
        'lblNProd
        '
        Me.lblNProd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNProd.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblNProd.Font = New System.Drawing.Font("Segoe UI", 22.75!, System.Drawing.FontStyle.Bold)
        Me.lblNProd.ForeColor = System.Drawing.Color.White
        Me.lblNProd.Location = New System.Drawing.Point(6, 78)
        Me.lblNProd.Name = "lblNProd"
        Me.lblNProd.Size = New System.Drawing.Size(715, 44)
        Me.lblNProd.TabIndex = 78247
        Me.lblNProd.Text = "Informe o nome ou o código do produto."
        Me.lblNProd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDoc
        '
        Me.txtDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 22.75!, System.Drawing.FontStyle.Bold)
        Me.txtDoc.ForeColor = System.Drawing.Color.White
        Me.txtDoc.Location = New System.Drawing.Point(868, 78)
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.Size = New System.Drawing.Size(191, 44)
        Me.txtDoc.TabIndex = 78246
        Me.txtDoc.Text = "Caixa Livre"
        Me.txtDoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label5.Location = New System.Drawing.Point(558, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1, 592)
        Me.Label5.TabIndex = 78251
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(560, 647)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(500, 52)
        Me.Label4.TabIndex = 78260
        Me.Label4.Text = "$ TOTAL"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(871, 609)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(189, 37)
        Me.Label3.TabIndex = 78258
        Me.Label3.Text = "$ ACRE."
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(680, 609)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(189, 37)
        Me.Label2.TabIndex = 78256
        Me.Label2.Text = "$ DESC."
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(560, 609)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 37)
        Me.Label1.TabIndex = 78254
        Me.Label1.Text = "$ SUBTOTAL"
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
        Me.dgvProdutos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvProdutos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvProdutos.ColumnHeadersHeight = 50
        Me.dgvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CProd, Me.Ref, Me.NProd, Me.UN, Me.qCOM, Me.vUnCom, Me.vProd, Me.CST, Me.CFOP, Me.MI, Me.deletar, Me.CMC, Me.VUnTrib, Me.QTrib, Me.NCM, Me.CEST, Me.ANP, Me.cEAN, Me.cEANTrib, Me.uTrib, Me.vFrete, Me.vSeg, Me.vDesc, Me.vOutro, Me.indTot, Me.produto_especifico, Me.vTotTrib, Me.vBC, Me.pICMS, Me.vICMS, Me.pMVAST, Me.pRedBCST, Me.vICMSST, Me.vBCST, Me.pICMSST, Me.pRedBC, Me.cEnq, Me.vBCIPI, Me.pIPI, Me.vIPI, Me.qUnid, Me.vUnid, Me.CSTPis, Me.vBCPis, Me.pPIS, Me.vPIS, Me.CSTCOFINS, Me.vBCCofins, Me.pCOFINS, Me.vCOFINS, Me.vBCUFDest, Me.pFCPUFDest, Me.pICMSUFDest, Me.pICMSInter, Me.pICMSInterPart, Me.vFCPUFDest, Me.vICMSUFDest, Me.vICMSUFRemet, Me.orig, Me.Retirado, Me.Saldo, Me.ID, Me.Origem1, Me.CUSTO, Me.LUCRO, Me.FEDERAIS})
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
        Me.dgvProdutos.Location = New System.Drawing.Point(560, 160)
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
        Me.dgvProdutos.RowHeadersVisible = False
        Me.dgvProdutos.RowHeadersWidth = 50
        Me.dgvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProdutos.Size = New System.Drawing.Size(499, 443)
        Me.dgvProdutos.TabIndex = 9
        '
        'CProd
        '
        Me.CProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProd.DataPropertyName = "CProd"
        DataGridViewCellStyle4.Format = "00000"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.CProd.DefaultCellStyle = DataGridViewCellStyle4
        Me.CProd.HeaderText = "Código"
        Me.CProd.Name = "CProd"
        Me.CProd.ReadOnly = True
        Me.CProd.Visible = False
        Me.CProd.Width = 80
        '
        'Ref
        '
        Me.Ref.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ref.DataPropertyName = "Ref"
        Me.Ref.HeaderText = "Referência"
        Me.Ref.Name = "Ref"
        Me.Ref.Visible = False
        '
        'NProd
        '
        Me.NProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NProd.DataPropertyName = "NProd"
        Me.NProd.HeaderText = "DESCRIÇÃO"
        Me.NProd.Name = "NProd"
        '
        'UN
        '
        Me.UN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UN.DataPropertyName = "UN"
        Me.UN.HeaderText = "UN"
        Me.UN.Name = "UN"
        Me.UN.ToolTipText = "Unidade de Medida"
        Me.UN.Visible = False
        Me.UN.Width = 40
        '
        'qCOM
        '
        Me.qCOM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.qCOM.DataPropertyName = "qCOM"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N4"
        DataGridViewCellStyle5.NullValue = "0"
        Me.qCOM.DefaultCellStyle = DataGridViewCellStyle5
        Me.qCOM.HeaderText = "QTDE."
        Me.qCOM.Name = "qCOM"
        Me.qCOM.ToolTipText = "Para alterar a quantidade digite o valor neste campo e pressione ENTER."
        '
        'vUnCom
        '
        Me.vUnCom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vUnCom.DataPropertyName = "vUnCom"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N10"
        DataGridViewCellStyle6.NullValue = "0"
        Me.vUnCom.DefaultCellStyle = DataGridViewCellStyle6
        Me.vUnCom.HeaderText = "$ UNIT."
        Me.vUnCom.Name = "vUnCom"
        Me.vUnCom.ToolTipText = "Para alterar o valor unitário digite o valor neste campo e pressione ENTER."
        Me.vUnCom.Width = 120
        '
        'vProd
        '
        Me.vProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vProd.DataPropertyName = "vProd"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.vProd.DefaultCellStyle = DataGridViewCellStyle7
        Me.vProd.HeaderText = "$ TOTAL"
        Me.vProd.Name = "vProd"
        Me.vProd.ReadOnly = True
        Me.vProd.Width = 120
        '
        'CST
        '
        Me.CST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CST.DataPropertyName = "CST"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "000"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.CST.DefaultCellStyle = DataGridViewCellStyle8
        Me.CST.HeaderText = "CST"
        Me.CST.Name = "CST"
        Me.CST.Visible = False
        Me.CST.Width = 60
        '
        'CFOP
        '
        Me.CFOP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CFOP.DataPropertyName = "CFOP"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "0000"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.CFOP.DefaultCellStyle = DataGridViewCellStyle9
        Me.CFOP.HeaderText = "CFOP"
        Me.CFOP.Name = "CFOP"
        Me.CFOP.Visible = False
        Me.CFOP.Width = 60
        '
        'MI
        '
        Me.MI.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MI.DataPropertyName = "MI"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = "0"
        Me.MI.DefaultCellStyle = DataGridViewCellStyle10
        Me.MI.HeaderText = "M.I%"
        Me.MI.Name = "MI"
        Me.MI.ReadOnly = True
        Me.MI.Visible = False
        Me.MI.Width = 60
        '
        'deletar
        '
        Me.deletar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.deletar.HeaderText = "#"
        Me.deletar.Image = CType(resources.GetObject("deletar.Image"), System.Drawing.Image)
        Me.deletar.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.deletar.Name = "deletar"
        Me.deletar.ReadOnly = True
        Me.deletar.ToolTipText = "Deletar Produto Desta Linha"
        Me.deletar.Width = 40
        '
        'CMC
        '
        Me.CMC.DataPropertyName = "CMC"
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = "0"
        Me.CMC.DefaultCellStyle = DataGridViewCellStyle11
        Me.CMC.HeaderText = "CMC"
        Me.CMC.Name = "CMC"
        Me.CMC.ReadOnly = True
        Me.CMC.Visible = False
        Me.CMC.Width = 68
        '
        'VUnTrib
        '
        Me.VUnTrib.DataPropertyName = "VUnTrib"
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0"
        Me.VUnTrib.DefaultCellStyle = DataGridViewCellStyle12
        Me.VUnTrib.HeaderText = "VUnTrib"
        Me.VUnTrib.Name = "VUnTrib"
        Me.VUnTrib.ReadOnly = True
        Me.VUnTrib.Visible = False
        Me.VUnTrib.Width = 87
        '
        'QTrib
        '
        Me.QTrib.DataPropertyName = "QTrib"
        Me.QTrib.HeaderText = "QTrib"
        Me.QTrib.Name = "QTrib"
        Me.QTrib.ReadOnly = True
        Me.QTrib.Visible = False
        Me.QTrib.Width = 69
        '
        'NCM
        '
        Me.NCM.DataPropertyName = "NCM"
        Me.NCM.HeaderText = "NCM"
        Me.NCM.Name = "NCM"
        Me.NCM.ReadOnly = True
        Me.NCM.Visible = False
        Me.NCM.Width = 67
        '
        'CEST
        '
        Me.CEST.DataPropertyName = "CEST"
        Me.CEST.HeaderText = "CEST"
        Me.CEST.Name = "CEST"
        Me.CEST.ReadOnly = True
        Me.CEST.Visible = False
        Me.CEST.Width = 74
        '
        'ANP
        '
        Me.ANP.DataPropertyName = "ANP"
        Me.ANP.HeaderText = "ANP"
        Me.ANP.Name = "ANP"
        Me.ANP.ReadOnly = True
        Me.ANP.Visible = False
        Me.ANP.Width = 64
        '
        'cEAN
        '
        Me.cEAN.DataPropertyName = "cEAN"
        Me.cEAN.HeaderText = "cEAN"
        Me.cEAN.Name = "cEAN"
        Me.cEAN.ReadOnly = True
        Me.cEAN.Visible = False
        Me.cEAN.Width = 72
        '
        'cEANTrib
        '
        Me.cEANTrib.DataPropertyName = "cEANTrib"
        Me.cEANTrib.HeaderText = "cEANTrib"
        Me.cEANTrib.Name = "cEANTrib"
        Me.cEANTrib.ReadOnly = True
        Me.cEANTrib.Visible = False
        Me.cEANTrib.Width = 98
        '
        'uTrib
        '
        Me.uTrib.DataPropertyName = "uTrib"
        Me.uTrib.HeaderText = "uTrib"
        Me.uTrib.Name = "uTrib"
        Me.uTrib.ReadOnly = True
        Me.uTrib.Visible = False
        Me.uTrib.Width = 65
        '
        'vFrete
        '
        Me.vFrete.DataPropertyName = "vFrete"
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.vFrete.DefaultCellStyle = DataGridViewCellStyle13
        Me.vFrete.HeaderText = "vFrete"
        Me.vFrete.Name = "vFrete"
        Me.vFrete.ReadOnly = True
        Me.vFrete.Visible = False
        Me.vFrete.Width = 75
        '
        'vSeg
        '
        Me.vSeg.DataPropertyName = "vSeg"
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = "0"
        Me.vSeg.DefaultCellStyle = DataGridViewCellStyle14
        Me.vSeg.HeaderText = "vSeg"
        Me.vSeg.Name = "vSeg"
        Me.vSeg.ReadOnly = True
        Me.vSeg.Visible = False
        Me.vSeg.Width = 67
        '
        'vDesc
        '
        Me.vDesc.DataPropertyName = "vDesc"
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = "0"
        Me.vDesc.DefaultCellStyle = DataGridViewCellStyle15
        Me.vDesc.HeaderText = "vDesc"
        Me.vDesc.Name = "vDesc"
        Me.vDesc.ReadOnly = True
        Me.vDesc.Visible = False
        Me.vDesc.Width = 75
        '
        'vOutro
        '
        Me.vOutro.DataPropertyName = "vOutro"
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0"
        Me.vOutro.DefaultCellStyle = DataGridViewCellStyle16
        Me.vOutro.HeaderText = "vOutro"
        Me.vOutro.Name = "vOutro"
        Me.vOutro.ReadOnly = True
        Me.vOutro.Visible = False
        Me.vOutro.Width = 76
        '
        'indTot
        '
        Me.indTot.DataPropertyName = "indTot"
        Me.indTot.HeaderText = "indTot"
        Me.indTot.Name = "indTot"
        Me.indTot.ReadOnly = True
        Me.indTot.Visible = False
        Me.indTot.Width = 72
        '
        'produto_especifico
        '
        Me.produto_especifico.DataPropertyName = "produto_especifico"
        Me.produto_especifico.HeaderText = "produto_especifico"
        Me.produto_especifico.Name = "produto_especifico"
        Me.produto_especifico.ReadOnly = True
        Me.produto_especifico.Visible = False
        Me.produto_especifico.Width = 165
        '
        'vTotTrib
        '
        Me.vTotTrib.DataPropertyName = "vTotTrib"
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = "0"
        Me.vTotTrib.DefaultCellStyle = DataGridViewCellStyle17
        Me.vTotTrib.HeaderText = "vTotTrib"
        Me.vTotTrib.Name = "vTotTrib"
        Me.vTotTrib.ReadOnly = True
        Me.vTotTrib.Visible = False
        Me.vTotTrib.Width = 84
        '
        'vBC
        '
        Me.vBC.DataPropertyName = "vBC"
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = "0"
        Me.vBC.DefaultCellStyle = DataGridViewCellStyle18
        Me.vBC.HeaderText = "vBC"
        Me.vBC.Name = "vBC"
        Me.vBC.ReadOnly = True
        Me.vBC.Visible = False
        Me.vBC.Width = 61
        '
        'pICMS
        '
        Me.pICMS.DataPropertyName = "pICMS"
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = "0"
        Me.pICMS.DefaultCellStyle = DataGridViewCellStyle19
        Me.pICMS.HeaderText = "pICMS"
        Me.pICMS.Name = "pICMS"
        Me.pICMS.ReadOnly = True
        Me.pICMS.Visible = False
        Me.pICMS.Width = 79
        '
        'vICMS
        '
        Me.vICMS.DataPropertyName = "vICMS"
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = "0"
        Me.vICMS.DefaultCellStyle = DataGridViewCellStyle20
        Me.vICMS.HeaderText = "vICMS"
        Me.vICMS.Name = "vICMS"
        Me.vICMS.ReadOnly = True
        Me.vICMS.Visible = False
        Me.vICMS.Width = 77
        '
        'pMVAST
        '
        Me.pMVAST.DataPropertyName = "pMVAST"
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = "0"
        Me.pMVAST.DefaultCellStyle = DataGridViewCellStyle21
        Me.pMVAST.HeaderText = "pMVAST"
        Me.pMVAST.Name = "pMVAST"
        Me.pMVAST.ReadOnly = True
        Me.pMVAST.Visible = False
        Me.pMVAST.Width = 94
        '
        'pRedBCST
        '
        Me.pRedBCST.DataPropertyName = "pRedBCST"
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = "0"
        Me.pRedBCST.DefaultCellStyle = DataGridViewCellStyle22
        Me.pRedBCST.HeaderText = "pRedBCST"
        Me.pRedBCST.Name = "pRedBCST"
        Me.pRedBCST.ReadOnly = True
        Me.pRedBCST.Visible = False
        Me.pRedBCST.Width = 112
        '
        'vICMSST
        '
        Me.vICMSST.DataPropertyName = "vICMSST"
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.NullValue = "0"
        Me.vICMSST.DefaultCellStyle = DataGridViewCellStyle23
        Me.vICMSST.HeaderText = "vICMSST"
        Me.vICMSST.Name = "vICMSST"
        Me.vICMSST.ReadOnly = True
        Me.vICMSST.Visible = False
        Me.vICMSST.Width = 97
        '
        'vBCST
        '
        Me.vBCST.DataPropertyName = "vBCST"
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.NullValue = "0"
        Me.vBCST.DefaultCellStyle = DataGridViewCellStyle24
        Me.vBCST.HeaderText = "vBCST"
        Me.vBCST.Name = "vBCST"
        Me.vBCST.ReadOnly = True
        Me.vBCST.Visible = False
        Me.vBCST.Width = 81
        '
        'pICMSST
        '
        Me.pICMSST.DataPropertyName = "pICMSST"
        DataGridViewCellStyle25.Format = "N2"
        DataGridViewCellStyle25.NullValue = "0"
        Me.pICMSST.DefaultCellStyle = DataGridViewCellStyle25
        Me.pICMSST.HeaderText = "pICMSST"
        Me.pICMSST.Name = "pICMSST"
        Me.pICMSST.ReadOnly = True
        Me.pICMSST.Visible = False
        Me.pICMSST.Width = 99
        '
        'pRedBC
        '
        Me.pRedBC.DataPropertyName = "pRedBC"
        DataGridViewCellStyle26.Format = "N2"
        DataGridViewCellStyle26.NullValue = "0"
        Me.pRedBC.DefaultCellStyle = DataGridViewCellStyle26
        Me.pRedBC.HeaderText = "pRedBC"
        Me.pRedBC.Name = "pRedBC"
        Me.pRedBC.ReadOnly = True
        Me.pRedBC.Visible = False
        Me.pRedBC.Width = 92
        '
        'cEnq
        '
        Me.cEnq.DataPropertyName = "cEnq"
        Me.cEnq.HeaderText = "cEnq"
        Me.cEnq.Name = "cEnq"
        Me.cEnq.ReadOnly = True
        Me.cEnq.Visible = False
        Me.cEnq.Width = 67
        '
        'vBCIPI
        '
        Me.vBCIPI.DataPropertyName = "vBCIPI"
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.NullValue = "0"
        Me.vBCIPI.DefaultCellStyle = DataGridViewCellStyle27
        Me.vBCIPI.HeaderText = "vBCIPI"
        Me.vBCIPI.Name = "vBCIPI"
        Me.vBCIPI.ReadOnly = True
        Me.vBCIPI.Visible = False
        Me.vBCIPI.Width = 78
        '
        'pIPI
        '
        Me.pIPI.DataPropertyName = "pIPI"
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = "0"
        Me.pIPI.DefaultCellStyle = DataGridViewCellStyle28
        Me.pIPI.HeaderText = "pIPI"
        Me.pIPI.Name = "pIPI"
        Me.pIPI.ReadOnly = True
        Me.pIPI.Visible = False
        Me.pIPI.Width = 57
        '
        'vIPI
        '
        Me.vIPI.DataPropertyName = "vIPI"
        DataGridViewCellStyle29.Format = "N2"
        DataGridViewCellStyle29.NullValue = "0"
        Me.vIPI.DefaultCellStyle = DataGridViewCellStyle29
        Me.vIPI.HeaderText = "vIPI"
        Me.vIPI.Name = "vIPI"
        Me.vIPI.ReadOnly = True
        Me.vIPI.Visible = False
        Me.vIPI.Width = 55
        '
        'qUnid
        '
        Me.qUnid.DataPropertyName = "qUnid"
        DataGridViewCellStyle30.Format = "N2"
        DataGridViewCellStyle30.NullValue = "0"
        Me.qUnid.DefaultCellStyle = DataGridViewCellStyle30
        Me.qUnid.HeaderText = "qUnid"
        Me.qUnid.Name = "qUnid"
        Me.qUnid.ReadOnly = True
        Me.qUnid.Visible = False
        Me.qUnid.Width = 72
        '
        'vUnid
        '
        Me.vUnid.DataPropertyName = "vUnid"
        DataGridViewCellStyle31.Format = "N2"
        DataGridViewCellStyle31.NullValue = "0"
        Me.vUnid.DefaultCellStyle = DataGridViewCellStyle31
        Me.vUnid.HeaderText = "vUnid"
        Me.vUnid.Name = "vUnid"
        Me.vUnid.ReadOnly = True
        Me.vUnid.Visible = False
        Me.vUnid.Width = 70
        '
        'CSTPis
        '
        Me.CSTPis.DataPropertyName = "CSTPis"
        Me.CSTPis.HeaderText = "CSTPis"
        Me.CSTPis.Name = "CSTPis"
        Me.CSTPis.ReadOnly = True
        Me.CSTPis.Visible = False
        Me.CSTPis.Width = 86
        '
        'vBCPis
        '
        Me.vBCPis.DataPropertyName = "vBCPis"
        DataGridViewCellStyle32.Format = "N2"
        DataGridViewCellStyle32.NullValue = "0"
        Me.vBCPis.DefaultCellStyle = DataGridViewCellStyle32
        Me.vBCPis.HeaderText = "vBCPis"
        Me.vBCPis.Name = "vBCPis"
        Me.vBCPis.ReadOnly = True
        Me.vBCPis.Visible = False
        Me.vBCPis.Width = 84
        '
        'pPIS
        '
        Me.pPIS.DataPropertyName = "pPIS"
        DataGridViewCellStyle33.Format = "N2"
        DataGridViewCellStyle33.NullValue = "0"
        Me.pPIS.DefaultCellStyle = DataGridViewCellStyle33
        Me.pPIS.HeaderText = "pPIS"
        Me.pPIS.Name = "pPIS"
        Me.pPIS.ReadOnly = True
        Me.pPIS.Visible = False
        Me.pPIS.Width = 65
        '
        'vPIS
        '
        Me.vPIS.DataPropertyName = "vPIS"
        DataGridViewCellStyle34.Format = "N2"
        DataGridViewCellStyle34.NullValue = "0"
        Me.vPIS.DefaultCellStyle = DataGridViewCellStyle34
        Me.vPIS.HeaderText = "vPIS"
        Me.vPIS.Name = "vPIS"
        Me.vPIS.ReadOnly = True
        Me.vPIS.Visible = False
        Me.vPIS.Width = 63
        '
        'CSTCOFINS
        '
        Me.CSTCOFINS.DataPropertyName = "CSTCOFINS"
        Me.CSTCOFINS.HeaderText = "CSTCOFINS"
        Me.CSTCOFINS.Name = "CSTCOFINS"
        Me.CSTCOFINS.ReadOnly = True
        Me.CSTCOFINS.Visible = False
        Me.CSTCOFINS.Width = 122
        '
        'vBCCofins
        '
        Me.vBCCofins.DataPropertyName = "vBCCofins"
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.NullValue = "0"
        Me.vBCCofins.DefaultCellStyle = DataGridViewCellStyle35
        Me.vBCCofins.HeaderText = "vBCCofins"
        Me.vBCCofins.Name = "vBCCofins"
        Me.vBCCofins.ReadOnly = True
        Me.vBCCofins.Visible = False
        Me.vBCCofins.Width = 106
        '
        'pCOFINS
        '
        Me.pCOFINS.DataPropertyName = "pCOFINS"
        DataGridViewCellStyle36.Format = "N2"
        DataGridViewCellStyle36.NullValue = "0"
        Me.pCOFINS.DefaultCellStyle = DataGridViewCellStyle36
        Me.pCOFINS.HeaderText = "pCOFINS"
        Me.pCOFINS.Name = "pCOFINS"
        Me.pCOFINS.ReadOnly = True
        Me.pCOFINS.Visible = False
        Me.pCOFINS.Width = 99
        '
        'vCOFINS
        '
        Me.vCOFINS.DataPropertyName = "vCOFINS"
        DataGridViewCellStyle37.Format = "N2"
        DataGridViewCellStyle37.NullValue = "0"
        Me.vCOFINS.DefaultCellStyle = DataGridViewCellStyle37
        Me.vCOFINS.HeaderText = "vCOFINS"
        Me.vCOFINS.Name = "vCOFINS"
        Me.vCOFINS.ReadOnly = True
        Me.vCOFINS.Visible = False
        Me.vCOFINS.Width = 97
        '
        'vBCUFDest
        '
        Me.vBCUFDest.DataPropertyName = "vBCUFDest"
        DataGridViewCellStyle38.Format = "N2"
        DataGridViewCellStyle38.NullValue = "0"
        Me.vBCUFDest.DefaultCellStyle = DataGridViewCellStyle38
        Me.vBCUFDest.HeaderText = "vBCUFDest"
        Me.vBCUFDest.Name = "vBCUFDest"
        Me.vBCUFDest.ReadOnly = True
        Me.vBCUFDest.Visible = False
        Me.vBCUFDest.Width = 115
        '
        'pFCPUFDest
        '
        Me.pFCPUFDest.DataPropertyName = "pFCPUFDest"
        DataGridViewCellStyle39.Format = "N2"
        DataGridViewCellStyle39.NullValue = "0"
        Me.pFCPUFDest.DefaultCellStyle = DataGridViewCellStyle39
        Me.pFCPUFDest.HeaderText = "pFCPUFDest"
        Me.pFCPUFDest.Name = "pFCPUFDest"
        Me.pFCPUFDest.ReadOnly = True
        Me.pFCPUFDest.Visible = False
        Me.pFCPUFDest.Width = 127
        '
        'pICMSUFDest
        '
        Me.pICMSUFDest.DataPropertyName = "pICMSUFDest"
        DataGridViewCellStyle40.Format = "N2"
        DataGridViewCellStyle40.NullValue = "0"
        Me.pICMSUFDest.DefaultCellStyle = DataGridViewCellStyle40
        Me.pICMSUFDest.HeaderText = "pICMSUFDest"
        Me.pICMSUFDest.Name = "pICMSUFDest"
        Me.pICMSUFDest.ReadOnly = True
        Me.pICMSUFDest.Visible = False
        Me.pICMSUFDest.Width = 133
        '
        'pICMSInter
        '
        Me.pICMSInter.DataPropertyName = "pICMSInter"
        DataGridViewCellStyle41.Format = "N2"
        DataGridViewCellStyle41.NullValue = "0"
        Me.pICMSInter.DefaultCellStyle = DataGridViewCellStyle41
        Me.pICMSInter.HeaderText = "pICMSInter"
        Me.pICMSInter.Name = "pICMSInter"
        Me.pICMSInter.ReadOnly = True
        Me.pICMSInter.Visible = False
        Me.pICMSInter.Width = 108
        '
        'pICMSInterPart
        '
        Me.pICMSInterPart.DataPropertyName = "pICMSInterPart"
        DataGridViewCellStyle42.Format = "N2"
        DataGridViewCellStyle42.NullValue = "0"
        Me.pICMSInterPart.DefaultCellStyle = DataGridViewCellStyle42
        Me.pICMSInterPart.HeaderText = "pICMSInterPart"
        Me.pICMSInterPart.Name = "pICMSInterPart"
        Me.pICMSInterPart.ReadOnly = True
        Me.pICMSInterPart.Visible = False
        Me.pICMSInterPart.Width = 137
        '
        'vFCPUFDest
        '
        Me.vFCPUFDest.DataPropertyName = "vFCPUFDest"
        DataGridViewCellStyle43.Format = "N2"
        DataGridViewCellStyle43.NullValue = "0"
        Me.vFCPUFDest.DefaultCellStyle = DataGridViewCellStyle43
        Me.vFCPUFDest.HeaderText = "vFCPUFDest"
        Me.vFCPUFDest.Name = "vFCPUFDest"
        Me.vFCPUFDest.ReadOnly = True
        Me.vFCPUFDest.Visible = False
        Me.vFCPUFDest.Width = 125
        '
        'vICMSUFDest
        '
        Me.vICMSUFDest.DataPropertyName = "vICMSUFDest"
        DataGridViewCellStyle44.Format = "N2"
        DataGridViewCellStyle44.NullValue = "0"
        Me.vICMSUFDest.DefaultCellStyle = DataGridViewCellStyle44
        Me.vICMSUFDest.HeaderText = "vICMSUFDest"
        Me.vICMSUFDest.Name = "vICMSUFDest"
        Me.vICMSUFDest.ReadOnly = True
        Me.vICMSUFDest.Visible = False
        Me.vICMSUFDest.Width = 131
        '
        'vICMSUFRemet
        '
        Me.vICMSUFRemet.DataPropertyName = "vICMSUFRemet"
        DataGridViewCellStyle45.Format = "n2"
        DataGridViewCellStyle45.NullValue = "0"
        Me.vICMSUFRemet.DefaultCellStyle = DataGridViewCellStyle45
        Me.vICMSUFRemet.HeaderText = "vICMSUFRemet"
        Me.vICMSUFRemet.Name = "vICMSUFRemet"
        Me.vICMSUFRemet.ReadOnly = True
        Me.vICMSUFRemet.Visible = False
        Me.vICMSUFRemet.Width = 144
        '
        'orig
        '
        Me.orig.DataPropertyName = "orig"
        Me.orig.HeaderText = "orig"
        Me.orig.Name = "orig"
        Me.orig.ReadOnly = True
        Me.orig.Visible = False
        Me.orig.Width = 58
        '
        'Retirado
        '
        Me.Retirado.DataPropertyName = "Retirado"
        DataGridViewCellStyle46.Format = "n2"
        DataGridViewCellStyle46.NullValue = "0"
        Me.Retirado.DefaultCellStyle = DataGridViewCellStyle46
        Me.Retirado.HeaderText = "Retirado"
        Me.Retirado.Name = "Retirado"
        Me.Retirado.ReadOnly = True
        Me.Retirado.Visible = False
        Me.Retirado.Width = 91
        '
        'Saldo
        '
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle47.Format = "n2"
        DataGridViewCellStyle47.NullValue = "0"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle47
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        Me.Saldo.Visible = False
        Me.Saldo.Width = 72
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 46
        '
        'Origem1
        '
        Me.Origem1.DataPropertyName = "Origem1"
        Me.Origem1.HeaderText = "Origem1"
        Me.Origem1.Name = "Origem1"
        Me.Origem1.ReadOnly = True
        Me.Origem1.Visible = False
        Me.Origem1.Width = 92
        '
        'CUSTO
        '
        Me.CUSTO.DataPropertyName = "CUSTO"
        Me.CUSTO.HeaderText = "CUSTO"
        Me.CUSTO.Name = "CUSTO"
        Me.CUSTO.Visible = False
        Me.CUSTO.Width = 86
        '
        'LUCRO
        '
        Me.LUCRO.DataPropertyName = "LUCRO"
        Me.LUCRO.HeaderText = "LUCRO"
        Me.LUCRO.Name = "LUCRO"
        Me.LUCRO.Visible = False
        Me.LUCRO.Width = 86
        '
        'FEDERAIS
        '
        Me.FEDERAIS.DataPropertyName = "FEDERAIS"
        Me.FEDERAIS.HeaderText = "FEDERAIS"
        Me.FEDERAIS.Name = "FEDERAIS"
        Me.FEDERAIS.Visible = False
        Me.FEDERAIS.Width = 111
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label8.Location = New System.Drawing.Point(5, 219)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(553, 1)
        Me.Label8.TabIndex = 78272
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label7.Location = New System.Drawing.Point(4, 315)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(553, 1)
        Me.Label7.TabIndex = 78276
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label9.Location = New System.Drawing.Point(4, 347)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(553, 1)
        Me.Label9.TabIndex = 78282
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label10.Location = New System.Drawing.Point(4, 445)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(553, 1)
        Me.Label10.TabIndex = 78285
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label11.Location = New System.Drawing.Point(281, 446)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1, 160)
        Me.Label11.TabIndex = 78293
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label12.Location = New System.Drawing.Point(2, 607)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(554, 1)
        Me.Label12.TabIndex = 78292
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label13.Location = New System.Drawing.Point(4, 526)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(554, 1)
        Me.Label13.TabIndex = 78291
        '
        'Timer2
        '
        '
        'SolarLabel4
        '
        Me.SolarLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarLabel4.ForeColor = System.Drawing.Color.White
        Me.SolarLabel4.Location = New System.Drawing.Point(6, 350)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(550, 31)
        Me.SolarLabel4.TabIndex = 78283
        Me.SolarLabel4.Text = "Observações"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 16.25!, System.Drawing.FontStyle.Bold)
        Me.SolarLabel5.ForeColor = System.Drawing.Color.White
        Me.SolarLabel5.Location = New System.Drawing.Point(6, 218)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(550, 30)
        Me.SolarLabel5.TabIndex = 78294
        Me.SolarLabel5.Text = "2 º Escolha a Operação Interna"
        '
        'SolarLabel6
        '
        Me.SolarLabel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 16.25!, System.Drawing.FontStyle.Bold)
        Me.SolarLabel6.ForeColor = System.Drawing.Color.White
        Me.SolarLabel6.Location = New System.Drawing.Point(6, 123)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(550, 30)
        Me.SolarLabel6.TabIndex = 78295
        Me.SolarLabel6.Text = "1 º Escolha o Cliente"
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.ToolTipText = "Deletar Produto Desta Linha"
        Me.DataGridViewImageColumn1.Width = 40
        '
        'picInfoCoi
        '
        Me.picInfoCoi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfoCoi.Image = CType(resources.GetObject("picInfoCoi.Image"), System.Drawing.Image)
        Me.picInfoCoi.Location = New System.Drawing.Point(37, 284)
        Me.picInfoCoi.Name = "picInfoCoi"
        Me.picInfoCoi.Size = New System.Drawing.Size(35, 25)
        Me.picInfoCoi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInfoCoi.TabIndex = 78277
        Me.picInfoCoi.TabStop = False
        Me.picInfoCoi.Visible = False
        '
        'picInfoCliente
        '
        Me.picInfoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfoCliente.Image = CType(resources.GetObject("picInfoCliente.Image"), System.Drawing.Image)
        Me.picInfoCliente.Location = New System.Drawing.Point(6, 190)
        Me.picInfoCliente.Name = "picInfoCliente"
        Me.picInfoCliente.Size = New System.Drawing.Size(35, 25)
        Me.picInfoCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInfoCliente.TabIndex = 78270
        Me.picInfoCliente.TabStop = False
        '
        'picStatus
        '
        Me.picStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStatus.Image = CType(resources.GetObject("picStatus.Image"), System.Drawing.Image)
        Me.picStatus.Location = New System.Drawing.Point(47, 191)
        Me.picStatus.Name = "picStatus"
        Me.picStatus.Size = New System.Drawing.Size(34, 24)
        Me.picStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStatus.TabIndex = 78269
        Me.picStatus.TabStop = False
        Me.picStatus.Tag = "p"
        '
        'picFaturarAcima
        '
        Me.picFaturarAcima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFaturarAcima.Image = CType(resources.GetObject("picFaturarAcima.Image"), System.Drawing.Image)
        Me.picFaturarAcima.Location = New System.Drawing.Point(90, 191)
        Me.picFaturarAcima.Name = "picFaturarAcima"
        Me.picFaturarAcima.Size = New System.Drawing.Size(34, 24)
        Me.picFaturarAcima.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFaturarAcima.TabIndex = 78268
        Me.picFaturarAcima.TabStop = False
        Me.picFaturarAcima.Tag = "p"
        '
        'picVIp
        '
        Me.picVIp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picVIp.Image = CType(resources.GetObject("picVIp.Image"), System.Drawing.Image)
        Me.picVIp.Location = New System.Drawing.Point(133, 191)
        Me.picVIp.Name = "picVIp"
        Me.picVIp.Size = New System.Drawing.Size(34, 24)
        Me.picVIp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picVIp.TabIndex = 78267
        Me.picVIp.TabStop = False
        Me.picVIp.Tag = "p"
        '
        'picObsdoCliente
        '
        Me.picObsdoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picObsdoCliente.Image = CType(resources.GetObject("picObsdoCliente.Image"), System.Drawing.Image)
        Me.picObsdoCliente.Location = New System.Drawing.Point(176, 191)
        Me.picObsdoCliente.Name = "picObsdoCliente"
        Me.picObsdoCliente.Size = New System.Drawing.Size(34, 24)
        Me.picObsdoCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picObsdoCliente.TabIndex = 78266
        Me.picObsdoCliente.TabStop = False
        Me.picObsdoCliente.Tag = "p"
        '
        'picFazendaCliente
        '
        Me.picFazendaCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFazendaCliente.Image = CType(resources.GetObject("picFazendaCliente.Image"), System.Drawing.Image)
        Me.picFazendaCliente.Location = New System.Drawing.Point(262, 191)
        Me.picFazendaCliente.Name = "picFazendaCliente"
        Me.picFazendaCliente.Size = New System.Drawing.Size(34, 24)
        Me.picFazendaCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFazendaCliente.TabIndex = 78265
        Me.picFazendaCliente.TabStop = False
        Me.picFazendaCliente.Tag = "p"
        '
        'picEnderecoCobranca
        '
        Me.picEnderecoCobranca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEnderecoCobranca.Image = CType(resources.GetObject("picEnderecoCobranca.Image"), System.Drawing.Image)
        Me.picEnderecoCobranca.Location = New System.Drawing.Point(219, 191)
        Me.picEnderecoCobranca.Name = "picEnderecoCobranca"
        Me.picEnderecoCobranca.Size = New System.Drawing.Size(34, 24)
        Me.picEnderecoCobranca.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEnderecoCobranca.TabIndex = 78264
        Me.picEnderecoCobranca.TabStop = False
        Me.picEnderecoCobranca.Tag = "p"
        '
        'lblProdutosVenda
        '
        Me.lblProdutosVenda.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProdutosVenda.BackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.BorderSize = 0
        Me.lblProdutosVenda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProdutosVenda.ForeColor = System.Drawing.Color.Gray
        Me.lblProdutosVenda.Image = CType(resources.GetObject("lblProdutosVenda.Image"), System.Drawing.Image)
        Me.lblProdutosVenda.Location = New System.Drawing.Point(576, 284)
        Me.lblProdutosVenda.Name = "lblProdutosVenda"
        Me.lblProdutosVenda.Size = New System.Drawing.Size(470, 225)
        Me.lblProdutosVenda.TabIndex = 78253
        Me.lblProdutosVenda.Text = "Não foi encontrado nenhum registro!"
        Me.lblProdutosVenda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblProdutosVenda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblProdutosVenda.UseVisualStyleBackColor = False
        Me.lblProdutosVenda.Visible = False
        '
        'picBusca
        '
        Me.picBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picBusca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBusca.Image = My.Resources.Resources.hashtag
        Me.picBusca.Location = New System.Drawing.Point(560, 125)
        Me.picBusca.Name = "picBusca"
        Me.picBusca.Size = New System.Drawing.Size(92, 34)
        Me.picBusca.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBusca.TabIndex = 78250
        Me.picBusca.TabStop = False
        Me.picBusca.Tag = "d"
        '
        'lstDados
        '
        Me.lstDados.Font = New System.Drawing.Font("Courier New", 15.0!)
        Me.lstDados.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lstDados.FormattingEnabled = True
        Me.lstDados.ItemHeight = 22
        Me.lstDados.Location = New System.Drawing.Point(650, 233)
        Me.lstDados.Name = "lstDados"
        Me.lstDados.Size = New System.Drawing.Size(181, 48)
        Me.lstDados.TabIndex = 78306
        Me.lstDados.Visible = False
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'txtNProd
        '
        Me.txtNProd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNProd.ArrowPersonalized = False
        Me.txtNProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtNProd.BackColor = System.Drawing.Color.Snow
        Me.txtNProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNProd.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtNProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtNProd.Location = New System.Drawing.Point(654, 125)
        Me.txtNProd.MaxLength = 88888
        Me.txtNProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numeros
        Me.txtNProd.MEUDecimais = 2
        Me.txtNProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Útil
        Me.txtNProd.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Maiusculo
        Me.txtNProd.Name = "txtNProd"
        Me.txtNProd.PassaFoco = Nothing
        Me.txtNProd.Size = New System.Drawing.Size(406, 34)
        Me.txtNProd.SizeHeight = 25
        Me.txtNProd.TabIndex = 78305
        Me.txtNProd.UF = Nothing
        Me.txtNProd.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Utilizar
        Me.txtNProd.WaterMarkText = "Nome ou o código do produto."
        '
        'txtBuscaProdutos
        '
        Me.txtBuscaProdutos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuscaProdutos.AutoCompleteList = CType(resources.GetObject("txtBuscaProdutos.AutoCompleteList"), System.Collections.Generic.List(Of String))
        Me.txtBuscaProdutos.CaseSensitive = False
        Me.txtBuscaProdutos.Font = New System.Drawing.Font("Courier New", 20.0!)
        Me.txtBuscaProdutos.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtBuscaProdutos.LigarAutoComplete = True
        Me.txtBuscaProdutos.Location = New System.Drawing.Point(596, 547)
        Me.txtBuscaProdutos.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBuscaProdutos.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBuscaProdutos.MinTypedCharacters = 2
        Me.txtBuscaProdutos.Name = "txtBuscaProdutos"
        Me.txtBuscaProdutos.SelectedIndex = -1
        Me.txtBuscaProdutos.Size = New System.Drawing.Size(348, 38)
        Me.txtBuscaProdutos.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtBuscaProdutos, "Informe o nome ou código interno do produto ou PRESSIONE CTRL + ENTER o formulário" &
        " de pesquisa se abrirá para que tenha outros recursos de busca")
        Me.txtBuscaProdutos.ValorSelecionado = Nothing
        Me.txtBuscaProdutos.Visible = False
        Me.txtBuscaProdutos.WaterMarkText = "Informe o nome ou o código do produto."
        '
        'btnPesquisar
        '
        Me.btnPesquisar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPesquisar.BackColor = System.Drawing.SystemColors.Window
        Me.btnPesquisar.ColorMouseClick = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnPesquisar.ColorMouseEnter = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnPesquisar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPesquisar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnPesquisar.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnPesquisar.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnPesquisar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPesquisar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnPesquisar.ForeColor = System.Drawing.Color.Black
        Me.btnPesquisar.Image = My.Resources.Resources.pesquisar64Preto
        Me.btnPesquisar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPesquisar.Location = New System.Drawing.Point(286, 529)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(270, 74)
        Me.btnPesquisar.TabIndex = 5
        Me.btnPesquisar.Text = "F6 - Pesquisar"
        Me.btnPesquisar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPesquisar, "Este botão serve para pesquisar um Documento existente.")
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'SolarUIButton1
        '
        Me.SolarUIButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButton1.BackColor = System.Drawing.SystemColors.Window
        Me.SolarUIButton1.ColorMouseClick = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarUIButton1.ColorMouseEnter = System.Drawing.SystemColors.GradientInactiveCaption
        Me.SolarUIButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButton1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SolarUIButton1.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarUIButton1.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.SolarUIButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButton1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.SolarUIButton1.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButton1.Image = My.Resources.Resources.cancelarNFCe64Preto
        Me.SolarUIButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SolarUIButton1.Location = New System.Drawing.Point(286, 449)
        Me.SolarUIButton1.Name = "SolarUIButton1"
        Me.SolarUIButton1.Size = New System.Drawing.Size(270, 74)
        Me.SolarUIButton1.TabIndex = 7
        Me.SolarUIButton1.Text = "F4 - Cancelar "
        Me.SolarUIButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.SolarUIButton1, "Este botão serve para cancelar um Documento Não Fiscal." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Antes de clicar neste botão é necess" &
        "ário clicar no botão ao lado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para buscar uma venda existente.")
        Me.SolarUIButton1.UseVisualStyleBackColor = False
        '
        'btnReceber
        '
        Me.btnReceber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReceber.BackColor = System.Drawing.SystemColors.Window
        Me.btnReceber.ColorMouseClick = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnReceber.ColorMouseEnter = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnReceber.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReceber.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnReceber.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnReceber.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnReceber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReceber.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnReceber.ForeColor = System.Drawing.Color.Black
        Me.btnReceber.Image = My.Resources.Resources.cifrao64Verde
        Me.btnReceber.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReceber.Location = New System.Drawing.Point(6, 609)
        Me.btnReceber.Name = "btnReceber"
        Me.btnReceber.Size = New System.Drawing.Size(550, 90)
        Me.btnReceber.TabIndex = 4
        Me.btnReceber.Text = "F10 - Receber documento e Finalizar."
        Me.btnReceber.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnReceber, "Clique neste Botão para Efetuar o Recebimento da Operação")
        Me.btnReceber.UseVisualStyleBackColor = False
        '
        'btnCancelarItem
        '
        Me.btnCancelarItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancelarItem.BackColor = System.Drawing.SystemColors.Window
        Me.btnCancelarItem.ColorMouseClick = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnCancelarItem.ColorMouseEnter = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCancelarItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelarItem.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnCancelarItem.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnCancelarItem.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCancelarItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelarItem.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancelarItem.ForeColor = System.Drawing.Color.Black
        Me.btnCancelarItem.Image = My.Resources.Resources.lixeira64Preto
        Me.btnCancelarItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelarItem.Location = New System.Drawing.Point(6, 449)
        Me.btnCancelarItem.Name = "btnCancelarItem"
        Me.btnCancelarItem.Size = New System.Drawing.Size(270, 74)
        Me.btnCancelarItem.TabIndex = 6
        Me.btnCancelarItem.Text = "F3 - Cancelar Item"
        Me.btnCancelarItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCancelarItem, "Escolha um Item da Venda e clique neste botão para excluir ele da relação")
        Me.btnCancelarItem.UseVisualStyleBackColor = False
        '
        'btnLimpar
        '
        Me.btnLimpar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLimpar.BackColor = System.Drawing.SystemColors.Window
        Me.btnLimpar.ColorMouseClick = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnLimpar.ColorMouseEnter = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnLimpar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimpar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnLimpar.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnLimpar.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnLimpar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpar.ForeColor = System.Drawing.SystemColors.InfoText
        Me.btnLimpar.Image = My.Resources.Resources.Desistir64Preto
        Me.btnLimpar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLimpar.Location = New System.Drawing.Point(6, 529)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(270, 74)
        Me.btnLimpar.TabIndex = 5
        Me.btnLimpar.Text = "F5 - Desfazer  Abandonar"
        Me.btnLimpar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnLimpar, "Clique neste botão se sua intenção é de liberar o Caixa para outra venda.")
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'txtObsDiversas
        '
        Me.txtObsDiversas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtObsDiversas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObsDiversas.ArrowPersonalized = False
        Me.txtObsDiversas.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtObsDiversas.BackColor = System.Drawing.SystemColors.Window
        Me.txtObsDiversas.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtObsDiversas.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObsDiversas.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObsDiversas.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObsDiversas.Location = New System.Drawing.Point(18, 383)
        Me.txtObsDiversas.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numeros
        Me.txtObsDiversas.MEUDecimais = 2
        Me.txtObsDiversas.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObsDiversas.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObsDiversas.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Obrigatório
        Me.txtObsDiversas.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtObsDiversas.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObsDiversas.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Maiusculo
        Me.txtObsDiversas.Multiline = True
        Me.txtObsDiversas.Name = "txtObsDiversas"
        Me.txtObsDiversas.PassaFoco = Nothing
        Me.txtObsDiversas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObsDiversas.Size = New System.Drawing.Size(538, 61)
        Me.txtObsDiversas.SizeHeight = 25
        Me.txtObsDiversas.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtObsDiversas, "Pressione Simultâneamente as teclas CTRL+ENTER para pesquisar produtos." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ou a" &
        " tecla TAB para ir para o campo de busca rápida de produtos.")
        Me.txtObsDiversas.UF = Nothing
        Me.txtObsDiversas.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtObsDiversas.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Utilizar
        Me.txtObsDiversas.WaterMarkText = "Opcional"
        '
        'cboCCusto
        '
        Me.cboCCusto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCCusto.ArrowPersonalized = False
        Me.cboCCusto.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cboCCusto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCCusto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCCusto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCCusto.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboCCusto.FormattingEnabled = True
        Me.cboCCusto.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCCusto.ItemHeight = 17
        Me.cboCCusto.Location = New System.Drawing.Point(349, 319)
        Me.cboCCusto.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Numeros
        Me.cboCCusto.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCCusto.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCCusto.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboCCusto.MEUWatermark = "Opcional"
        Me.cboCCusto.Name = "cboCCusto"
        Me.cboCCusto.PassaFoco = Nothing
        Me.cboCCusto.Size = New System.Drawing.Size(207, 25)
        Me.cboCCusto.SizeHeight = 25
        Me.cboCCusto.TabIndex = 78280
        Me.cboCCusto.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCCusto.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nao
        Me.cboCCusto.WaterMarkText = "Opcional"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(226, 322)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(123, 19)
        Me.SolarLabel3.TabIndex = 78281
        Me.SolarLabel3.Text = "Centro de Custos :"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(288, 290)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(264, 19)
        Me.SolarLabel1.TabIndex = 78279
        Me.SolarLabel1.Text = "Opções do Cadastro da Operação Interna"
        '
        'SolarUIButtonRodape1
        '
        Me.SolarUIButtonRodape1.AutoSize = True
        Me.SolarUIButtonRodape1.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape1.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape1.Image = CType(resources.GetObject("SolarUIButtonRodape1.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(6, 284)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 78278
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'txtCCoi
        '
        Me.txtCCoi.AutoCompleteList = CType(resources.GetObject("txtCCoi.AutoCompleteList"), System.Collections.Generic.List(Of String))
        Me.txtCCoi.CaseSensitive = False
        Me.txtCCoi.Font = New System.Drawing.Font("Courier New", 15.0!)
        Me.txtCCoi.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtCCoi.LigarAutoComplete = True
        Me.txtCCoi.Location = New System.Drawing.Point(18, 252)
        Me.txtCCoi.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCoi.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCoi.MinTypedCharacters = 2
        Me.txtCCoi.Name = "txtCCoi"
        Me.txtCCoi.SelectedIndex = -1
        Me.txtCCoi.Size = New System.Drawing.Size(485, 30)
        Me.txtCCoi.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtCCoi, resources.GetString("txtCCoi.ToolTip"))
        Me.txtCCoi.ValorSelecionado = Nothing
        Me.txtCCoi.WaterMarkText = "Descrição ou o código do C.O.I"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(354, 196)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(200, 19)
        Me.SolarLabel2.TabIndex = 78273
        Me.SolarLabel2.Text = "Opções do Cadastro do Cliente"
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
        Me.SolarUIButtonRodape2.Image = CType(resources.GetObject("SolarUIButtonRodape2.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(302, 191)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 78271
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'txtCClifor
        '
        Me.txtCClifor.AutoCompleteList = CType(resources.GetObject("txtCClifor.AutoCompleteList"), System.Collections.Generic.List(Of String))
        Me.txtCClifor.CaseSensitive = False
        Me.txtCClifor.Font = New System.Drawing.Font("Courier New", 15.0!)
        Me.txtCClifor.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtCClifor.LigarAutoComplete = True
        Me.txtCClifor.Location = New System.Drawing.Point(18, 156)
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MinTypedCharacters = 2
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.SelectedIndex = -1
        Me.txtCClifor.Size = New System.Drawing.Size(485, 30)
        Me.txtCClifor.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Informe o nome ou código interno do cliente ou PRESSIONE ENTER o formulário de p" &
        "esquisa se abrirá para que tenha outros recursos de busca")
        Me.txtCClifor.ValorSelecionado = Nothing
        Me.txtCClifor.WaterMarkText = "Nome ou o código do cliente"
        '
        'SolarPanel4
        '
        Me.SolarPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel4.Controls.Add(Me.Label53)
        Me.SolarPanel4.Controls.Add(Me.lblItens)
        Me.SolarPanel4.Controls.Add(Me.Label27)
        Me.SolarPanel4.Controls.Add(Me.Label23)
        Me.SolarPanel4.Controls.Add(Me.lblVersao)
        Me.SolarPanel4.Controls.Add(Me.Label26)
        Me.SolarPanel4.Controls.Add(Me.Label24)
        Me.SolarPanel4.Controls.Add(Me.Label25)
        Me.SolarPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel4.Location = New System.Drawing.Point(0, 700)
        Me.SolarPanel4.Name = "SolarPanel4"
        Me.SolarPanel4.Size = New System.Drawing.Size(1065, 28)
        Me.SolarPanel4.TabIndex = 78243
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Cyan
        Me.Label53.Location = New System.Drawing.Point(946, 9)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(116, 13)
        Me.Label53.TabIndex = 78245
        Me.Label53.Text = "Pesquisar Produtos"
        Me.ToolTip1.SetToolTip(Me.Label53, "Abre uma janela de pesquisa rápida de produtos.")
        '
        'lblItens
        '
        Me.lblItens.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblItens.AutoSize = True
        Me.lblItens.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblItens.ForeColor = System.Drawing.Color.White
        Me.lblItens.Location = New System.Drawing.Point(200, 7)
        Me.lblItens.Name = "lblItens"
        Me.lblItens.Size = New System.Drawing.Size(82, 14)
        Me.lblItens.TabIndex = 78244
        Me.lblItens.Text = "Total Itens : 000"
        Me.lblItens.Visible = False
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(296, 7)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(71, 14)
        Me.Label27.TabIndex = 78243
        Me.Label27.Text = "F12 - Imprimir"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(493, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 14)
        Me.Label23.TabIndex = 78103
        Me.Label23.Text = "Código do Caixa : 0"
        Me.ToolTip1.SetToolTip(Me.Label23, "Clique aqui para informar o código do caixa para este usuário logado.")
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
        Me.lblVersao.TabIndex = 78102
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label26.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(608, 9)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(94, 14)
        Me.Label26.TabIndex = 78101
        Me.Label26.Text = "Código do PDV : 0"
        Me.ToolTip1.SetToolTip(Me.Label26, "Clique aqui para informar o código do pdv para este usuário logado.")
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(714, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(117, 17)
        Me.Label24.TabIndex = 29
        Me.Label24.Text = "Usuário Logado : "
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(12, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(0, 20)
        Me.Label25.TabIndex = 28
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox8)
        Me.SolarBarraMenu.Controls.Add(Me.Label16)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox6)
        Me.SolarBarraMenu.Controls.Add(Me.chpPrint1a1)
        Me.SolarBarraMenu.Controls.Add(Me.dtEmis)
        Me.SolarBarraMenu.Controls.Add(Me.Label30)
        Me.SolarBarraMenu.Controls.Add(Me.Label6)
        Me.SolarBarraMenu.Controls.Add(Me.Label15)
        Me.SolarBarraMenu.Controls.Add(Me.chkImpedirImpressao)
        Me.SolarBarraMenu.Controls.Add(Me.Label17)
        Me.SolarBarraMenu.Controls.Add(Me.Label18)
        Me.SolarBarraMenu.Controls.Add(Me.Label19)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox4)
        Me.SolarBarraMenu.Controls.Add(Me.Label22)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel3)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox5)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1065, 77)
        Me.SolarBarraMenu.TabIndex = 78242
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(393, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 17)
        Me.Label16.TabIndex = 78102
        Me.Label16.Text = "F9 - Sangria"
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(569, 37)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 78242
        Me.PictureBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Clique aqui para Re-imprimir seu documento não fiscal")
        '
        'chpPrint1a1
        '
        Me.chpPrint1a1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chpPrint1a1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.chpPrint1a1.ForeColor = System.Drawing.Color.White
        Me.chpPrint1a1.Location = New System.Drawing.Point(604, 48)
        Me.chpPrint1a1.Name = "chpPrint1a1"
        Me.chpPrint1a1.Size = New System.Drawing.Size(135, 30)
        Me.chpPrint1a1.TabIndex = 78243
        Me.chpPrint1a1.Tag = "processar"
        Me.chpPrint1a1.Text = "Uma impressão para cada Item"
        '
        'dtEmis
        '
        Me.dtEmis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEmis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEmis.Location = New System.Drawing.Point(635, 11)
        Me.dtEmis.Name = "dtEmis"
        Me.dtEmis.Size = New System.Drawing.Size(97, 20)
        Me.dtEmis.TabIndex = 78106
        Me.ToolTip1.SetToolTip(Me.dtEmis, "Alterar a data de Emissão do seu Documento.")
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(566, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 17)
        Me.Label30.TabIndex = 78105
        Me.Label30.Text = "Emissão : "
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(356, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(166, 42)
        Me.Label6.TabIndex = 78104
        Me.Label6.Text = "NÃO FISCAL"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label15.ForeColor = System.Drawing.Color.Lime
        Me.Label15.Location = New System.Drawing.Point(393, 57)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(114, 17)
        Me.Label15.TabIndex = 78103
        Me.Label15.Text = "F11 - Suprimento"
        '
        'chkImpedirImpressao
        '
        Me.chkImpedirImpressao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkImpedirImpressao.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.chkImpedirImpressao.ForeColor = System.Drawing.Color.White
        Me.chkImpedirImpressao.Location = New System.Drawing.Point(604, 30)
        Me.chkImpedirImpressao.Name = "chkImpedirImpressao"
        Me.chkImpedirImpressao.Size = New System.Drawing.Size(135, 16)
        Me.chkImpedirImpressao.TabIndex = 78241
        Me.chkImpedirImpressao.Tag = "processar"
        Me.chkImpedirImpressao.Text = "Impedir Impressão"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(271, 57)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 17)
        Me.Label17.TabIndex = 78101
        Me.Label17.Text = "F8 - Fechar Caixa"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(162, 57)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(103, 17)
        Me.Label18.TabIndex = 78100
        Me.Label18.Text = "F7 - Abrir Caixa"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(3, 57)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(153, 17)
        Me.Label19.TabIndex = 78099
        Me.Label19.Text = "F2 - Alterar Quantidade"
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(744, 9)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(258, 65)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 19
        Me.PictureBox4.TabStop = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(44, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(483, 42)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Ponto de Vendas (PDV) -"
        '
        'SolarPanel3
        '
        Me.SolarPanel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel3.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel3.Controls.Add(Me.Button1)
        Me.SolarPanel3.Controls.Add(Me.Button2)
        Me.SolarPanel3.Location = New System.Drawing.Point(1008, 9)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel3.TabIndex = 17
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.minimize16Branco11
        Me.Button1.Location = New System.Drawing.Point(3, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 22)
        Me.Button1.TabIndex = 78129
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.close16Branco1
        Me.Button2.Location = New System.Drawing.Point(27, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 22)
        Me.Button2.TabIndex = 78128
        Me.Button2.UseVisualStyleBackColor = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(4, 3)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(36, 42)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 16
        Me.PictureBox5.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Image = My.Resources.Resources.lixeira16Preto
        Me.PictureBox8.Location = New System.Drawing.Point(569, 60)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(21, 17)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 78244
        Me.PictureBox8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox8, "Deletar a impressora padrão definida para Impressões Individuais")
        '
        'frmPontodeVendasNaoFiscal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1065, 728)
        Me.Controls.Add(Me.lstDados)
        Me.Controls.Add(Me.txtNProd)
        Me.Controls.Add(Me.txtBuscaProdutos)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblFiscal)
        Me.Controls.Add(Me.lblFisico)
        Me.Controls.Add(Me.SolarLabel6)
        Me.Controls.Add(Me.SolarLabel5)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.SolarUIButton1)
        Me.Controls.Add(Me.btnReceber)
        Me.Controls.Add(Me.btnCancelarItem)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtObsDiversas)
        Me.Controls.Add(Me.SolarLabel4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboCCusto)
        Me.Controls.Add(Me.SolarLabel3)
        Me.Controls.Add(Me.SolarLabel1)
        Me.Controls.Add(Me.SolarUIButtonRodape1)
        Me.Controls.Add(Me.picInfoCoi)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.txtCCoi)
        Me.Controls.Add(Me.SolarLabel2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.SolarUIButtonRodape2)
        Me.Controls.Add(Me.picInfoCliente)
        Me.Controls.Add(Me.picStatus)
        Me.Controls.Add(Me.picFaturarAcima)
        Me.Controls.Add(Me.picVIp)
        Me.Controls.Add(Me.picObsdoCliente)
        Me.Controls.Add(Me.picFazendaCliente)
        Me.Controls.Add(Me.picEnderecoCobranca)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txtCClifor)
        Me.Controls.Add(Me.lblProdutosVenda)
        Me.Controls.Add(Me.txtVTotal)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtVOutro)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtVDesc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSubTotal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgvProdutos)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.picBusca)
        Me.Controls.Add(Me.lblNProd)
        Me.Controls.Add(Me.txtDoc)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.SolarPanel4)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1065, 718)
        Me.Name = "frmPontodeVendasNaoFiscal"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ponto de Vendas (Não Fiscal)"
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInfoCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFaturarAcima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVIp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picObsdoCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFazendaCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnderecoCobranca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBusca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel4.ResumeLayout(False)
        Me.SolarPanel4.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarBarraMenu.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel3.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
