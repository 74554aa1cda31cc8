Imports System.Globalization
Imports System.Runtime.CompilerServices

Namespace Boleto

    ''' <summary>
    ''' Text helpers of the slips and of the remittance and return files: fixed-width fields,
    ''' digits, documents and the 1-based positions of the bank layouts. Called as Extencao.X(...),
    ''' as X(...) inside the Boleto namespace, or as extension methods on the text.
    ''' </summary>
    Friend Module Extencao

        ''' <summary>The text on the left of a field of <paramref name="tamanho"/> characters, filled
        ''' on the right with <paramref name="caractere"/> and cut to the width ("COBRANCA", 15 gives
        ''' "COBRANCA" and seven blanks).</summary>
        <Extension()>
        Public Function FillLeft(ByVal texto As String, ByVal tamanho As Integer, Optional ByVal caractere As Char = " "c) As String
            If texto Is Nothing Then texto = ""
            If texto.Length > tamanho Then Return texto.Substring(0, tamanho)
            Return texto.PadRight(tamanho, caractere)
        End Function

        ''' <summary>The text on the right of a field of <paramref name="tamanho"/> characters, filled
        ''' on the left with <paramref name="caractere"/> ("123", 6, "0" gives "000123"); a longer text
        ''' keeps its last characters.</summary>
        <Extension()>
        Public Function FillRight(ByVal texto As String, ByVal tamanho As Integer, Optional ByVal caractere As Char = " "c) As String
            If texto Is Nothing Then texto = ""
            If texto.Length > tamanho Then Return texto.Substring(texto.Length - tamanho)
            Return texto.PadLeft(tamanho, caractere)
        End Function

        ''' <summary>Zeros on the left up to <paramref name="tamanho"/> characters ("12", 5 gives
        ''' "00012"); a longer text is kept whole, Nothing counts as "".</summary>
        <Extension()>
        Public Function ZeroFill_BOL(ByVal texto As String, ByVal tamanho As Integer) As String
            If texto Is Nothing Then texto = ""
            Return texto.Trim.PadLeft(tamanho, "0"c)
        End Function

        ''' <summary>The characters of a line from position <paramref name="inicio"/> to
        ''' <paramref name="fim"/>, both counted from 1 and both included, as the bank layouts number
        ''' them; a line that ends before <paramref name="fim"/> gives what it has.</summary>
        <Extension()>
        Public Function ExtrairValorDaLinha(ByVal linha As String, ByVal inicio As Integer, ByVal fim As Integer) As String
            If linha Is Nothing OrElse inicio > linha.Length Then Return ""
            Return linha.Substring(inicio - 1, Math.Min(fim, linha.Length) - inicio + 1)
        End Function

        ''' <summary>The number in a numeric field ("00123" gives 123); blanks give 0.</summary>
        <Extension()>
        Public Function BoletoBrToInt(ByVal texto As String) As Integer
            Return CInt(BoletoBrToLong(texto))
        End Function

        <Extension()>
        Public Function BoletoBrToLong(ByVal texto As String) As Long
            If String.IsNullOrWhiteSpace(texto) Then Return 0
            Return Long.Parse(texto.Trim, NumberStyles.Integer, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The number in a field; the callers divide it by 100 where the layout implies two
        ''' decimals. Blanks give 0.</summary>
        <Extension()>
        Public Function BoletoBrToDecimal(ByVal texto As String) As Decimal
            If String.IsNullOrWhiteSpace(texto) Then Return 0D
            Return Decimal.Parse(texto.Trim, NumberStyles.Number, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A date field written as ddMMyy, or as ddMMyyyy where the layout gives it eight
        ''' positions; zeros, blanks or an impossible date give Nothing.</summary>
        <Extension()>
        Public Function ToDateTimeFromDdMmAa(ByVal texto As String) As Date?
            If texto IsNot Nothing AndAlso texto.Trim.Length = 8 Then Return ToDateTimeFromDdMmAaaa(texto)
            Return LerData(texto, "ddMMyy")
        End Function

        ''' <summary>A date field written as ddMMyyyy; zeros, blanks or an impossible date give
        ''' Nothing.</summary>
        <Extension()>
        Public Function ToDateTimeFromDdMmAaaa(ByVal texto As String) As Date?
            Return LerData(texto, "ddMMyyyy")
        End Function

        Private Function LerData(ByVal texto As String, ByVal formato As String) As Date?
            Dim data As Date
            If texto Is Nothing OrElse Not Date.TryParseExact(texto.Trim, formato, CultureInfo.InvariantCulture, DateTimeStyles.None, data) Then Return Nothing
            Return data
        End Function

        ''' <summary>A value in a field of <paramref name="tamanho"/> digits with
        ''' <paramref name="casas"/> implied decimals (123.45 with 13 and 2 gives "0000000012345").</summary>
        Public Function ToDecimalString(ByVal valor As Decimal, ByVal tamanho As Integer, ByVal casas As Integer) As String
            Dim inteiro As Decimal = Decimal.Round(Math.Abs(valor) * CDec(10 ^ casas), 0, MidpointRounding.AwayFromZero)
            Return inteiro.ToString("0", CultureInfo.InvariantCulture).PadLeft(tamanho, "0"c)
        End Function

        ''' <summary>The digits of a text ("12.345-6" gives "123456"); Nothing gives "".</summary>
        <Extension()>
        Public Function OnlyNumbers(ByVal texto As String) As String
            Return Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(texto)
        End Function

        <Extension()>
        Public Function PegaNUmerodeumaString(ByVal texto As String) As String
            Return Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(texto)
        End Function

        ''' <summary>The text without accents, punctuation or symbols, as the bank files take names
        ''' ("JOÃO D'ÁVILA" gives "JOAO DAVILA").</summary>
        <Extension()>
        Public Function RemoveCe(ByVal texto As String) As String
            Return Extencoes_Solar.Solar.Extencao.ExtencaoSolar.RemoveCe(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.TirarAcento(texto))
        End Function

        <Extension()>
        Public Function PreparaStringNFe(ByVal texto As String, Optional ByVal SemCaracteresEspeciais As Boolean = True) As String
            Return Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(texto, SemCaracteresEspeciais)
        End Function

        ''' <summary>A CPF (11 digits) or CNPJ (14 digits) in its printed form; any other text comes
        ''' back as it was.</summary>
        <Extension()>
        Public Function FormataCPFCNPJ_BOL(ByVal documento As String) As String
            Return Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCPFCNPJ(documento)
        End Function

        ''' <summary>True for Nothing, "" or blanks only.</summary>
        Public Function IsEmpty(ByVal texto As String) As Boolean
            Return String.IsNullOrWhiteSpace(texto)
        End Function

        <Extension()>
        Public Function Right(ByVal texto As String, ByVal tamanho As Integer) As String
            Return Strings.Right(texto, tamanho)
        End Function

    End Module

End Namespace
