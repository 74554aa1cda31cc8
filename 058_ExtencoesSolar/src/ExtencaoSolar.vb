Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports System.Text

Namespace Solar.Extencao

    ''' <summary>
    ''' The program's shared helpers, called as ExtencaoSolar.X(...), as X(...) where the namespace
    ''' is imported, or as extension methods on the value.
    ''' </summary>
    Partial Public Module ExtencaoSolar

        ''' <summary>
        ''' Prepares a text for the fiscal documents (NF-e and the like), for file names and for
        ''' messages: accents are dropped ("Ç" becomes "C"), line breaks, tabs and the characters
        ''' that XML reserves (&lt; &gt; &amp; " ') become spaces, repeated spaces become one, and the
        ''' ends are trimmed. Nothing gives "".
        ''' </summary>
        ''' <param name="texto">The text to prepare.</param>
        ''' <param name="SemCaracteresEspeciais">True (the default) also removes punctuation and
        ''' symbols, leaving letters, digits and spaces: "78.000-000" gives "78000000", the short
        ''' date "01/02/2024" gives "01022024" and "123.456.789-01" gives "12345678901".</param>
        ''' <param name="Maiusculas">True upper-cases the result.</param>
        <Extension()>
        Public Function PreparaStringNFe(ByVal texto As String,
                                         Optional ByVal SemCaracteresEspeciais As Boolean = True,
                                         Optional ByVal Maiusculas As Boolean = False) As String
            If texto Is Nothing Then Return ""

            ' "º" and "ª" are not accented letters, so they go as in ToUTF8, before the split below.
            texto = texto.Replace("º", " ").Replace("ª", " ")

            ' FormD splits an accented letter into its base letter and a combining mark; the mark is
            ' left out.
            texto = texto.Normalize(NormalizationForm.FormD)
            Dim sb As New StringBuilder
            For Each ch As Char In texto
                Select Case CharUnicodeInfo.GetUnicodeCategory(ch)
                    Case UnicodeCategory.NonSpacingMark, UnicodeCategory.SpacingCombiningMark, UnicodeCategory.EnclosingMark
                        'Ignora, deleta
                    Case Else
                        If Char.IsControl(ch) OrElse Char.IsWhiteSpace(ch) OrElse "<>&""'".IndexOf(ch) >= 0 Then
                            sb.Append(" "c)
                        ElseIf SemCaracteresEspeciais AndAlso Not Char.IsLetterOrDigit(ch) Then
                            'Ignora, deleta
                        Else
                            sb.Append(ch)
                        End If
                End Select
            Next

            Dim resultado As String = sb.ToString.Normalize(NormalizationForm.FormC)

            'Elimina espaços duplos
            Do While resultado.Contains("  ")
                resultado = resultado.Replace("  ", " ")
            Loop
            resultado = resultado.Trim

            If Maiusculas Then resultado = resultado.ToUpper
            Return resultado
        End Function

        ''' <summary>The first <paramref name="tamanho"/> characters of the text, as Strings.Left
        ''' does: the whole text when it is shorter, "" for Nothing.</summary>
        <Extension()>
        Public Function Left(ByVal texto As String, ByVal tamanho As Integer) As String
            Return Strings.Left(texto, tamanho)
        End Function

        ''' <summary>The last <paramref name="tamanho"/> characters of the text, as Strings.Right
        ''' does: the whole text when it is shorter, "" for Nothing.</summary>
        <Extension()>
        Public Function Right(ByVal texto As String, ByVal tamanho As Integer) As String
            Return Strings.Right(texto, tamanho)
        End Function

        ''' <summary>
        ''' The number that a text holds, for the amounts, quantities and rates typed in the screens and
        ''' read from the grids ("1.234,56" in the program's culture): 0 when the text is empty or
        ''' holds no number.
        ''' </summary>
        <Extension()>
        Public Function isNumero(ByVal texto As String) As Double
            If texto Is Nothing Then Return 0
            texto = texto.Trim
            If texto = "" OrElse Not IsNumeric(texto) Then Return 0
            Return CDbl(texto)
        End Function

        ''' <summary>
        ''' Fills a code with zeros on the left up to <paramref name="tamanho"/> characters
        ''' ("12" with 5 gives "00012"). A longer text is kept whole; Nothing counts as "".
        ''' </summary>
        <Extension()>
        Public Function ZeroFill(ByVal texto As String, ByVal tamanho As Integer) As String
            If texto Is Nothing Then texto = ""
            Return texto.Trim.PadLeft(tamanho, "0"c)
        End Function

        ''' <summary>
        ''' Keeps only the digits of a text: "NF 000.123-1" gives "0001231", "78.000-000" gives
        ''' "78000000". Nothing or a text without digits gives "".
        ''' </summary>
        <Extension()>
        Public Function PegaNUmerodeumaString(ByVal texto As String) As String
            If texto Is Nothing Then Return ""
            Dim sb As New StringBuilder
            For Each ch As Char In texto
                If ch >= "0"c AndAlso ch <= "9"c Then sb.Append(ch)
            Next
            Return sb.ToString
        End Function

        ''' <summary>The first day of the month of <paramref name="data"/> (no time of day).</summary>
        <Extension()>
        Public Function PrimeiroDiaMes(ByVal data As Date) As Date
            Return New Date(data.Year, data.Month, 1)
        End Function

        ''' <summary>The last day of the month of <paramref name="data"/> (no time of day).</summary>
        <Extension()>
        Public Function UltimoDiaMes(ByVal data As Date) As Date
            Return New Date(data.Year, data.Month, Date.DaysInMonth(data.Year, data.Month))
        End Function

        ''' <summary>The last day of the month of <paramref name="data"/>, as UltimoDiaMes.</summary>
        <Extension()>
        Public Function PegaUltimoDiaMes(ByVal data As Date) As Date
            Return UltimoDiaMes(data)
        End Function

        ''' <summary>The first of January of the year of <paramref name="data"/>.</summary>
        <Extension()>
        Public Function PrimeiroDiaAno(ByVal data As Date) As Date
            Return New Date(data.Year, 1, 1)
        End Function

        ''' <summary>The 31st of December of the year of <paramref name="data"/>.</summary>
        <Extension()>
        Public Function UltimoDiaAno(ByVal data As Date) As Date
            Return New Date(data.Year, 12, 31)
        End Function

    End Module

End Namespace
