' Tests the bank slip code. A Caixa slip must produce a fixed barcode and typed line. Two Bradesco
' slips must produce a 400-column remittance file that holds a header, one detail per slip and a
' trailer. The test checks fixed positions in that file.
Imports System.IO
Imports System.Windows.Forms
Imports BoletoBancario.Boleto
Imports Xunit

Public Class BoletoBancarioTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit creates a new instance for each test and disposes it afterwards. Any forms a test
    ''' leaves open are disposed here so they do not remain for later tests.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are copied to a list first, because disposing a form changes
        ' Application.OpenForms while the loop reads it.
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Builds a slip with a fixed payee, agency, account and payer. The value of doc is used as the
    ''' document number, the nosso número and the seu número alike, and the installment is always
    ''' "1".
    ''' </summary>
    Private Shared Function Slip(banco As Integer, carteira As String, doc As String, valor As Decimal, venc As Date) As BoletoSolar
        Return New BoletoSolar With {
            .Numero_Banco = banco, .Carteira = carteira, .CodigoCedente = "12345", .Agencia_Cedente = "1234", .Conta_Cedente = "0012345", .ContaDigito_Cedente = "6",
            .NumeroDocumento = doc, .NossoNumero = doc, .SeuNumero = doc, .Parcela = "1", .Vencimento = venc, .ValorDocumento = valor,
            .DataDocumento = New Date(2025, 6, 1), .DataProcessamento = New Date(2025, 6, 1),
            .Nome_Cedente = "EMPRESA CEDENTE", .CNPJCPF_Cedente = "11222333000181", .Logradouro_Cedente = "RUA A", .Bairro_Cedente = "CENTRO", .Cidade_Cedente = "CUIABA", .UF_Cedente = "MT", .CEP_Cedente = "78000000",
            .Nome_Sacado = "ANA PAGADORA", .CNPJCPF_Sacado = "52998224725", .Logradouro_Sacado = "RUA B", .Numero_Sacado = "10", .Bairro_Sacado = "CENTRO", .Cidade_Sacado = "CUIABA", .UF_Sacado = "MT", .CEP_Sacado = "78000001"}
    End Function

    <Fact>
    Public Sub CaixaSlipGetsItsBarcodeAndTypedLine()
        Dim b = Slip(104, "1", "1001", 150.5D, New Date(2025, 7, 1))
        ' IncluirTitulo must accept the slip before CodigoBarraBoleto and LinhaDigitada are read.
        Assert.True(b.IncluirTitulo(True))
        Assert.Equal("10494112900000150500123455000100040000010010", b.CodigoBarraBoleto)
        Assert.Equal("10490.12345 55000.100044 00000.100107 4 11290000015050", b.LinhaDigitada)
    End Sub

    <Fact>
    Public Sub BradescoRemittanceHoldsHeaderOneDetailPerSlipAndTrailer()
        ' oBoletos is shared, so it is replaced here to keep slips from earlier tests out of this
        ' remittance.
        BoletoSolar.oBoletos = New Boleto2Net.Boletos
        Dim pasta = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Try
            Dim a = Slip(237, "09", "2001", 150.5D, New Date(2025, 7, 1))
            Assert.True(a.IncluirTitulo(True))
            Dim b = Slip(237, "09", "2002", 99.9D, New Date(2025, 8, 15))
            ' a is added with True and b with False, and the file generated from b still holds a
            ' detail line for each of them.
            Assert.True(b.IncluirTitulo(False))
            ' apppath is the folder that receives the remittance file, and the file is then found
            ' by NomeArqRemessa.
            b.apppath = pasta
            b.GerarRemessa("7")
            Dim linhas = File.ReadAllLines(Path.Combine(pasta, b.NomeArqRemessa))
            Assert.Equal(4, linhas.Length)
            Assert.All(linhas, Sub(l) Assert.Equal(400, l.Length))
            ' The first character of each line gives its type: 0 for the header, 1 for each of the
            ' two details, and 9 for the trailer.
            Assert.Equal("0119", String.Concat(linhas.Select(Function(l) l(0))))
            Assert.Equal({"000001", "000002", "000003", "000004"}, linhas.Select(Function(l) l.Substring(394, 6)))
            Assert.StartsWith("01REMESSA01", linhas(0))
            Assert.Equal("237BRADESCO", linhas(0).Substring(76, 11))
            ' The "7" given to GerarRemessa appears zero-padded to seven digits at offset 110 of
            ' the header.
            Assert.Equal("0000007", linhas(0).Substring(110, 7))
            ' Carteira, agency, account, nosso número with its mod-11 digit, document, due date, value, payer.
            Dim campos = Function(l As String) String.Join("|", l.Substring(21, 3), l.Substring(24, 5), l.Substring(29, 7), l.Substring(70, 12), l.Substring(110, 10).TrimEnd(), l.Substring(120, 6), l.Substring(126, 13), l.Substring(220, 14), l.Substring(234, 40).TrimEnd())
            ' Traced: carteira "09" becomes "009", agency "1234" becomes "01234", doc 2001 with
            ' installment 1 becomes "2001-1", the due date 1 July 2025 becomes "010725", 150.5
            ' becomes 15050 cents in 13 digits, and the 11-digit CPF is padded to 14 digits.
            Assert.Equal("009|01234|0012345|000000020012|2001-1|010725|0000000015050|00052998224725|ANA PAGADORA", campos(linhas(1)))
            Assert.Equal("009|01234|0012345|000000020020|2002-1|150825|0000000009990|00052998224725|ANA PAGADORA", campos(linhas(2)))
        Finally
            ' Deletes the output folder even when an assertion fails.
            If Directory.Exists(pasta) Then Directory.Delete(pasta, True)
        End Try
    End Sub
End Class
