Imports System.Globalization
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Prints an authorized NFS-e (Sollemex, MT): the prefecture's answer kept in the protocol file is
''' read into dsNFSe (the note, its values, the provider and the taker), together with the services
''' of the sale, and bound to rptNFSeSollemex, which is shown in the viewer, or sent to the printer
''' when the caller asks for no preview.
''' </summary>
Public Class frmPrinterSollemex

    ''' <summary>
    ''' The UniNFe settings of the selected company (its Empresa table); AmbienteCodigo "1" is
    ''' production. Shared, so every instance of this form sees the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable
    ''' <summary>
    ''' Set by the caller, as on the program's other report screens.
    ''' </summary>
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public dtConfigGeral As DataTable
    Dim frmModalGlobal As Form = New Form
    Dim crRelatorio As rptNFSeSollemex
    Dim ds As dsNFSe
    Dim lblRotuloValue1 As String
    Dim lblRotuloValue2 As String
    Dim rotuloRelatorio As String
    Dim Visualisar As Boolean
    Dim caminhoProtocolo As String
    Dim dtServicosNota As DataTable
    Dim ieCobranca As String
    Dim nomeLocal As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Builds the report at once, and shows the form itself when previewing. _caminhoProtocolo is
    ''' the answer file of the authorized note; _dtServicos the services of the sale (Tipo, NProd,
    ''' Quant, VUn1, VTot); _ieCobranca the taker's IE to print and _nomeLocal the taker's location
    ''' (farm), printed as the address complement.
    ''' </summary>
    Public Sub New(ByVal _pathApp As String,
                   ByVal _usuario As Loguin.Entidades.Key_Usuario,
                   ByVal _DadosEmpresaLogada As Key.Entidades.Key_Empresa,
                   ByVal LinhaConexao As String,
                   ByVal _lblRotuloValue1 As String,
                   ByVal _lblRotuloValue2 As String,
                   ByVal _rotuloRelatorio As String,
                   ByVal _Visualisar As Boolean,
                   ByVal _referenteA As String,
                   ByVal _oListaEmailsdestino As ToolStripComboBox,
                   ByVal _dtConfigGeral As DataTable,
                   ByVal _caminhoProtocolo As String,
                   ByVal _dtServicos As DataTable,
                   ByVal _ieCobranca As String,
                   ByVal _nomeLocal As String)
        Me._pathApp = _pathApp
        Me.LinhaConexao = LinhaConexao
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Visualisar = _Visualisar
        dtConfigGeral = _dtConfigGeral
        caminhoProtocolo = _caminhoProtocolo
        dtServicosNota = _dtServicos
        ieCobranca = _ieCobranca
        nomeLocal = _nomeLocal

        InitializeComponent()
        GerarRelatorio()
    End Sub

