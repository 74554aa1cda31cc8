' Checks that the NFS-e print viewer reads a note from a protocol response XML file and fills its
' report tables. The tables cover the note's identity, the ISS value, the service taker and the
' service lines. The protocol file has a unique temporary name, and Dispose deletes it after
' closing open forms, then releases the test database. The shared Relatorio helper finds a table
' by searching the viewer's control tree for the tab page named after it. The taker's city name
' comes from a seeded CLI_IBGE row matched to the code in the XML.
Imports System.Data.OleDb
Imports System.IO
Imports System.Windows.Forms
Imports Xunit

<Collection("Banco")>
Public Class RptNFSeSOLLEMEXMTTests
    Implements IDisposable
    Private ReadOnly banco As New BancoDeTeste()
    ''' <summary>
    ''' A GUID name keeps parallel or repeated runs from sharing the same file.
    ''' </summary>
    Private ReadOnly protocolo As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        File.Delete(protocolo)
        banco.Dispose()
    End Sub

    ''' <summary>The rows of a table that the open report viewer shows, by the table's name.</summary>
    Private Shared Function Relatorio(tabela As String, Optional c As Control = Nothing) As DataTable
        ' Only the top-level call looks up the viewer. SingleOrDefault fails if more than one
        ' frmPrinter form is open, which Dispose prevents between tests.
        If c Is Nothing Then c = Application.OpenForms.Cast(Of Form).SingleOrDefault(Function(f) f.GetType().Name Like "frmPrinter*")
        Assert.True(c IsNot Nothing, "The report viewer did not open.")
        ' A matching tab page holds the grid as its first control, and the grid's DataSource is
        ' the table.
        If TypeOf c Is TabPage AndAlso c.Text = tabela Then Return CType(CType(c.Controls(0), DataGridView).DataSource, DataTable)
        ' Returns Nothing when no descendant holds the table, and the first match found
        ' depth-first otherwise.
        Return c.Controls.Cast(Of Control).Select(Function(x) Relatorio(tabela, x)).FirstOrDefault(Function(t) t IsNot Nothing)
    End Function

    <Fact>
    Public Sub TheAuthorizedNoteOfTheProtocolFileReachesTheReportWithTheTakersCity()
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & banco.Arquivo)
            cn.Open()
            ' Code 5107909 matches the CodigoMunicipio in the XML, so the taker's Municipio should
            ' read SINOP.
            Call New OleDbCommand With {.Connection = cn, .CommandText = "INSERT INTO CLI_IBGE (CCid, CUF, NCid, NUF) VALUES ('5107909', '51', 'SINOP', 'MT')"}.ExecuteNonQuery()
        End Using
        File.WriteAllText(protocolo,
            "<EnviarLoteRpsSincronoResposta xmlns=""http://www.abrasf.org.br/nfse.xsd""><NumeroLote>45</NumeroLote><Protocolo>P-9</Protocolo>" &
            "<ListaNfse><CompNfse><Nfse><InfNfse><Numero>1201</Numero><CodigoVerificacao>AB12</CodigoVerificacao><DataEmissao>2024-05-10T10:15:30</DataEmissao>" &
            "<ValoresNfse><BaseCalculo>400.00</BaseCalculo><Aliquota>2.00</Aliquota><ValorIss>8.00</ValorIss><ValorLiquidoNfse>400.00</ValorLiquidoNfse></ValoresNfse>" &
            "<DeclaracaoPrestacaoServico><InfDeclaracaoPrestacaoServico><Rps><IdentificacaoRps><Numero>77</Numero><Serie>1</Serie></IdentificacaoRps></Rps>" &
            "<Servico><Valores><ValorServicos>400.00</ValorServicos></Valores><IssRetido>2</IssRetido><Discriminacao>REVISAO</Discriminacao></Servico>" &
            "<Tomador><IdentificacaoTomador><CpfCnpj><Cpf>12345678909</Cpf></CpfCnpj></IdentificacaoTomador><RazaoSocial>ANA SILVA</RazaoSocial>" &
            "<Endereco><Endereco>ESTRADA</Endereco><Numero>KM 12</Numero><CodigoMunicipio>5107909</CodigoMunicipio><Uf>MT</Uf></Endereco></Tomador>" &
            "</InfDeclaracaoPrestacaoServico></DeclaracaoPrestacaoServico></InfNfse></Nfse></CompNfse></ListaNfse></EnviarLoteRpsSincronoResposta>")
        ' Every column here is untyped text. The report shows VUn1 under the name VUn.
        Dim servicos As New DataTable
        For Each c In {"Tipo", "NProd", "Quant", "VUn1", "VTot"}
            servicos.Columns.Add(c)
        Next
        servicos.Rows.Add("S", "REVISAO", "2", "200", "400")

        ' The viewer fills its tables when it is built. The last four arguments give the protocol
        ' file, the service lines, and the text expected back as the taker's IERG and complemento.
        Dim visor As New RPT.NFSe.SOLLEMEX.MT.frmPrinterSollemex("", New Loguin.Entidades.Key_Usuario With {.NUsuario = "ADMIN"},
            New Key.Entidades.Key_Empresa With {.NEmpr = "EMPRESA", .Fant = "EMP", .Cid = "CUIABA", .CGC = "11222333000181", .IE = "ISENTO"},
            "", "Impressão ", " de NFS-e ", "NFSe", True, "Nota Fiscal de Serviços", Nothing, New DataTable, protocolo, servicos, "13.123.456-7", "FAZENDA BOA VISTA")

        Dim nota = Relatorio("dtInfNFSe").Rows(0)
        ' Numero, CodigoVerificacao, NumeroLote and Protocolo come from the response. Rps and
        ' Serie come from IdentificacaoRps, 77 and 1.
        Assert.Equal("1201 AB12 45 P-9 77 1", $"{nota("Numero")} {nota("CodigoVerificacao")} {nota("NumeroLote")} {nota("Protocolo")} {nota("Rps")} {nota("Serie")}")
        Assert.Equal(8.0, CDbl(Relatorio("dtValoresNFSe").Rows(0)("ValorIss")))
        Dim tomador = Relatorio("dtIdentificacaoTomador").Rows(0)
        ' The CPF 12345678909 is shown masked as 123.456.789-09. The street and number are joined
        ' with a comma, giving ESTRADA, KM 12.
        Assert.Equal("123.456.789-09 ANA SILVA ESTRADA, KM 12 SINOP 13.123.456-7 FAZENDA BOA VISTA",
                     $"{tomador("CpfCnpj")} {tomador("RazaoSocial")} {tomador("Endereco")} {tomador("Municipio")} {tomador("IERG")} {tomador("complemento")}")
        Dim servico = Relatorio("dtServicos").Rows(0)
        Assert.Equal("REVISAO 2 200 400", $"{servico("NProd")} {servico("Quant")} {servico("VUn")} {servico("VTot")}")
    End Sub
End Class
