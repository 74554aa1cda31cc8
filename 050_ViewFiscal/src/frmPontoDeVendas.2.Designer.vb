Partial Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é necessário pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPontoDeVendas))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.txtDoc = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSubTotal = New System.Windows.Forms.TextBox()
        Me.txtVDesc = New System.Windows.Forms.TextBox()
        Me.txtVOutro = New System.Windows.Forms.TextBox()
        Me.txtVTotal = New System.Windows.Forms.TextBox()
        Me.lblCodigoPDV = New System.Windows.Forms.Label()
        Me.lblCodigoCaixa = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblFisico = New System.Windows.Forms.Label()
        Me.lblFiscal = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.picImgProduto = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.dtEmis = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.optZeus = New System.Windows.Forms.RadioButton()
        Me.optUninfe = New System.Windows.Forms.RadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cboVersaoNFe = New Solar.Core.SolarComboBox_()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnPesquisar = New Solar.Core.SolarUIButton()
        Me.SolarUIButton1 = New Solar.Core.SolarUIButton()
        Me.btnReceber = New Solar.Core.SolarUIButton()
        Me.btnCancelarItem = New Solar.Core.SolarUIButton()
        Me.btnLimpar = New Solar.Core.SolarUIButton()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblNProd = New System.Windows.Forms.Label()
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
        Me.DescANP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblTipoEmissao = New System.Windows.Forms.Label()
        Me.lblAmbiente = New System.Windows.Forms.Label()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.lblProdutosVenda = New System.Windows.Forms.Button()
        Me.picBusca = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lstDados = New System.Windows.Forms.ListBox()
        Me.txtNProd = New Solar.Core.SolarTextBox_()
        Me.txtBuscaProdutos = New Solar.Core.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chkProcessar = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.SolarPanel4 = New Solar.Core.SolarPanel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.chkImpedirImpressao = New System.Windows.Forms.CheckBox()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImgProduto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBusca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarBarraMenu.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel3.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarPanel4.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 0)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 712)
        Me.lblLeft.TabIndex = 78182
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1061, 0)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 712)
        Me.lblRight.TabIndex = 78181
        '
        'txtDoc
        '
        Me.txtDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 22.75!, System.Drawing.FontStyle.Bold)
        Me.txtDoc.ForeColor = System.Drawing.Color.White
        Me.txtDoc.Location = New System.Drawing.Point(866, 78)
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.Size = New System.Drawing.Size(192, 44)
        Me.txtDoc.TabIndex = 78186
        Me.txtDoc.Text = "Caixa Livre"
        Me.txtDoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSubTotal
        '
        Me.txtSubTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtSubTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSubTotal.Font = New System.Drawing.Font("Segoe UI", 17.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubTotal.ForeColor = System.Drawing.Color.White
        Me.txtSubTotal.Location = New System.Drawing.Point(633, 620)
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.Size = New System.Drawing.Size(40, 31)
        Me.txtSubTotal.TabIndex = 78225
        Me.txtSubTotal.Text = "0,00"
        Me.txtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSubTotal, "SubTotal do Documento")
        '
        'txtVDesc
        '
        Me.txtVDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtVDesc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVDesc.Font = New System.Drawing.Font("Segoe UI", 17.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVDesc.ForeColor = System.Drawing.Color.White
        Me.txtVDesc.Location = New System.Drawing.Point(743, 620)
        Me.txtVDesc.Name = "txtVDesc"
        Me.txtVDesc.Size = New System.Drawing.Size(117, 31)
        Me.txtVDesc.TabIndex = 78227
        Me.txtVDesc.Text = "0,00"
        Me.txtVDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtVDesc, resources.GetString("txtVDesc.ToolTip"))
        '
        'txtVOutro
        '
        Me.txtVOutro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVOutro.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtVOutro.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVOutro.Font = New System.Drawing.Font("Segoe UI", 17.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVOutro.ForeColor = System.Drawing.Color.White
        Me.txtVOutro.Location = New System.Drawing.Point(934, 620)
        Me.txtVOutro.Name = "txtVOutro"
        Me.txtVOutro.Size = New System.Drawing.Size(117, 31)
        Me.txtVOutro.TabIndex = 78229
        Me.txtVOutro.Text = "0,00"
        Me.txtVOutro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtVOutro, resources.GetString("txtVOutro.ToolTip"))
        '
        'txtVTotal
        '
        Me.txtVTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtVTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVTotal.Font = New System.Drawing.Font("Segoe UI", 22.25!)
        Me.txtVTotal.ForeColor = System.Drawing.Color.White
        Me.txtVTotal.Location = New System.Drawing.Point(717, 662)
        Me.txtVTotal.Name = "txtVTotal"
        Me.txtVTotal.Size = New System.Drawing.Size(334, 40)
        Me.txtVTotal.TabIndex = 78231
        Me.txtVTotal.Text = "0,00"
        Me.txtVTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtVTotal, "Total do Documento.")
        '
        'lblCodigoPDV
        '
        Me.lblCodigoPDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCodigoPDV.AutoSize = True
        Me.lblCodigoPDV.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblCodigoPDV.ForeColor = System.Drawing.Color.White
        Me.lblCodigoPDV.Location = New System.Drawing.Point(608, 7)
        Me.lblCodigoPDV.Name = "lblCodigoPDV"
        Me.lblCodigoPDV.Size = New System.Drawing.Size(94, 14)
        Me.lblCodigoPDV.TabIndex = 78100
        Me.lblCodigoPDV.Text = "Código do PDV : 0"
        Me.ToolTip1.SetToolTip(Me.lblCodigoPDV, "Clique aqui e informe o seu código de PDV. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(E" & _
                "ste se refere ao número atribuído ao terminal conectado)")
        '
        'lblCodigoCaixa
        '
        Me.lblCodigoCaixa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCodigoCaixa.AutoSize = True
        Me.lblCodigoCaixa.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblCodigoCaixa.ForeColor = System.Drawing.Color.White
        Me.lblCodigoCaixa.Location = New System.Drawing.Point(492, 7)
        Me.lblCodigoCaixa.Name = "lblCodigoCaixa"
        Me.lblCodigoCaixa.Size = New System.Drawing.Size(100, 14)
        Me.lblCodigoCaixa.TabIndex = 78099
        Me.lblCodigoCaixa.Text = "Código do Caixa : 0"
        Me.ToolTip1.SetToolTip(Me.lblCodigoCaixa, "Clique aqui e informe o seu código de Caixa.")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.Lime
        Me.Label14.Location = New System.Drawing.Point(393, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(114, 17)
        Me.Label14.TabIndex = 78103
        Me.Label14.Text = "F11 - Suprimento"
        Me.ToolTip1.SetToolTip(Me.Label14, "Clique aqui para incluir um valor ao caixa do usuário conectado.")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(511, 57)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 17)
        Me.Label13.TabIndex = 78102
        Me.Label13.Text = "F9 - Sangria"
        Me.ToolTip1.SetToolTip(Me.Label13, "Clique aqui para fazer uma sangria do sando do Caixa Conectado.")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(271, 57)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 17)
        Me.Label12.TabIndex = 78101
        Me.Label12.Text = "F8 - Fechar Caixa"
        Me.ToolTip1.SetToolTip(Me.Label12, "Clique aqui para Fechar o caixa do usuário conectado.")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(162, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(103, 17)
        Me.Label11.TabIndex = 78100
        Me.Label11.Text = "F7 - Abrir Caixa"
        Me.ToolTip1.SetToolTip(Me.Label11, "CLique aqui para abrir o caixa do usuário conectado." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(3, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(153, 17)
        Me.Label10.TabIndex = 78099
        Me.Label10.Text = "F2 - Alterar Quantidade"
        Me.ToolTip1.SetToolTip(Me.Label10, "Clique aqui ou pressione a tecla F2 para alterar a quantidade do produto selecion" & _
                "ado.")
        '
        'lblFisico
        '
        Me.lblFisico.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFisico.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.lblFisico.Font = New System.Drawing.Font("Segoe UI", 12.75!, System.Drawing.FontStyle.Bold)
        Me.lblFisico.ForeColor = System.Drawing.Color.White
        Me.lblFisico.Location = New System.Drawing.Point(721, 78)
        Me.lblFisico.Name = "lblFisico"
        Me.lblFisico.Size = New System.Drawing.Size(71, 44)
        Me.lblFisico.TabIndex = 78242
        Me.lblFisico.Text = "0,00"
        Me.lblFisico.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFisico, "Estoque Físico do Produto Selecionado.")
        '
        'lblFiscal
        '
        Me.lblFiscal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFiscal.BackColor = System.Drawing.Color.Teal
        Me.lblFiscal.Font = New System.Drawing.Font("Segoe UI", 12.75!, System.Drawing.FontStyle.Bold)
        Me.lblFiscal.ForeColor = System.Drawing.Color.White
        Me.lblFiscal.Location = New System.Drawing.Point(794, 78)
        Me.lblFiscal.Name = "lblFiscal"
        Me.lblFiscal.Size = New System.Drawing.Size(71, 44)
        Me.lblFiscal.TabIndex = 78243
        Me.lblFiscal.Text = "0,00"
        Me.lblFiscal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFiscal, "Estoque Fiscal do Produto Selecionado.")
        '
        'PictureBox7
        '
        Me.PictureBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Image = My.Resources.Resources.vassouraBranco32
        Me.PictureBox7.Location = New System.Drawing.Point(873, 634)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(22, 17)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 78302
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Tag = "d"
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "Limpa Seleção de Linha")
        '
        'picImgProduto
        '
        Me.picImgProduto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picImgProduto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picImgProduto.Image = My.Resources.Resources.NFCe
        Me.picImgProduto.Location = New System.Drawing.Point(5, 124)
        Me.picImgProduto.Name = "picImgProduto"
        Me.picImgProduto.Size = New System.Drawing.Size(550, 326)
        Me.picImgProduto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImgProduto.TabIndex = 78217
        Me.picImgProduto.TabStop = False
        Me.picImgProduto.Tag = "d"
        Me.ToolTip1.SetToolTip(Me.picImgProduto, "Clique aqui para recarregar a relação de produtos.")
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = My.Resources.Resources.atualizar128Verde
        Me.PictureBox3.Location = New System.Drawing.Point(422, 182)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(47, 38)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 78191
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Tag = "d"
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Clique aqui para recarregar a relação de produtos.")
        Me.PictureBox3.Visible = False
        '
        'dtEmis
        '
        Me.dtEmis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEmis.Location = New System.Drawing.Point(117, 37)
        Me.dtEmis.Name = "dtEmis"
        Me.dtEmis.Size = New System.Drawing.Size(97, 20)
        Me.dtEmis.TabIndex = 78248
        Me.ToolTip1.SetToolTip(Me.dtEmis, "Alterar a data de Emissão do seu Documento.")
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label29.ForeColor = System.Drawing.Color.Yellow
        Me.Label29.Location = New System.Drawing.Point(393, 40)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(194, 17)
        Me.Label29.TabIndex = 78246
        Me.Label29.Text = "CTRL + F - Informar CPF/CNPJ"
        Me.ToolTip1.SetToolTip(Me.Label29, resources.GetString("Label29.ToolTip"))
        '
        'optZeus
        '
        Me.optZeus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optZeus.Checked = True
        Me.optZeus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optZeus.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optZeus.ForeColor = System.Drawing.Color.White
        Me.optZeus.Location = New System.Drawing.Point(1003, 57)
        Me.optZeus.Name = "optZeus"
        Me.optZeus.Size = New System.Drawing.Size(49, 18)
        Me.optZeus.TabIndex = 78245
        Me.optZeus.TabStop = True
        Me.optZeus.Text = "Zeus"
        Me.ToolTip1.SetToolTip(Me.optZeus, "Usando o Zeus " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este valor pode ser manipulado pela chave de Configuração 608")
        '
        'optUninfe
        '
        Me.optUninfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optUninfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optUninfe.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optUninfe.ForeColor = System.Drawing.Color.White
        Me.optUninfe.Location = New System.Drawing.Point(1003, 39)
        Me.optUninfe.Name = "optUninfe"
        Me.optUninfe.Size = New System.Drawing.Size(49, 18)
        Me.optUninfe.TabIndex = 78243
        Me.optUninfe.Text = "Uninfe"
        Me.ToolTip1.SetToolTip(Me.optUninfe, "Usando o Uninfe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este valor pode ser manipulado pela chave de Configuração 608")
        Me.optUninfe.Visible = False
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
        Me.ToolTip1.SetToolTip(Me.Label15, "Clique aqui para incluir um valor ao caixa do usuário conectado.")
        '
        'cboVersaoNFe
        '
        Me.cboVersaoNFe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboVersaoNFe.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboVersaoNFe.ArrowPersonalized = False
        Me.cboVersaoNFe.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.[Default]
        Me.cboVersaoNFe.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboVersaoNFe.BorderColor = System.Drawing.Color.Red
        Me.cboVersaoNFe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVersaoNFe.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboVersaoNFe.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboVersaoNFe.FormattingEnabled = True
        Me.cboVersaoNFe.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboVersaoNFe.ItemHeight = 17
        Me.cboVersaoNFe.Items.AddRange(New Object() {"3.10", "4.00"})
        Me.cboVersaoNFe.Location = New System.Drawing.Point(629, 39)
        Me.cboVersaoNFe.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboVersaoNFe.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboVersaoNFe.MEULostFocusColor = System.Drawing.Color.White
        Me.cboVersaoNFe.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboVersaoNFe.MEUWatermark = "Opcional"
        Me.cboVersaoNFe.Name = "cboVersaoNFe"
        Me.cboVersaoNFe.PassaFoco = Nothing
        Me.cboVersaoNFe.Size = New System.Drawing.Size(51, 25)
        Me.cboVersaoNFe.SizeHeight = 25
        Me.cboVersaoNFe.TabIndex = 78238
        Me.ToolTip1.SetToolTip(Me.cboVersaoNFe, "Versão para Envio de NFC-e")
        Me.cboVersaoNFe.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboVersaoNFe.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.None
        Me.cboVersaoNFe.WaterMarkText = "Opcional"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(517, 57)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 17)
        Me.Label16.TabIndex = 78102
        Me.Label16.Text = "F9 - Sangria"
        Me.ToolTip1.SetToolTip(Me.Label16, "Clique aqui para fazer uma sangria do sando do Caixa Conectado.")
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
        Me.ToolTip1.SetToolTip(Me.Label17, "Clique aqui para Fechar o caixa do usuário conectado.")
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
        Me.ToolTip1.SetToolTip(Me.Label18, "CLique aqui para abrir o caixa do usuário conectado." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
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
        Me.ToolTip1.SetToolTip(Me.Label19, "Clique aqui ou pressione a tecla F2 para alterar a quantidade do produto selecion" & _
                "ado.")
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
        Me.btnPesquisar.Location = New System.Drawing.Point(285, 536)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(270, 74)
        Me.btnPesquisar.TabIndex = 78221
        Me.btnPesquisar.Text = "F6 - Pesquisar Nota"
        Me.btnPesquisar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPesquisar, "Este botão serve para pesquisar uma NFC-e existente.")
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
        Me.SolarUIButton1.Location = New System.Drawing.Point(285, 456)
        Me.SolarUIButton1.Name = "SolarUIButton1"
        Me.SolarUIButton1.Size = New System.Drawing.Size(270, 74)
        Me.SolarUIButton1.TabIndex = 78220
        Me.SolarUIButton1.Text = "F4 - Cancelar Nota"
        Me.SolarUIButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.SolarUIButton1, "Este botão serve para cancelar uma NFC-e." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Antes de clicar neste botão é neces" & _
                "sário clicar no botão ao lado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para buscar uma venda existente.")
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
        Me.btnReceber.Location = New System.Drawing.Point(5, 616)
        Me.btnReceber.Name = "btnReceber"
        Me.btnReceber.Size = New System.Drawing.Size(550, 90)
        Me.btnReceber.TabIndex = 78219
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
        Me.btnCancelarItem.Location = New System.Drawing.Point(5, 456)
        Me.btnCancelarItem.Name = "btnCancelarItem"
        Me.btnCancelarItem.Size = New System.Drawing.Size(270, 74)
        Me.btnCancelarItem.TabIndex = 78218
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
        Me.btnLimpar.Location = New System.Drawing.Point(5, 536)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(270, 74)
        Me.btnLimpar.TabIndex = 78214
        Me.btnLimpar.Text = "F5 - Desfazer  Abandonar"
        Me.btnLimpar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnLimpar, "Clique neste botão se sua intenção é de liberar o Caixa para outra venda.")
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Cyan
        Me.Label53.Location = New System.Drawing.Point(170, 7)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(116, 13)
        Me.Label53.TabIndex = 78244
        Me.Label53.Text = "Pesquisar Produtos"
        Me.ToolTip1.SetToolTip(Me.Label53, "Abre uma janela de pesquisa rápida de produtos.")
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(373, 3)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 78242
        Me.PictureBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Clique aqui para Re-imprimir sua Nota Fiscal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ou pressione F12 do seu tecl" & _
                "ado.")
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
        'lblNProd
        '
        Me.lblNProd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNProd.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblNProd.Font = New System.Drawing.Font("Segoe UI", 22.75!, System.Drawing.FontStyle.Bold)
        Me.lblNProd.ForeColor = System.Drawing.Color.White
        Me.lblNProd.Location = New System.Drawing.Point(5, 78)
        Me.lblNProd.Name = "lblNProd"
        Me.lblNProd.Size = New System.Drawing.Size(714, 44)
        Me.lblNProd.TabIndex = 78187
        Me.lblNProd.Text = "Informe o nome ou o código do produto."
        Me.lblNProd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvProdutos.ColumnHeadersHeight = 50
        Me.dgvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CProd, Me.Ref, Me.NProd, Me.UN, Me.qCOM, Me.vUnCom, Me.vProd, Me.CST, Me.CFOP, Me.MI, Me.deletar, Me.CMC, Me.VUnTrib, Me.QTrib, Me.NCM, Me.CEST, Me.ANP, Me.cEAN, Me.cEANTrib, Me.uTrib, Me.vFrete, Me.vSeg, Me.vDesc, Me.vOutro, Me.indTot, Me.produto_especifico, Me.vTotTrib, Me.vBC, Me.pICMS, Me.vICMS, Me.pMVAST, Me.pRedBCST, Me.vICMSST, Me.vBCST, Me.pICMSST, Me.pRedBC, Me.cEnq, Me.vBCIPI, Me.pIPI, Me.vIPI, Me.qUnid, Me.vUnid, Me.CSTPis, Me.vBCPis, Me.pPIS, Me.vPIS, Me.CSTCOFINS, Me.vBCCofins, Me.pCOFINS, Me.vCOFINS, Me.vBCUFDest, Me.pFCPUFDest, Me.pICMSUFDest, Me.pICMSInter, Me.pICMSInterPart, Me.vFCPUFDest, Me.vICMSUFDest, Me.vICMSUFRemet, Me.orig, Me.Retirado, Me.Saldo, Me.ID, Me.Origem1, Me.CUSTO, Me.LUCRO, Me.FEDERAIS, Me.DescANP})
        Me.dgvProdutos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProdutos.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgvProdutos.EnableHeadersVisualStyles = False
        Me.dgvProdutos.GridColor = System.Drawing.Color.White
        Me.dgvProdutos.Location = New System.Drawing.Point(559, 165)
        Me.dgvProdutos.MultiSelect = False
        Me.dgvProdutos.Name = "dgvProdutos"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvProdutos.RowHeadersVisible = False
        Me.dgvProdutos.RowHeadersWidth = 50
        Me.dgvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProdutos.Size = New System.Drawing.Size(499, 445)
        Me.dgvProdutos.TabIndex = 78222
        '
        'CProd
        '
        Me.CProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProd.DataPropertyName = "CProd"
        DataGridViewCellStyle13.Format = "00000"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.CProd.DefaultCellStyle = DataGridViewCellStyle13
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
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N4"
        DataGridViewCellStyle14.NullValue = "0"
        Me.qCOM.DefaultCellStyle = DataGridViewCellStyle14
        Me.qCOM.HeaderText = "QTDE."
        Me.qCOM.Name = "qCOM"
        Me.qCOM.ToolTipText = "Para alterar a quantidade digite o valor neste campo e pressione ENTER."
        '
        'vUnCom
        '
        Me.vUnCom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vUnCom.DataPropertyName = "vUnCom"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N10"
        DataGridViewCellStyle4.NullValue = "0"
        Me.vUnCom.DefaultCellStyle = DataGridViewCellStyle4
        Me.vUnCom.HeaderText = "$ UNIT."
        Me.vUnCom.Name = "vUnCom"
        Me.vUnCom.ToolTipText = "Para alterar o valor unitário digite o valor neste campo e pressione ENTER."
        Me.vUnCom.Width = 120
        '
        'vProd
        '
        Me.vProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vProd.DataPropertyName = "vProd"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.vProd.DefaultCellStyle = DataGridViewCellStyle5
        Me.vProd.HeaderText = "$ TOTAL"
        Me.vProd.Name = "vProd"
        Me.vProd.ReadOnly = True
        Me.vProd.Width = 120
        '
        'CST
        '
        Me.CST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CST.DataPropertyName = "CST"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "000"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.CST.DefaultCellStyle = DataGridViewCellStyle6
        Me.CST.HeaderText = "CST"
        Me.CST.Name = "CST"
        Me.CST.Visible = False
        Me.CST.Width = 60
        '
        'CFOP
        '
        Me.CFOP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CFOP.DataPropertyName = "CFOP"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "0000"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.CFOP.DefaultCellStyle = DataGridViewCellStyle7
        Me.CFOP.HeaderText = "CFOP"
        Me.CFOP.Name = "CFOP"
        Me.CFOP.Visible = False
        Me.CFOP.Width = 60
        '
        'MI
        '
        Me.MI.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MI.DataPropertyName = "MI"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.MI.DefaultCellStyle = DataGridViewCellStyle8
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
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "0"
        Me.CMC.DefaultCellStyle = DataGridViewCellStyle9
        Me.CMC.HeaderText = "CMC"
        Me.CMC.Name = "CMC"
        Me.CMC.ReadOnly = True
        Me.CMC.Visible = False
        Me.CMC.Width = 70
        '
        'VUnTrib
        '
        Me.VUnTrib.DataPropertyName = "VUnTrib"
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = "0"
        Me.VUnTrib.DefaultCellStyle = DataGridViewCellStyle15
        Me.VUnTrib.HeaderText = "VUnTrib"
        Me.VUnTrib.Name = "VUnTrib"
        Me.VUnTrib.ReadOnly = True
        Me.VUnTrib.Visible = False
        Me.VUnTrib.Width = 89
        '
        'QTrib
        '
        Me.QTrib.DataPropertyName = "QTrib"
        Me.QTrib.HeaderText = "QTrib"
        Me.QTrib.Name = "QTrib"
        Me.QTrib.ReadOnly = True
        Me.QTrib.Visible = False
        Me.QTrib.Width = 71
        '
        'NCM
        '
        Me.NCM.DataPropertyName = "NCM"
        Me.NCM.HeaderText = "NCM"
        Me.NCM.Name = "NCM"
        Me.NCM.ReadOnly = True
        Me.NCM.Visible = False
        Me.NCM.Width = 69
        '
        'CEST
        '
        Me.CEST.DataPropertyName = "CEST"
        Me.CEST.HeaderText = "CEST"
        Me.CEST.Name = "CEST"
        Me.CEST.ReadOnly = True
        Me.CEST.Visible = False
        Me.CEST.Width = 76
        '
        'ANP
        '
        Me.ANP.DataPropertyName = "ANP"
        Me.ANP.HeaderText = "ANP"
        Me.ANP.Name = "ANP"
        Me.ANP.ReadOnly = True
        Me.ANP.Visible = False
        Me.ANP.Width = 66
        '
        'cEAN
        '
        Me.cEAN.DataPropertyName = "cEAN"
        Me.cEAN.HeaderText = "cEAN"
        Me.cEAN.Name = "cEAN"
        Me.cEAN.ReadOnly = True
        Me.cEAN.Visible = False
        Me.cEAN.Width = 74
        '
        'cEANTrib
        '
        Me.cEANTrib.DataPropertyName = "cEANTrib"
        Me.cEANTrib.HeaderText = "cEANTrib"
        Me.cEANTrib.Name = "cEANTrib"
        Me.cEANTrib.ReadOnly = True
        Me.cEANTrib.Visible = False
        '
        'uTrib
        '
        Me.uTrib.DataPropertyName = "uTrib"
        Me.uTrib.HeaderText = "uTrib"
        Me.uTrib.Name = "uTrib"
        Me.uTrib.ReadOnly = True
        Me.uTrib.Visible = False
        Me.uTrib.Width = 67
        '
        'vFrete
        '
        Me.vFrete.DataPropertyName = "vFrete"
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0"
        Me.vFrete.DefaultCellStyle = DataGridViewCellStyle16
        Me.vFrete.HeaderText = "vFrete"
        Me.vFrete.Name = "vFrete"
        Me.vFrete.ReadOnly = True
        Me.vFrete.Visible = False
        Me.vFrete.Width = 77
        '
        'vSeg
        '
        Me.vSeg.DataPropertyName = "vSeg"
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = "0"
        Me.vSeg.DefaultCellStyle = DataGridViewCellStyle17
        Me.vSeg.HeaderText = "vSeg"
        Me.vSeg.Name = "vSeg"
        Me.vSeg.ReadOnly = True
        Me.vSeg.Visible = False
        Me.vSeg.Width = 69
        '
        'vDesc
        '
        Me.vDesc.DataPropertyName = "vDesc"
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = "0"
        Me.vDesc.DefaultCellStyle = DataGridViewCellStyle18
        Me.vDesc.HeaderText = "vDesc"
        Me.vDesc.Name = "vDesc"
        Me.vDesc.ReadOnly = True
        Me.vDesc.Visible = False
        Me.vDesc.Width = 77
        '
        'vOutro
        '
        Me.vOutro.DataPropertyName = "vOutro"
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = "0"
        Me.vOutro.DefaultCellStyle = DataGridViewCellStyle19
        Me.vOutro.HeaderText = "vOutro"
        Me.vOutro.Name = "vOutro"
        Me.vOutro.ReadOnly = True
        Me.vOutro.Visible = False
        Me.vOutro.Width = 78
        '
        'indTot
        '
        Me.indTot.DataPropertyName = "indTot"
        Me.indTot.HeaderText = "indTot"
        Me.indTot.Name = "indTot"
        Me.indTot.ReadOnly = True
        Me.indTot.Visible = False
        Me.indTot.Width = 74
        '
        'produto_especifico
        '
        Me.produto_especifico.DataPropertyName = "produto_especifico"
        Me.produto_especifico.HeaderText = "produto_especifico"
        Me.produto_especifico.Name = "produto_especifico"
        Me.produto_especifico.ReadOnly = True
        Me.produto_especifico.Visible = False
        Me.produto_especifico.Width = 167
        '
        'vTotTrib
        '
        Me.vTotTrib.DataPropertyName = "vTotTrib"
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = "0"
        Me.vTotTrib.DefaultCellStyle = DataGridViewCellStyle20
        Me.vTotTrib.HeaderText = "vTotTrib"
        Me.vTotTrib.Name = "vTotTrib"
        Me.vTotTrib.ReadOnly = True
        Me.vTotTrib.Visible = False
        Me.vTotTrib.Width = 86
        '
        'vBC
        '
        Me.vBC.DataPropertyName = "vBC"
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = "0"
        Me.vBC.DefaultCellStyle = DataGridViewCellStyle21
        Me.vBC.HeaderText = "vBC"
        Me.vBC.Name = "vBC"
        Me.vBC.ReadOnly = True
        Me.vBC.Visible = False
        Me.vBC.Width = 63
        '
        'pICMS
        '
        Me.pICMS.DataPropertyName = "pICMS"
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = "0"
        Me.pICMS.DefaultCellStyle = DataGridViewCellStyle22
        Me.pICMS.HeaderText = "pICMS"
        Me.pICMS.Name = "pICMS"
        Me.pICMS.ReadOnly = True
        Me.pICMS.Visible = False
        Me.pICMS.Width = 81
        '
        'vICMS
        '
        Me.vICMS.DataPropertyName = "vICMS"
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.NullValue = "0"
        Me.vICMS.DefaultCellStyle = DataGridViewCellStyle23
        Me.vICMS.HeaderText = "vICMS"
        Me.vICMS.Name = "vICMS"
        Me.vICMS.ReadOnly = True
        Me.vICMS.Visible = False
        Me.vICMS.Width = 79
        '
        'pMVAST
        '
        Me.pMVAST.DataPropertyName = "pMVAST"
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.NullValue = "0"
        Me.pMVAST.DefaultCellStyle = DataGridViewCellStyle24
        Me.pMVAST.HeaderText = "pMVAST"
        Me.pMVAST.Name = "pMVAST"
        Me.pMVAST.ReadOnly = True
        Me.pMVAST.Visible = False
        Me.pMVAST.Width = 96
        '
        'pRedBCST
        '
        Me.pRedBCST.DataPropertyName = "pRedBCST"
        DataGridViewCellStyle25.Format = "N2"
        DataGridViewCellStyle25.NullValue = "0"
        Me.pRedBCST.DefaultCellStyle = DataGridViewCellStyle25
        Me.pRedBCST.HeaderText = "pRedBCST"
        Me.pRedBCST.Name = "pRedBCST"
        Me.pRedBCST.ReadOnly = True
        Me.pRedBCST.Visible = False
        Me.pRedBCST.Width = 114
        '
        'vICMSST
        '
        Me.vICMSST.DataPropertyName = "vICMSST"
        DataGridViewCellStyle26.Format = "N2"
        DataGridViewCellStyle26.NullValue = "0"
        Me.vICMSST.DefaultCellStyle = DataGridViewCellStyle26
        Me.vICMSST.HeaderText = "vICMSST"
        Me.vICMSST.Name = "vICMSST"
        Me.vICMSST.ReadOnly = True
        Me.vICMSST.Visible = False
        Me.vICMSST.Width = 99
        '
        'vBCST
        '
        Me.vBCST.DataPropertyName = "vBCST"
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.NullValue = "0"
        Me.vBCST.DefaultCellStyle = DataGridViewCellStyle27
        Me.vBCST.HeaderText = "vBCST"
        Me.vBCST.Name = "vBCST"
        Me.vBCST.ReadOnly = True
        Me.vBCST.Visible = False
        Me.vBCST.Width = 83
        '
        'pICMSST
        '
        Me.pICMSST.DataPropertyName = "pICMSST"
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = "0"
        Me.pICMSST.DefaultCellStyle = DataGridViewCellStyle28
        Me.pICMSST.HeaderText = "pICMSST"
        Me.pICMSST.Name = "pICMSST"
        Me.pICMSST.ReadOnly = True
        Me.pICMSST.Visible = False
        Me.pICMSST.Width = 101
        '
        'pRedBC
        '
        Me.pRedBC.DataPropertyName = "pRedBC"
        DataGridViewCellStyle29.Format = "N2"
        DataGridViewCellStyle29.NullValue = "0"
        Me.pRedBC.DefaultCellStyle = DataGridViewCellStyle29
        Me.pRedBC.HeaderText = "pRedBC"
        Me.pRedBC.Name = "pRedBC"
        Me.pRedBC.ReadOnly = True
        Me.pRedBC.Visible = False
        Me.pRedBC.Width = 94
        '
        'cEnq
        '
        Me.cEnq.DataPropertyName = "cEnq"
        Me.cEnq.HeaderText = "cEnq"
        Me.cEnq.Name = "cEnq"
        Me.cEnq.ReadOnly = True
        Me.cEnq.Visible = False
        Me.cEnq.Width = 69
        '
        'vBCIPI
        '
        Me.vBCIPI.DataPropertyName = "vBCIPI"
        DataGridViewCellStyle30.Format = "N2"
        DataGridViewCellStyle30.NullValue = "0"
        Me.vBCIPI.DefaultCellStyle = DataGridViewCellStyle30
        Me.vBCIPI.HeaderText = "vBCIPI"
        Me.vBCIPI.Name = "vBCIPI"
        Me.vBCIPI.ReadOnly = True
        Me.vBCIPI.Visible = False
        Me.vBCIPI.Width = 80
        '
        'pIPI
        '
        Me.pIPI.DataPropertyName = "pIPI"
        DataGridViewCellStyle31.Format = "N2"
        DataGridViewCellStyle31.NullValue = "0"
        Me.pIPI.DefaultCellStyle = DataGridViewCellStyle31
        Me.pIPI.HeaderText = "pIPI"
        Me.pIPI.Name = "pIPI"
        Me.pIPI.ReadOnly = True
        Me.pIPI.Visible = False
        Me.pIPI.Width = 59
        '
        'vIPI
        '
        Me.vIPI.DataPropertyName = "vIPI"
        DataGridViewCellStyle32.Format = "N2"
        DataGridViewCellStyle32.NullValue = "0"
        Me.vIPI.DefaultCellStyle = DataGridViewCellStyle32
        Me.vIPI.HeaderText = "vIPI"
        Me.vIPI.Name = "vIPI"
        Me.vIPI.ReadOnly = True
        Me.vIPI.Visible = False
        Me.vIPI.Width = 57
        '
        'qUnid
        '
        Me.qUnid.DataPropertyName = "qUnid"
        DataGridViewCellStyle33.Format = "N2"
        DataGridViewCellStyle33.NullValue = "0"
        Me.qUnid.DefaultCellStyle = DataGridViewCellStyle33
        Me.qUnid.HeaderText = "qUnid"
        Me.qUnid.Name = "qUnid"
        Me.qUnid.ReadOnly = True
        Me.qUnid.Visible = False
        Me.qUnid.Width = 74
        '
        'vUnid
        '
        Me.vUnid.DataPropertyName = "vUnid"
        DataGridViewCellStyle34.Format = "N2"
        DataGridViewCellStyle34.NullValue = "0"
        Me.vUnid.DefaultCellStyle = DataGridViewCellStyle34
        Me.vUnid.HeaderText = "vUnid"
        Me.vUnid.Name = "vUnid"
        Me.vUnid.ReadOnly = True
        Me.vUnid.Visible = False
        Me.vUnid.Width = 72
        '
        'CSTPis
        '
        Me.CSTPis.DataPropertyName = "CSTPis"
        Me.CSTPis.HeaderText = "CSTPis"
        Me.CSTPis.Name = "CSTPis"
        Me.CSTPis.ReadOnly = True
        Me.CSTPis.Visible = False
        Me.CSTPis.Width = 88
        '
        'vBCPis
        '
        Me.vBCPis.DataPropertyName = "vBCPis"
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.NullValue = "0"
        Me.vBCPis.DefaultCellStyle = DataGridViewCellStyle35
        Me.vBCPis.HeaderText = "vBCPis"
        Me.vBCPis.Name = "vBCPis"
        Me.vBCPis.ReadOnly = True
        Me.vBCPis.Visible = False
        Me.vBCPis.Width = 86
        '
        'pPIS
        '
        Me.pPIS.DataPropertyName = "pPIS"
        DataGridViewCellStyle36.Format = "N2"
        DataGridViewCellStyle36.NullValue = "0"
        Me.pPIS.DefaultCellStyle = DataGridViewCellStyle36
        Me.pPIS.HeaderText = "pPIS"
        Me.pPIS.Name = "pPIS"
        Me.pPIS.ReadOnly = True
        Me.pPIS.Visible = False
        Me.pPIS.Width = 67
        '
        'vPIS
        '
        Me.vPIS.DataPropertyName = "vPIS"
        DataGridViewCellStyle37.Format = "N2"
        DataGridViewCellStyle37.NullValue = "0"
        Me.vPIS.DefaultCellStyle = DataGridViewCellStyle37
        Me.vPIS.HeaderText = "vPIS"
        Me.vPIS.Name = "vPIS"
        Me.vPIS.ReadOnly = True
        Me.vPIS.Visible = False
        Me.vPIS.Width = 65
        '
        'CSTCOFINS
        '
        Me.CSTCOFINS.DataPropertyName = "CSTCOFINS"
        Me.CSTCOFINS.HeaderText = "CSTCOFINS"
        Me.CSTCOFINS.Name = "CSTCOFINS"
        Me.CSTCOFINS.ReadOnly = True
        Me.CSTCOFINS.Visible = False
        Me.CSTCOFINS.Width = 124
        '
        'vBCCofins
        '
        Me.vBCCofins.DataPropertyName = "vBCCofins"
        DataGridViewCellStyle38.Format = "N2"
        DataGridViewCellStyle38.NullValue = "0"
        Me.vBCCofins.DefaultCellStyle = DataGridViewCellStyle38
        Me.vBCCofins.HeaderText = "vBCCofins"
        Me.vBCCofins.Name = "vBCCofins"
        Me.vBCCofins.ReadOnly = True
        Me.vBCCofins.Visible = False
        Me.vBCCofins.Width = 108
        '
        'pCOFINS
        '
        Me.pCOFINS.DataPropertyName = "pCOFINS"
        DataGridViewCellStyle39.Format = "N2"
        DataGridViewCellStyle39.NullValue = "0"
        Me.pCOFINS.DefaultCellStyle = DataGridViewCellStyle39
        Me.pCOFINS.HeaderText = "pCOFINS"
        Me.pCOFINS.Name = "pCOFINS"
        Me.pCOFINS.ReadOnly = True
        Me.pCOFINS.Visible = False
        Me.pCOFINS.Width = 101
        '
        'vCOFINS
        '
        Me.vCOFINS.DataPropertyName = "vCOFINS"
        DataGridViewCellStyle40.Format = "N2"
        DataGridViewCellStyle40.NullValue = "0"
        Me.vCOFINS.DefaultCellStyle = DataGridViewCellStyle40
        Me.vCOFINS.HeaderText = "vCOFINS"
        Me.vCOFINS.Name = "vCOFINS"
        Me.vCOFINS.ReadOnly = True
        Me.vCOFINS.Visible = False
        Me.vCOFINS.Width = 99
        '
        'vBCUFDest
        '
        Me.vBCUFDest.DataPropertyName = "vBCUFDest"
        DataGridViewCellStyle41.Format = "N2"
        DataGridViewCellStyle41.NullValue = "0"
        Me.vBCUFDest.DefaultCellStyle = DataGridViewCellStyle41
        Me.vBCUFDest.HeaderText = "vBCUFDest"
        Me.vBCUFDest.Name = "vBCUFDest"
        Me.vBCUFDest.ReadOnly = True
        Me.vBCUFDest.Visible = False
        Me.vBCUFDest.Width = 117
        '
        'pFCPUFDest
        '
        Me.pFCPUFDest.DataPropertyName = "pFCPUFDest"
        DataGridViewCellStyle42.Format = "N2"
        DataGridViewCellStyle42.NullValue = "0"
        Me.pFCPUFDest.DefaultCellStyle = DataGridViewCellStyle42
        Me.pFCPUFDest.HeaderText = "pFCPUFDest"
        Me.pFCPUFDest.Name = "pFCPUFDest"
        Me.pFCPUFDest.ReadOnly = True
        Me.pFCPUFDest.Visible = False
        Me.pFCPUFDest.Width = 129
        '
        'pICMSUFDest
        '
        Me.pICMSUFDest.DataPropertyName = "pICMSUFDest"
        DataGridViewCellStyle43.Format = "N2"
        DataGridViewCellStyle43.NullValue = "0"
        Me.pICMSUFDest.DefaultCellStyle = DataGridViewCellStyle43
        Me.pICMSUFDest.HeaderText = "pICMSUFDest"
        Me.pICMSUFDest.Name = "pICMSUFDest"
        Me.pICMSUFDest.ReadOnly = True
        Me.pICMSUFDest.Visible = False
        Me.pICMSUFDest.Width = 135
        '
        'pICMSInter
        '
        Me.pICMSInter.DataPropertyName = "pICMSInter"
        DataGridViewCellStyle44.Format = "N2"
        DataGridViewCellStyle44.NullValue = "0"
        Me.pICMSInter.DefaultCellStyle = DataGridViewCellStyle44
        Me.pICMSInter.HeaderText = "pICMSInter"
        Me.pICMSInter.Name = "pICMSInter"
        Me.pICMSInter.ReadOnly = True
        Me.pICMSInter.Visible = False
        Me.pICMSInter.Width = 110
        '
        'pICMSInterPart
        '
        Me.pICMSInterPart.DataPropertyName = "pICMSInterPart"
        DataGridViewCellStyle45.Format = "N2"
        DataGridViewCellStyle45.NullValue = "0"
        Me.pICMSInterPart.DefaultCellStyle = DataGridViewCellStyle45
        Me.pICMSInterPart.HeaderText = "pICMSInterPart"
        Me.pICMSInterPart.Name = "pICMSInterPart"
        Me.pICMSInterPart.ReadOnly = True
        Me.pICMSInterPart.Visible = False
        Me.pICMSInterPart.Width = 139
        '
        'vFCPUFDest
        '
        Me.vFCPUFDest.DataPropertyName = "vFCPUFDest"
        DataGridViewCellStyle46.Format = "N2"
        DataGridViewCellStyle46.NullValue = "0"
        Me.vFCPUFDest.DefaultCellStyle = DataGridViewCellStyle46
        Me.vFCPUFDest.HeaderText = "vFCPUFDest"
        Me.vFCPUFDest.Name = "vFCPUFDest"
        Me.vFCPUFDest.ReadOnly = True
        Me.vFCPUFDest.Visible = False
        Me.vFCPUFDest.Width = 127
        '
        'vICMSUFDest
        '
        Me.vICMSUFDest.DataPropertyName = "vICMSUFDest"
        DataGridViewCellStyle47.Format = "N2"
        DataGridViewCellStyle47.NullValue = "0"
        Me.vICMSUFDest.DefaultCellStyle = DataGridViewCellStyle47
        Me.vICMSUFDest.HeaderText = "vICMSUFDest"
        Me.vICMSUFDest.Name = "vICMSUFDest"
        Me.vICMSUFDest.ReadOnly = True
        Me.vICMSUFDest.Visible = False
        Me.vICMSUFDest.Width = 133
        '
        'vICMSUFRemet
        '
        Me.vICMSUFRemet.DataPropertyName = "vICMSUFRemet"
        DataGridViewCellStyle48.Format = "n2"
        DataGridViewCellStyle48.NullValue = "0"
        Me.vICMSUFRemet.DefaultCellStyle = DataGridViewCellStyle48
        Me.vICMSUFRemet.HeaderText = "vICMSUFRemet"
        Me.vICMSUFRemet.Name = "vICMSUFRemet"
        Me.vICMSUFRemet.ReadOnly = True
        Me.vICMSUFRemet.Visible = False
        Me.vICMSUFRemet.Width = 146
        '
        'orig
        '
        Me.orig.DataPropertyName = "orig"
        Me.orig.HeaderText = "orig"
        Me.orig.Name = "orig"
        Me.orig.ReadOnly = True
        Me.orig.Visible = False
        Me.orig.Width = 60
        '
        'Retirado
        '
        Me.Retirado.DataPropertyName = "Retirado"
        DataGridViewCellStyle49.Format = "n2"
        DataGridViewCellStyle49.NullValue = "0"
        Me.Retirado.DefaultCellStyle = DataGridViewCellStyle49
        Me.Retirado.HeaderText = "Retirado"
        Me.Retirado.Name = "Retirado"
        Me.Retirado.ReadOnly = True
        Me.Retirado.Visible = False
        Me.Retirado.Width = 93
        '
        'Saldo
        '
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle50.Format = "n2"
        DataGridViewCellStyle50.NullValue = "0"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle50
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        Me.Saldo.Visible = False
        Me.Saldo.Width = 74
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 48
        '
        'Origem1
        '
        Me.Origem1.DataPropertyName = "Origem1"
        Me.Origem1.HeaderText = "Origem1"
        Me.Origem1.Name = "Origem1"
        Me.Origem1.ReadOnly = True
        Me.Origem1.Visible = False
        Me.Origem1.Width = 94
        '
        'CUSTO
        '
        Me.CUSTO.DataPropertyName = "CUSTO"
        Me.CUSTO.HeaderText = "CUSTO"
        Me.CUSTO.Name = "CUSTO"
        Me.CUSTO.Visible = False
        Me.CUSTO.Width = 88
        '
        'LUCRO
        '
        Me.LUCRO.DataPropertyName = "LUCRO"
        Me.LUCRO.HeaderText = "LUCRO"
        Me.LUCRO.Name = "LUCRO"
        Me.LUCRO.Visible = False
        Me.LUCRO.Width = 88
        '
        'FEDERAIS
        '
        Me.FEDERAIS.DataPropertyName = "FEDERAIS"
        Me.FEDERAIS.HeaderText = "FEDERAIS"
        Me.FEDERAIS.Name = "FEDERAIS"
        Me.FEDERAIS.Visible = False
        Me.FEDERAIS.Width = 113
        '
        'DescANP
        '
        Me.DescANP.DataPropertyName = "DescANP"
        Me.DescANP.HeaderText = "CProdForn"
        Me.DescANP.Name = "DescANP"
        Me.DescANP.Visible = False
        Me.DescANP.Width = 111
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(559, 616)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 37)
        Me.Label1.TabIndex = 78224
        Me.Label1.Text = "$ SUBTOTAL"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(679, 616)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(189, 37)
        Me.Label2.TabIndex = 78226
        Me.Label2.Text = "$ DESC."
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(870, 616)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(189, 37)
        Me.Label3.TabIndex = 78228
        Me.Label3.Text = "$ ACRE."
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(559, 654)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(500, 52)
        Me.Label4.TabIndex = 78230
        Me.Label4.Text = "$ TOTAL"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label5.Location = New System.Drawing.Point(556, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1, 592)
        Me.Label5.TabIndex = 78232
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label6.Location = New System.Drawing.Point(1, 452)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(554, 1)
        Me.Label6.TabIndex = 78233
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label7.Location = New System.Drawing.Point(3, 532)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(554, 1)
        Me.Label7.TabIndex = 78234
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label8.Location = New System.Drawing.Point(1, 613)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(554, 1)
        Me.Label8.TabIndex = 78235
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label9.Location = New System.Drawing.Point(281, 452)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 160)
        Me.Label9.TabIndex = 78236
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(714, 7)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
        '
        'lblTipoEmissao
        '
        Me.lblTipoEmissao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTipoEmissao.AutoSize = True
        Me.lblTipoEmissao.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblTipoEmissao.ForeColor = System.Drawing.Color.White
        Me.lblTipoEmissao.Location = New System.Drawing.Point(470, 25)
        Me.lblTipoEmissao.Name = "lblTipoEmissao"
        Me.lblTipoEmissao.Size = New System.Drawing.Size(96, 14)
        Me.lblTipoEmissao.TabIndex = 78098
        Me.lblTipoEmissao.Text = "Emissão: 1-Normal"
        '
        'lblAmbiente
        '
        Me.lblAmbiente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAmbiente.AutoSize = True
        Me.lblAmbiente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAmbiente.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblAmbiente.ForeColor = System.Drawing.Color.White
        Me.lblAmbiente.Location = New System.Drawing.Point(470, 11)
        Me.lblAmbiente.Name = "lblAmbiente"
        Me.lblAmbiente.Size = New System.Drawing.Size(136, 14)
        Me.lblAmbiente.TabIndex = 78097
        Me.lblAmbiente.Text = "Ambiente:  2-Homologação"
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(44, 3)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(414, 42)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Ponto de Vendas (PDV) - FISCAL"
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
        Me.lblProdutosVenda.Location = New System.Drawing.Point(575, 291)
        Me.lblProdutosVenda.Name = "lblProdutosVenda"
        Me.lblProdutosVenda.Size = New System.Drawing.Size(470, 225)
        Me.lblProdutosVenda.TabIndex = 78223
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
        Me.picBusca.Location = New System.Drawing.Point(559, 125)
        Me.picBusca.Name = "picBusca"
        Me.picBusca.Size = New System.Drawing.Size(92, 34)
        Me.picBusca.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBusca.TabIndex = 78189
        Me.picBusca.TabStop = False
        Me.picBusca.Tag = "d"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(708, 9)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(294, 65)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 42)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'lstDados
        '
        Me.lstDados.Font = New System.Drawing.Font("Courier New", 15.0!)
        Me.lstDados.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lstDados.FormattingEnabled = True
        Me.lstDados.ItemHeight = 22
        Me.lstDados.Location = New System.Drawing.Point(596, 311)
        Me.lstDados.Name = "lstDados"
        Me.lstDados.Size = New System.Drawing.Size(181, 48)
        Me.lstDados.TabIndex = 78303
        Me.lstDados.Visible = False
        '
        'txtNProd
        '
        Me.txtNProd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNProd.ArrowPersonalized = False
        Me.txtNProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.[Default]
        Me.txtNProd.BackColor = System.Drawing.Color.Snow
        Me.txtNProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNProd.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtNProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtNProd.Location = New System.Drawing.Point(657, 125)
        Me.txtNProd.MaxLength = 88888
        Me.txtNProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtNProd.MEUDecimais = 2
        Me.txtNProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtNProd.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Caixa_Alta
        Me.txtNProd.Name = "txtNProd"
        Me.txtNProd.PassaFoco = Nothing
        Me.txtNProd.Size = New System.Drawing.Size(401, 34)
        Me.txtNProd.SizeHeight = 25
        Me.txtNProd.TabIndex = 78304
        Me.txtNProd.UF = Nothing
        Me.txtNProd.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Always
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
        Me.txtBuscaProdutos.Location = New System.Drawing.Point(121, 182)
        Me.txtBuscaProdutos.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBuscaProdutos.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBuscaProdutos.MinTypedCharacters = 2
        Me.txtBuscaProdutos.Name = "txtBuscaProdutos"
        Me.txtBuscaProdutos.SelectedIndex = -1
        Me.txtBuscaProdutos.Size = New System.Drawing.Size(348, 38)
        Me.txtBuscaProdutos.TabIndex = 78216
        Me.txtBuscaProdutos.ValorSelecionado = Nothing
        Me.txtBuscaProdutos.Visible = False
        Me.txtBuscaProdutos.WaterMarkText = "Informe o nome ou o código do produto."
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.dtEmis)
        Me.SolarBarraMenu.Controls.Add(Me.Label30)
        Me.SolarBarraMenu.Controls.Add(Me.Label29)
        Me.SolarBarraMenu.Controls.Add(Me.optZeus)
        Me.SolarBarraMenu.Controls.Add(Me.optUninfe)
        Me.SolarBarraMenu.Controls.Add(Me.Label15)
        Me.SolarBarraMenu.Controls.Add(Me.chkProcessar)
        Me.SolarBarraMenu.Controls.Add(Me.cboVersaoNFe)
        Me.SolarBarraMenu.Controls.Add(Me.Label16)
        Me.SolarBarraMenu.Controls.Add(Me.Label17)
        Me.SolarBarraMenu.Controls.Add(Me.Label18)
        Me.SolarBarraMenu.Controls.Add(Me.Label19)
        Me.SolarBarraMenu.Controls.Add(Me.Label20)
        Me.SolarBarraMenu.Controls.Add(Me.Label21)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox4)
        Me.SolarBarraMenu.Controls.Add(Me.Label22)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel3)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox5)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(4, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1057, 77)
        Me.SolarBarraMenu.TabIndex = 78241
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(46, 38)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 17)
        Me.Label30.TabIndex = 78247
        Me.Label30.Text = "Emissão : "
        '
        'chkProcessar
        '
        Me.chkProcessar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkProcessar.Checked = True
        Me.chkProcessar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkProcessar.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.chkProcessar.ForeColor = System.Drawing.Color.White
        Me.chkProcessar.Location = New System.Drawing.Point(604, 9)
        Me.chkProcessar.Name = "chkProcessar"
        Me.chkProcessar.Size = New System.Drawing.Size(85, 30)
        Me.chkProcessar.TabIndex = 78240
        Me.chkProcessar.Tag = "processar"
        Me.chkProcessar.Text = "Processar Imediatamente"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(462, 25)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 14)
        Me.Label20.TabIndex = 78098
        Me.Label20.Text = "Emissão: 1-Normal"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(462, 11)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(136, 14)
        Me.Label21.TabIndex = 78097
        Me.Label21.Text = "Ambiente:  2-Homologação"
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(700, 9)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(294, 65)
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
        Me.Label22.Size = New System.Drawing.Size(414, 42)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Ponto de Vendas (PDV) - FISCAL"
        '
        'SolarPanel3
        '
        Me.SolarPanel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel3.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel3.Controls.Add(Me.Button1)
        Me.SolarPanel3.Controls.Add(Me.Button2)
        Me.SolarPanel3.Location = New System.Drawing.Point(1000, 9)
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
        Me.Button1.Image = My.Resources.Resources.minimize16Branco1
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
        Me.Button2.Image = My.Resources.Resources.close16Branco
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
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.SolarPanel4)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 712)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1065, 28)
        Me.SolarPanel1.TabIndex = 78180
        '
        'SolarPanel4
        '
        Me.SolarPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel4.Controls.Add(Me.Label53)
        Me.SolarPanel4.Controls.Add(Me.Label27)
        Me.SolarPanel4.Controls.Add(Me.PictureBox6)
        Me.SolarPanel4.Controls.Add(Me.chkImpedirImpressao)
        Me.SolarPanel4.Controls.Add(Me.Label23)
        Me.SolarPanel4.Controls.Add(Me.lblVersao)
        Me.SolarPanel4.Controls.Add(Me.Label26)
        Me.SolarPanel4.Controls.Add(Me.Label24)
        Me.SolarPanel4.Controls.Add(Me.Label25)
        Me.SolarPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel4.Location = New System.Drawing.Point(0, 0)
        Me.SolarPanel4.Name = "SolarPanel4"
        Me.SolarPanel4.Size = New System.Drawing.Size(1065, 28)
        Me.SolarPanel4.TabIndex = 78183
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
        'chkImpedirImpressao
        '
        Me.chkImpedirImpressao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkImpedirImpressao.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.chkImpedirImpressao.ForeColor = System.Drawing.Color.White
        Me.chkImpedirImpressao.Location = New System.Drawing.Point(400, -2)
        Me.chkImpedirImpressao.Name = "chkImpedirImpressao"
        Me.chkImpedirImpressao.Size = New System.Drawing.Size(85, 30)
        Me.chkImpedirImpressao.TabIndex = 78241
        Me.chkImpedirImpressao.Tag = "processar"
        Me.chkImpedirImpressao.Text = "Impedir Impressão"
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
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1008, 9)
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
        Me.NsControlButton2.Location = New System.Drawing.Point(3, 2)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78129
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
        Me.NsControlButton1.Location = New System.Drawing.Point(27, 2)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78128
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'frmPontoDeVendas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1065, 740)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.txtNProd)
        Me.Controls.Add(Me.txtBuscaProdutos)
        Me.Controls.Add(Me.lstDados)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.lblFiscal)
        Me.Controls.Add(Me.lblFisico)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.lblProdutosVenda)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtVTotal)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtVOutro)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtVDesc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSubTotal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgvProdutos)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.SolarUIButton1)
        Me.Controls.Add(Me.btnReceber)
        Me.Controls.Add(Me.btnCancelarItem)
        Me.Controls.Add(Me.picImgProduto)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.picBusca)
        Me.Controls.Add(Me.lblNProd)
        Me.Controls.Add(Me.txtDoc)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.SolarPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1065, 718)
        Me.Name = "frmPontoDeVendas"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ponto de Vendas"
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImgProduto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBusca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarBarraMenu.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel3.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel4.ResumeLayout(False)
        Me.SolarPanel4.PerformLayout()
        Me.SolarPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
