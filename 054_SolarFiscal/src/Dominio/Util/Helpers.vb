' Small formatting helpers for dates, numbers, digit extraction, CNAE codes and blank strings.
Imports System.Text.RegularExpressions

Namespace Dominio.Util
Public Module Helpers

    Public Function FormataDataAgili(ByVal valor As Date) As String

        ' Writes year-month-day with month and day padded to two digits, so month 3 and day 5
        ' become 03 and 05; the year is not padded.
        return valor.Year & "-" & valor.Month.ToString("00") & "-" & valor.Day.ToString("00")
    End Function

    Public Function FormataNumero(ByVal value As Decimal, ByVal decimals As Integer) As Decimal
        ' Decimal rounding sends midpoints to the even digit: 2.345 to 2 decimals gives 2.34.
        Return Math.Round(CDec(value), decimals)
    End Function

    Public Function GetIntString(ByVal value As String) As String
        Dim retorno = ""

        If value IsNot Nothing Then
            ' Keeps only the first run of digits, e.g. "NF-00123/A" gives "00123"; with no digits
            ' the result is an empty string.
            retorno = System.Text.RegularExpressions.Regex.Match(value, "(\d+)").Value

        End If

        Return retorno
    End Function


    Public Function GetNumeroDoc(ByVal value As String) As String
        Dim retorno As String = ""

        If value IsNot Nothing Then
            ' Takes the six characters after the first three; value needs at least 9 characters or
            ' Substring throws.
            retorno = value.Substring(3, 6)
        End If

        Return retorno
    End Function


    Public Function FormataCNAE(ByVal valor As String) As String
        Dim retorno = valor

        If valor IsNot Nothing AndAlso valor.Length = 7 Then
            ' A 7-character code such as 1011201 becomes 10.1.1-2.01; any other length, or
            ' Nothing, is returned unchanged.
            retorno = valor.Substring(0, 2) & "." & valor.Substring(2, 1) & "." & valor.Substring(3, 1) & "-" & valor.Substring(4, 1) & "." & valor.Substring(5, 2)
        End If

        Return retorno
    End Function

    Public Function ToTsValor(ByVal value As Decimal) As String

        ' {0:N} follows the current culture; where it groups with '.' and uses ',' for decimals,
        ' 1234.5 becomes 1.234,50, then 1234,50, then 1234.50.
        Return String.Format("{0:N}", CDec(Math.Round(value, 2))).Replace(".", "").Replace(",", ".")

    End Function


    Public Function ToStringOrNull(ByVal valor As String) As String
        ' Nothing, empty and whitespace-only text all become Nothing.
        If String.IsNullOrWhiteSpace(valor) Then
            Return Nothing
        End If

        Return valor
    End Function

End Module
End Namespace