#Region "Leitura do protocolo"
    ''' <summary>
    ''' The first element under pai that follows the path of element names, whatever their namespace
    ''' (the answer writes the ABRASF one); Nothing when there is none.
    ''' </summary>
    Private Shared Function No(ByVal pai As XmlNode, ByVal caminho As String) As XmlNode
        If pai Is Nothing Then Return Nothing
        Dim passos = caminho.Split("/"c).Select(Function(nome) "*[local-name()='" & nome & "']")
        Return pai.SelectSingleNode(".//" & String.Join("/", passos))
    End Function

    Private Shared Function Texto(ByVal pai As XmlNode, ByVal caminho As String) As String
        Dim achado As XmlNode = No(pai, caminho)
        If achado Is Nothing Then Return ""
        Return achado.InnerText.Trim
    End Function

    ''' <summary>
    ''' XML numbers use the point as decimal separator; an empty value is DBNull.
    ''' </summary>
    Private Shared Function Numero(ByVal valor As String) As Object
        If valor = "" Then Return DBNull.Value
        Return Double.Parse(valor, CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Inteiro(ByVal valor As String) As Object
        If valor = "" Then Return DBNull.Value
        Return CInt(Double.Parse(valor, CultureInfo.InvariantCulture))
    End Function

    Private Shared Function Data(ByVal valor As String) As Object
        If valor = "" Then Return DBNull.Value
        Return DateTime.Parse(valor, CultureInfo.InvariantCulture, DateTimeStyles.AssumeLocal)
    End Function

    Private Shared Function FormataDocumento(ByVal cpfCnpj As XmlNode) As String
        Dim cnpj As String = Texto(cpfCnpj, "Cnpj")
        If cnpj <> "" Then Return ExtencaoSolar.FormataCNPJ(cnpj)
        Dim cpf As String = Texto(cpfCnpj, "Cpf")
        If cpf <> "" Then Return ExtencaoSolar.FormataCPF(cpf)
        Return ""
    End Function

    ''' <summary>
    ''' The city's name for its IBGE code, or the code itself when the city is not registered.
    ''' </summary>
    Private Shared Function NomeMunicipio(ByVal codigo As String) As String
        If codigo = "" Then Return ""
        Try
            Dim dtCidade As DataTable = New Cadastro.BLL.ObterRelacaoCidadesBo().ObterCidade(codigo)
            If dtCidade IsNot Nothing AndAlso dtCidade.Rows.Count > 0 Then Return dtCidade.Rows(0).Item("NCid").ToString.Trim
        Catch ex As Exception
        End Try
        Return codigo
    End Function

    Private Shared Function Logradouro(ByVal endereco As XmlNode) As String
        Dim linha As String = Texto(endereco, "Endereco")
        If Texto(endereco, "Numero") <> "" Then linha &= ", " & Texto(endereco, "Numero")
        If Texto(endereco, "Complemento") <> "" Then linha &= " - " & Texto(endereco, "Complemento")
        Return linha
    End Function

    ''' <summary>
    ''' Fills ds from the protocol file: the lot and protocol of the answer, and the first NFS-e of
    ''' its ListaNfse with the declaration of service it carries.
    ''' </summary>
    Sub LerProtocolo()
        Dim xml As New XmlDocument
        xml.Load(caminhoProtocolo)
        Dim resposta As XmlNode = xml.DocumentElement
        Dim infNfse As XmlNode = No(resposta, "CompNfse/Nfse/InfNfse")
        If infNfse Is Nothing Then
            Throw New Exception("O retorno não contém a NFS-e autorizada: " & caminhoProtocolo)
        End If
        Dim declaracao As XmlNode = No(infNfse, "DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico")
        Dim servico As XmlNode = No(declaracao, "Servico")

        Dim rowNota As DataRow = ds.dtInfNFSe.NewRow
        rowNota.Item("NumeroLote") = Texto(resposta, "NumeroLote")
        rowNota.Item("DataRecebimento") = Data(Texto(resposta, "DataRecebimento"))
        rowNota.Item("Protocolo") = Texto(resposta, "Protocolo")
        rowNota.Item("Numero") = Texto(infNfse, "Numero")
        rowNota.Item("CodigoVerificacao") = Texto(infNfse, "CodigoVerificacao")
        rowNota.Item("DataEmissao") = Data(Texto(infNfse, "DataEmissao"))
        rowNota.Item("NfseSubstituida") = Texto(infNfse, "NfseSubstituida") <> ""
        rowNota.Item("OutrasInformacoes") = Texto(infNfse, "OutrasInformacoes")
        rowNota.Item("ValorCredito") = Numero(Texto(infNfse, "ValorCredito"))
        rowNota.Item("Rps") = Texto(declaracao, "Rps/IdentificacaoRps/Numero")
        rowNota.Item("Serie") = Texto(declaracao, "Rps/IdentificacaoRps/Serie")
        rowNota.Item("DataEmissaoRps") = Data(Texto(declaracao, "Rps/DataEmissao"))
        If dt_uninfeEmpresaSelecionada IsNot Nothing AndAlso dt_uninfeEmpresaSelecionada.Rows.Count > 0 AndAlso dt_uninfeEmpresaSelecionada.Columns.Contains("AmbienteCodigo") Then
            rowNota.Item("tpAmbNFe") = Inteiro(dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString.Trim)
        End If
        ds.dtInfNFSe.Rows.Add(rowNota)

        Dim valoresNfse As XmlNode = No(infNfse, "ValoresNfse")
        Dim valores As XmlNode = No(servico, "Valores")
        Dim rowValores As DataRow = ds.dtValoresNFSe.NewRow
        rowValores.Item("BaseCalculo") = Numero(Texto(valoresNfse, "BaseCalculo"))
        rowValores.Item("Aliquota") = Numero(If(Texto(valoresNfse, "Aliquota") <> "", Texto(valoresNfse, "Aliquota"), Texto(valores, "Aliquota")))
        rowValores.Item("ValorIss") = Numero(If(Texto(valoresNfse, "ValorIss") <> "", Texto(valoresNfse, "ValorIss"), Texto(valores, "ValorIss")))
        rowValores.Item("ValorLiquidoNfse") = Texto(valoresNfse, "ValorLiquidoNfse")
        For Each campo As String In {"ValorServicos", "ValorDeducoes", "ValorPis", "ValorCofins", "ValorInss", "ValorIr"}
            rowValores.Item(campo) = Numero(Texto(valores, campo))
        Next
        For Each campo As String In {"ValorCsll", "OutrasRetencoes", "DescontoIncondicionado", "DescontoCondicionado"}
            rowValores.Item(campo) = Texto(valores, campo)
        Next
        For Each campo As String In {"IssRetido", "ResponsavelRetencao", "ExigibilidadeISS"}
            rowValores.Item(campo) = Inteiro(Texto(servico, campo))
        Next
        rowValores.Item("ItemListaServico") = Texto(servico, "ItemListaServico")
        rowValores.Item("CodigoCnae") = Texto(servico, "CodigoCnae")
        rowValores.Item("Discriminacao") = Texto(servico, "Discriminacao")
        For Each campo As String In {"RegimeEspecialTributacao", "OptanteSimplesNacional", "IncentivoFiscal"}
            rowValores.Item(campo) = Inteiro(Texto(declaracao, campo))
        Next
        ds.dtValoresNFSe.Rows.Add(rowValores)

        ' The provider is the logged-in company: its IE, name and city fill what the note leaves out.
        Dim prestador As XmlNode = No(infNfse, "PrestadorServico")
        Dim enderecoPrestador As XmlNode = No(prestador, "Endereco")
        Dim rowPrestador As DataRow = ds.dtIdentificacaoPrestador.NewRow
        rowPrestador.Item("RazaoSocial") = If(Texto(prestador, "RazaoSocial") <> "", Texto(prestador, "RazaoSocial"), DadosEmpresaLogada.NEmpr.ToString.Trim)
        rowPrestador.Item("NomeFantasia") = If(Texto(prestador, "NomeFantasia") <> "", Texto(prestador, "NomeFantasia"), DadosEmpresaLogada.Fant.ToString.Trim)
        rowPrestador.Item("CpfCnpj") = FormataDocumento(No(prestador, "IdentificacaoPrestador/CpfCnpj"))
        rowPrestador.Item("InscricaoMunicipal") = Texto(prestador, "IdentificacaoPrestador/InscricaoMunicipal")
        rowPrestador.Item("IE") = DadosEmpresaLogada.IE.ToString.Trim
        rowPrestador.Item("Endereco") = Logradouro(enderecoPrestador)
        rowPrestador.Item("Bairro") = Texto(enderecoPrestador, "Bairro")
        rowPrestador.Item("CodigoMunicipio") = Texto(enderecoPrestador, "CodigoMunicipio")
        rowPrestador.Item("Municipio") = If(Texto(enderecoPrestador, "CodigoMunicipio") <> "", NomeMunicipio(Texto(enderecoPrestador, "CodigoMunicipio")), DadosEmpresaLogada.Cid.ToString.Trim)
        rowPrestador.Item("UF") = Texto(enderecoPrestador, "Uf")
        rowPrestador.Item("CEP") = ExtencaoSolar.FormataCEP(Texto(enderecoPrestador, "Cep"))
        rowPrestador.Item("Telefone") = Texto(prestador, "Contato/Telefone")
        rowPrestador.Item("Email") = Texto(prestador, "Contato/Email")
        ds.dtIdentificacaoPrestador.Rows.Add(rowPrestador)

        Dim tomador As XmlNode = No(declaracao, "Tomador")
        If tomador Is Nothing Then tomador = No(infNfse, "TomadorServico")
        Dim enderecoTomador As XmlNode = No(tomador, "Endereco")
        Dim rowTomador As DataRow = ds.dtIdentificacaoTomador.NewRow
        rowTomador.Item("RazaoSocial") = Texto(tomador, "RazaoSocial")
        rowTomador.Item("CpfCnpj") = FormataDocumento(No(tomador, "IdentificacaoTomador/CpfCnpj"))
        rowTomador.Item("InscricaoMunicipal") = Texto(tomador, "IdentificacaoTomador/InscricaoMunicipal")
        rowTomador.Item("IERG") = ieCobranca
        rowTomador.Item("Endereco") = Logradouro(enderecoTomador)
        rowTomador.Item("complemento") = nomeLocal
        rowTomador.Item("Bairro") = Texto(enderecoTomador, "Bairro")
        rowTomador.Item("Municipio") = NomeMunicipio(Texto(enderecoTomador, "CodigoMunicipio"))
        rowTomador.Item("UF") = Texto(enderecoTomador, "Uf")
        rowTomador.Item("CEP") = ExtencaoSolar.FormataCEP(Texto(enderecoTomador, "Cep"))
        rowTomador.Item("Telefone") = Texto(tomador, "Contato/Telefone")
        rowTomador.Item("Email") = Texto(tomador, "Contato/Email")
        ds.dtIdentificacaoTomador.Rows.Add(rowTomador)
    End Sub
