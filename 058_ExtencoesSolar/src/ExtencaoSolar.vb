Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports System.Text

Namespace Solar.Extencao

    ''' <summary>
    ''' The program's shared helpers, called as ExtencaoSolar.X(...), as X(...) where the namespace
    ''' is imported, or as extension methods on the value.
    ''' </summary>
    Public Module ExtencaoSolar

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

    End Module

End Namespace
