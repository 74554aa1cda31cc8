Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports System.Text

Namespace Solar.Extencao

    ' Texts: columns of the printed reports and of the lists, parts of a text, amounts typed as a
    ' value or as a percentage, an amount in words, and the codes that the program draws.
    Partial Public Module ExtencaoSolar

        ''' <summary>
        ''' A text column of a fixed width, for the lists and the text printers: the text cut to
        ''' <paramref name="tamanho"/> characters, or filled with spaces on the right up to it.
        ''' </summary>
        <Extension()>
        Public Function AlinT(ByVal texto As String, ByVal tamanho As Integer) As String
            If texto Is Nothing Then texto = ""
            If tamanho <= 0 Then Return ""
            If texto.Length > tamanho Then Return texto.Substring(0, tamanho)
            Return texto.PadRight(tamanho)
        End Function

        ''' <summary>
        ''' A number column for the text printers: the value (already formatted by the caller)
        ''' filled with spaces on the left up to <paramref name="tamanho"/>, so the digits line up
        ''' on the right. A longer value is kept whole.
        ''' </summary>
        Public Function AlinN(ByVal valor As String, ByVal tamanho As Integer) As String
            If valor Is Nothing Then valor = ""
            Return valor.Trim.PadLeft(tamanho)
        End Function

        ''' <summary>
        ''' The text filled on the left with <paramref name="caractere"/> up to
        ''' <paramref name="tamanho"/> characters ("123", 8, "0" gives "00000123"). A longer text is
        ''' kept whole.
        ''' </summary>
        <Extension()>
        Public Function FillLeft(ByVal texto As String, ByVal tamanho As Integer, Optional ByVal caractere As Char = " "c) As String
            If texto Is Nothing Then texto = ""
            Return texto.PadLeft(tamanho, caractere)
        End Function

        ''' <summary>
        ''' The text filled on the right with <paramref name="caractere"/> up to
        ''' <paramref name="tamanho"/> characters ("", 10, "-" gives a line of ten dashes). A longer
        ''' text is kept whole.
        ''' </summary>
        <Extension()>
        Public Function FillRight(ByVal texto As String, ByVal tamanho As Integer, Optional ByVal caractere As Char = " "c) As String
            If texto Is Nothing Then texto = ""
            Return texto.PadRight(tamanho, caractere)
        End Function

        ''' <summary>
        ''' A label or a blank of a fixed width for the text printers: the text filled with
        ''' <paramref name="caractere"/> up to <paramref name="tamanho"/> characters, on the left when
        ''' <paramref name="preencherAEsquerda"/> is True and on the right (text first) when False.
        ''' A longer text is kept whole.
        ''' </summary>
        Public Function StringFill(ByVal texto As String, ByVal tamanho As Integer, ByVal caractere As Char,
                                   Optional ByVal preencherAEsquerda As Boolean = False) As String
            If texto Is Nothing Then texto = ""
            Return If(preencherAEsquerda, texto.PadLeft(tamanho, caractere), texto.PadRight(tamanho, caractere))
        End Function

        ''' <summary>The text repeated <paramref name="vezes"/> times ("-", 3 gives "---").</summary>
        Public Function mString(ByVal texto As String, ByVal vezes As Integer) As String
            If texto Is Nothing OrElse vezes <= 0 Then Return ""
            Dim sb As New StringBuilder
            For i As Integer = 1 To vezes
                sb.Append(texto)
            Next
            Return sb.ToString
        End Function

        ''' <summary>The digits of a text, as PegaNUmerodeumaString ("12.345-6" gives "123456").</summary>
        <Extension()>
        Public Function OnlyNumbers(ByVal texto As String) As String
            Return PegaNUmerodeumaString(texto)
        End Function

        ''' <summary>
        ''' Removes the special characters: keeps letters (accents included), digits and spaces, so
        ''' "123.456.789-01" gives "12345678901" and "JOÃO D'ÁVILA" gives "JOÃO DÁVILA". Nothing
        ''' gives "".
        ''' </summary>
        <Extension()>
        Public Function RemoveCe(ByVal texto As String) As String
            If texto Is Nothing Then Return ""
            Dim sb As New StringBuilder
            For Each ch As Char In texto
                If Char.IsLetterOrDigit(ch) OrElse ch = " "c Then sb.Append(ch)
            Next
            Return sb.ToString
        End Function

        ''' <summary>Repeated spaces become one ("A  B   C" gives "A B C"); Nothing gives "".</summary>
        <Extension()>
        Public Function RemoveEspacosDuplos(ByVal texto As String) As String
            If texto Is Nothing Then Return ""
            Do While texto.Contains("  ")
                texto = texto.Replace("  ", " ")
            Loop
            Return texto
        End Function

        ''' <summary>
        ''' The text without accents ("AÇÃO" gives "ACAO"); everything else, XML markup included,
        ''' stays as it was. Nothing gives "".
        ''' </summary>
        <Extension()>
        Public Function TirarAcento(ByVal texto As String) As String
            If texto Is Nothing Then Return ""
            Dim sb As New StringBuilder
            For Each ch As Char In texto.Normalize(NormalizationForm.FormD)
                If CharUnicodeInfo.GetUnicodeCategory(ch) <> UnicodeCategory.NonSpacingMark Then sb.Append(ch)
            Next
            Return sb.ToString.Normalize(NormalizationForm.FormC)
        End Function

        ''' <summary>
        ''' The first letter of each word in upper case ("segunda-feira, 5 de março de 2024" gives
        ''' "Segunda-Feira, 5 De Março De 2024"), as the titles of the reports show a long date.
        ''' </summary>
        Public Function StringPrimeiraLetraMaiuscula(ByVal texto As String) As String
            If texto Is Nothing Then Return ""
            Return CultureInfo.CurrentCulture.TextInfo.ToTitleCase(texto.ToLower)
        End Function

        ''' <summary>
        ''' The part of <paramref name="texto"/> after the first <paramref name="marcador"/>
        ''' ("NOSSO NÚMERO : 123" with "NOSSO NÚMERO : " gives "123"); "" when the marker is not in
        ''' the text.
        ''' </summary>
        Public Function PegarParteDeUmaString(ByVal texto As String, ByVal marcador As String) As String
            If texto Is Nothing OrElse String.IsNullOrEmpty(marcador) Then Return ""
            Dim pos As Integer = texto.IndexOf(marcador, StringComparison.Ordinal)
            If pos < 0 Then Return ""
            Return texto.Substring(pos + marcador.Length)
        End Function

        ''' <summary>True when <paramref name="palavra"/> is found in <paramref name="texto"/>.</summary>
        Public Function Encontra_Palavra_String(ByVal texto As String, ByVal palavra As String) As Boolean
            If texto Is Nothing OrElse String.IsNullOrEmpty(palavra) Then Return False
            Return texto.IndexOf(palavra, StringComparison.Ordinal) >= 0
        End Function

        ''' <summary>
        ''' An amount typed as a value or as a percentage of <paramref name="base"/>: "10%" of 150
        ''' gives 15; "12,50" gives 12,5 whatever the base. A text with no number gives 0.
        ''' </summary>
        <Extension()>
        Public Function Percent(ByVal texto As String, ByVal base As Double) As Double
            If texto Is Nothing Then Return 0
            texto = texto.Trim
            If texto.EndsWith("%") Then
                Return base * isNumero(texto.TrimEnd("%"c)) / 100
            End If
            Return isNumero(texto)
        End Function

        ''' <summary>
        ''' A number written with the program's decimal comma ("1.234,56") in the form that SQL and
        ''' DataView filters read ("1234.56"). A text with no number gives "0".
        ''' </summary>
        Public Function ReverteDecimel(ByVal valor As String) As String
            Return isNumero(valor).ToString(CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' The number of the text shown with <paramref name="casas"/> decimals in the program's own
        ''' culture ("12,5" with 2 gives "12,50"), without turning the decimal comma into a point.
        ''' </summary>
        Public Function FormataMaisDecimaisNaoRevertDecimal(ByVal valor As String, ByVal casas As Integer) As String
            Return FormatNumber(isNumero(valor), casas)
        End Function

        ''' <summary>
        ''' For a KeyPress handler: lets through digits, the control keys (backspace and the like) and
        ''' one decimal comma or point; any other key is refused (e.Handled = True).
        ''' </summary>
        Public Sub SoNumerosEDecimais(ByVal e As KeyPressEventArgs)
            If e Is Nothing Then Exit Sub
            If Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then Exit Sub
            If e.KeyChar = ","c OrElse e.KeyChar = "."c Then Exit Sub
            e.Handled = True
        End Sub

        ''' <summary>
        ''' The text of an XML element as the screens show it: trimmed, "" for Nothing.
        ''' </summary>
        Public Function ReadInnerText(ByVal texto As String) As String
            If texto Is Nothing Then Return ""
            Return texto.Trim
        End Function

        Private ReadOnly Sorteio As New Random()

        ''' <summary>
        ''' <paramref name="quantidade"/> digits drawn at random ("embaralhados"), for the codes that
        ''' the program makes up (the random code of a fiscal document, a number to mix into a new
        ''' document number). The second argument is accepted as the callers pass it and changes
        ''' nothing.
        ''' </summary>
        Public Function embaralha_numeros(ByVal quantidade As Integer, Optional ByVal f As Boolean = False) As String
            Dim sb As New StringBuilder
            SyncLock Sorteio
                For i As Integer = 1 To quantidade
                    sb.Append(Sorteio.Next(0, 10))
                Next
            End SyncLock
            Return sb.ToString
        End Function

        ''' <summary>
        ''' A code of random digits as long as <paramref name="semente"/> (at least one digit), for
        ''' the names of attachments and the numbers that must not repeat; the seed (the digits of
        ''' the time of day, say) is mixed into the draw.
        ''' </summary>
        Public Function Gerar_Codigo_Randonico(ByVal semente As String) As String
            If semente Is Nothing Then semente = ""
            Dim r As Random
            SyncLock Sorteio
                r = New Random(semente.GetHashCode Xor Sorteio.Next())
            End SyncLock
            Dim sb As New StringBuilder
            For i As Integer = 1 To Math.Max(1, semente.Length)
                sb.Append(r.Next(0, 10))
            Next
            Return sb.ToString
        End Function

        Private ReadOnly Unidades() As String = {"", "um", "dois", "três", "quatro", "cinco", "seis", "sete", "oito", "nove",
                                                 "dez", "onze", "doze", "treze", "quatorze", "quinze", "dezesseis", "dezessete", "dezoito", "dezenove"}
        Private ReadOnly Dezenas() As String = {"", "", "vinte", "trinta", "quarenta", "cinquenta", "sessenta", "setenta", "oitenta", "noventa"}
        Private ReadOnly Centenas() As String = {"", "cento", "duzentos", "trezentos", "quatrocentos", "quinhentos", "seiscentos", "setecentos", "oitocentos", "novecentos"}

        ''' <summary>
        ''' An amount in words, as the receipts write it: 1234,56 gives "mil duzentos e trinta e
        ''' quatro reais e cinquenta e seis centavos"; 1 gives "um real"; 0 gives "zero reais".
        ''' Negative amounts are written as their absolute value.
        ''' </summary>
        Public Function Extenco(ByVal valor As Decimal) As String
            valor = Math.Round(Math.Abs(valor), 2)
            Dim inteiro As Long = CLng(Math.Floor(valor))
            Dim centavos As Integer = CInt((valor - inteiro) * 100)
            Dim partes As New List(Of String)
            If inteiro > 0 Then
                Dim texto As String = ExtensoInteiro(inteiro)
                ' "um milhão de reais", "dois milhões de reais": a round million takes "de".
                If inteiro >= 1000000 AndAlso inteiro Mod 1000000 = 0 Then texto &= " de"
                partes.Add(texto & If(inteiro = 1, " real", " reais"))
            End If
            If centavos > 0 Then
                partes.Add(ExtensoInteiro(centavos) & If(centavos = 1, " centavo", " centavos"))
            End If
            If partes.Count = 0 Then Return "zero reais"
            Return String.Join(" e ", partes)
        End Function

        ' Words of a whole number up to the billions, in groups of three digits.
        Private Function ExtensoInteiro(ByVal numero As Long) As String
            If numero = 0 Then Return "zero"
            Dim nomes()() As String = {New String() {"", ""}, New String() {"mil", "mil"}, New String() {"milhão", "milhões"}, New String() {"bilhão", "bilhões"}}
            Dim grupos As New List(Of Integer)
            Do While numero > 0
                grupos.Add(CInt(numero Mod 1000))
                numero \= 1000
            Loop
            Dim partes As New List(Of String)
            For i As Integer = grupos.Count - 1 To 0 Step -1
                Dim g As Integer = grupos(i)
                If g = 0 Then Continue For
                Dim texto As String
                If i = 1 AndAlso g = 1 Then
                    texto = "mil"
                ElseIf i = 0 Then
                    texto = ExtensoCentena(g)
                Else
                    texto = ExtensoCentena(g) & " " & If(g = 1, nomes(Math.Min(i, 3))(0), nomes(Math.Min(i, 3))(1))
                End If
                partes.Add(texto)
            Next
            ' The last group is joined by "e" when it is below 100 or a round hundred
            ' ("mil e cem", "mil e vinte"); the others by a space.
            Dim resultado As String = partes(0)
            For j As Integer = 1 To partes.Count - 1
                Dim ultimo As Integer = grupos(0)
                If j = partes.Count - 1 AndAlso ultimo > 0 AndAlso (ultimo < 100 OrElse ultimo Mod 100 = 0) Then
                    resultado &= " e " & partes(j)
                Else
                    resultado &= " " & partes(j)
                End If
            Next
            Return resultado
        End Function

        ' Words of 1 to 999.
        Private Function ExtensoCentena(ByVal n As Integer) As String
            If n = 100 Then Return "cem"
            Dim partes As New List(Of String)
            If n >= 100 Then partes.Add(Centenas(n \ 100))
            Dim resto As Integer = n Mod 100
            If resto >= 20 Then
                partes.Add(Dezenas(resto \ 10))
                If resto Mod 10 > 0 Then partes.Add(Unidades(resto Mod 10))
            ElseIf resto > 0 Then
                partes.Add(Unidades(resto))
            End If
            Return String.Join(" e ", partes)
        End Function

        ''' <summary>
        ''' The strongest cleaning of a text for the fiscal XML: what PreparaStringNFe(texto, False,
        ''' False) gives, with every character outside printable ASCII (32 to 126) also removed.
        ''' </summary>
        Public Function TerminadeArrancarosErros(ByVal texto As String) As String
            Dim limpo As String = PreparaStringNFe(texto, False, False)
            Dim sb As New StringBuilder
            For Each ch As Char In limpo
                If AscW(ch) >= 32 AndAlso AscW(ch) <= 126 Then sb.Append(ch)
            Next
            Return RemoveEspacosDuplos(sb.ToString).Trim
        End Function

    End Module

End Namespace