#End Region

    ''' <summary>
    ''' One line per service of the sale, as the sale's items hold them.
    ''' </summary>
    Sub LerServicos()
        If dtServicosNota Is Nothing Then Exit Sub
        For Each item As DataRow In dtServicosNota.Rows
            Dim rowServico As DataRow = ds.dtServicos.NewRow
            rowServico.Item("Tipo") = item.Item("Tipo").ToString
            rowServico.Item("NProd") = item.Item("NProd").ToString
            rowServico.Item("Quant") = Val(item.Item("Quant").ToString)
            rowServico.Item("VUn") = Val(item.Item("VUn1").ToString)
            rowServico.Item("VTot") = Val(item.Item("VTot").ToString)
            ds.dtServicos.Rows.Add(rowServico)
        Next
    End Sub

    Sub GerarRelatorio()
        Try
            ds = New dsNFSe
            LerProtocolo()
            LerServicos()
            ds.AcceptChanges()

            crRelatorio = New rptNFSeSollemex
            crRelatorio.Load()
            crRelatorio.Database.Tables("dtInfNFSe").SetDataSource(ds.Tables("dtInfNFSe"))
            crRelatorio.Database.Tables("dtValoresNFSe").SetDataSource(ds.Tables("dtValoresNFSe"))
            crRelatorio.Database.Tables("dtIdentificacaoPrestador").SetDataSource(ds.Tables("dtIdentificacaoPrestador"))
            crRelatorio.Database.Tables("dtIdentificacaoTomador").SetDataSource(ds.Tables("dtIdentificacaoTomador"))
            crRelatorio.Database.Tables("dtServicos").SetDataSource(ds.Tables("dtServicos"))
            Me.CrystalReportViewer1.ReportSource = crRelatorio

            ' Without preview the report goes straight to the printer.
            If Visualisar = True Then
                Me.Show()
            Else
                CrystalReportViewer1.PrintReport()
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message + vbNewLine + "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub frmPrinterSollemex_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        lblRotulo.Text = lblRotuloValue1 + "  " + lblRotuloValue2
        Me.Text = rotuloRelatorio
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
