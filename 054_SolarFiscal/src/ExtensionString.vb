' Extension methods that normalize and format strings for fiscal documents. They strip and apply
' masks for CPF/CNPJ, CEP, NCM, state registrations and access keys, turn text into unaccented
' uppercase, split an address line into street, number and complement, and convert flags and
' numbers. ToSemMascara and ToUTF8 are the shared building blocks. The mask formatters measure
' input with ToSemMascara before choosing a mask, and the address and null helpers pass text
' through ToUTF8 first, so their text comes out uppercase and without accents.
Imports System.Text
Imports System.ComponentModel

Public Module ExtensionString

    <System.Runtime.CompilerServices.Extension()>
    Public Function BoolToYesNo(ByVal valor As String) As Boolean
        Dim retorno As Boolean = False
        retorno = (valor = "SIM")
        Return retorno
    End Function

    ''' <summary>
    ''' Truncation example: "ABCDEF" with 4 gives "ABCD", while shorter text is returned as is. A
    ''' Nothing value or a negative maxLength makes Length or Substring throw.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function ExtractString(ByVal value As String, ByVal maxLength As Integer) As String
        '*******************************************
        'Script que define o tamanho máximo da string
        '*******************************************
        Return If(value.Length <= maxLength, _
        value, _
        value.Substring(0, maxLength))
    End Function


 ''' <summary>
 ''' Takes 8 characters from position 11 of the date's default text in the current culture. This
 ''' yields the time only for a "dd/MM/yyyy HH:mm:ss"-style layout, where the first 11 characters
 ''' are the date and a space.
 ''' </summary>
 <System.Runtime.CompilerServices.Extension()>
    Public Function FormartHora(ByVal value As Date) As String
        Return value.ToString.Substring(11, 8)
    End Function

    ''' <summary>
    ''' Branch 0 or 1 gives "NS" plus the value padded to 7 digits (42 → "NS0000042"). Any other
    ''' branch inserts its number and pads to 6 (branch 3, 42 → "NS3000042"). Values wider than the
    ''' pad are not cut.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function FormataDocNFS(ByVal value As Int32, ByVal cFil As Integer) As String
        'Script que a máscara do documento de acordo com filial
        If cFil = 1 OrElse cFil = 0 Then
            Return "NS" & String.Format("{0:0000000}", value)
        Else
            Return "NS" & cFil & String.Format("{0:000000}", value)
        End If
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function FormatCEP(value As String) As String
        'Script que formatado CEP
        Dim result As String = value
        ' Nothing is returned as Nothing, and text whose stripped form is not 8 characters comes
        ' back unchanged.
        If result IsNot Nothing Then
            If result.ToSemMascara.Length = 8 Then
                Dim provider As MaskedTextProvider = _
                new MaskedTextProvider("00000-000")
                provider.Set(value)
                result = provider.ToString()
            End If

        End If
        Return result
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function FormatChaveIxvoVia(value As String) As String
        If value IsNot Nothing Then
            ' Only a 32-character value is split into eight space-separated groups of 4, giving 39
            ' characters. Any other length, and Nothing, pass through unchanged.
            If value.Length = 32 Then
                value = value.Substring(0, 4) & " " & _
                    value.Substring(4, 4) & " " & _
                    value.Substring(8, 4) & " " & _
                    value.Substring(12, 4) & " " & _
                    value.Substring(16, 4) & " " & _
                    value.Substring(20, 4) & " " & _
                    value.Substring(24, 4) & " " & _
                    value.Substring(28, 4)
            End If
        End If
        Return value
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function FormatChCont(value As String) As String
        'Script que formata chave de acesso a Nota conforme Receita Federal
        Dim result As String = value
        ' A 36-digit key becomes nine groups of four. Nothing passes the length check as "" and is
        ' returned unchanged.
        If result.ToSemMascara.Length = 36 Then
            Dim provider As MaskedTextProvider = _
                new MaskedTextProvider("0000 0000 0000 0000 0000 0000 0000 0000 0000")
            provider.Set(value)
            result = provider.ToString()
        End If

        Return result
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function FormatChNFe(value As String) As String
        'Script que formata chave de acesso a Nota conforme Receita Federal
        Dim result As String = value
        ' Same approach for 44 digits, giving eleven groups of four. Other lengths are returned as
        ' given.
        If result.ToSemMascara.Length = 44 Then
            Dim provider As MaskedTextProvider = _
                new MaskedTextProvider("0000 0000 0000 0000 0000 0000 0000 0000 0000 0000 0000")
            provider.Set(value)
            result = provider.ToString()
        End If

        Return result
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function FormatCNPJCPF(value As String) As String
        'Script que a máscara de CPF/CNPJ de acordo com tamaho
        Dim result As String = value.ToSemMascara

        ' Unlike the other formatters, a length other than 11 or 14 returns the stripped text, and
        ' Nothing gives "". In a MaskedTextProvider mask "," and "/" are the current culture's
        ' group and date separators, so the printed punctuation follows the culture.
        If result.Length = 11 Then
            Dim provider As MaskedTextProvider = _
            new MaskedTextProvider("000,000,000-00")
            provider.Set(value)
            result = provider.ToString()
        ElseIf result.Length = 14 Then
            Dim provider As MaskedTextProvider = _
                new MaskedTextProvider("00,000,000/0000-00")
            provider.Set(value)
            result = provider.ToString()
        End If

        Return result
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function FormatIE(valor As String, uf As String) As String
        'Script que monta cpm mascara o código cUF (Resolução Senador Nº:/1995)
        Dim iValor As Int64
        Dim msk As String = ""
        Dim res As String = ""

        ' This default mask covers any uf without an entry, including lower-case codes. In .NET
        ' custom numeric formats "#" is a digit placeholder and "\" makes the next character
        ' literal.
        msk = "#########\-#" 'Padrão
        If uf = "MT" Then
            msk = "###\.###\.###\-#"
        ElseIf uf = "RO" Then
            msk = "###\.#####\-#"
        ElseIf uf = "SP" Then
            msk = "###\.###\.###\.###"
        ElseIf uf = "GO" Then
            msk = "##\.###\.###\-#"
        ElseIf uf = "RS" Then
            msk = "###\/#######"
        ElseIf uf = "AC" Then 'Em Implantação pela SEFAZ-AC
            msk = "**.***.***/***-**"
        ElseIf uf = "AL" Then 'Estadual
            msk = "#########"
        ElseIf uf = "AP" Then 'Estadual
            msk = "#########"
        ElseIf uf = "AM" Then 'Estadual
            msk = "##\.###\.###\-#"
        ElseIf uf = "BA" Then 'Estadual
            msk = "######\-##"
        ElseIf uf = "CE" Then  'Há mascara estadual somente padrão
            msk = "########\-#"
        ElseIf uf = "DF" Then  'Estadual
            msk = "###########\-##"
        ElseIf uf = "ES" Then  'Estadual
            msk = "#########"
        ElseIf uf = "MA" Then  'Estadual
            msk = "#########"
        ElseIf uf = "MS" Then  'Estadual
            msk = "#########"
        ElseIf uf = "MG" Then  'Estadual
            msk = "###\.###\.###\/####"
        ElseIf uf = "PA" Then  'Estadual
            msk = "##\-######\-#"
        ElseIf uf = "PB" Then  'Estadual
            msk = "########\-#"
        ElseIf uf = "PR" Then  'Estadual
            msk = "########\-##"
        ElseIf uf = "PE" Then  'Estadual
            msk = "##\.#\.###\.#######\-#"
        ElseIf uf = "PI" Then  'Estadual
            msk = "#########"
        ElseIf uf = "RJ" Then  'Estadual
            msk = "##\.###\.##\-#"
        ElseIf uf = "RN" Then 'Estadual
            msk = "##\.###\.###\-#"
        ElseIf uf = "RR" Then 'Estadual
            msk = "########\-#"
        ElseIf uf = "SC" Then  'Estadual
            msk = "###\.###\.###"
        ElseIf uf = "SE" Then 'Estadual
            msk = "#########\-#"
        ElseIf uf = "TO" Then 'Estadual
            msk = "###########"
        End If

        If valor IsNot Nothing Then
            If valor.Length > 0 Then
                res = valor.ToString()
                ' Parsing as Int64 drops leading zeros, and the mask fills from the right: "0123"
                ' with the default mask becomes 123 → "12-3". Text that is not a plain whole
                ' number, such as an already masked value, is returned trimmed. Nothing or "" give
                ' "".
                If Int64.TryParse(res, iValor) Then
                    res = iValor.ToString(msk)
                End If
            End If
        End If

        Return res.Trim
    End Function


    <System.Runtime.CompilerServices.Extension()>
    Public Function FormatNCM(value As String) As String
        'Script que formatado Código NCM
        Dim result As String = value
        If result IsNot Nothing Then
            ' Requires 8 characters both before and after stripping, so a code that already
            ' carries separators is left as given.
            If result.Length = 8 Then
                If result.ToSemMascara.Length = 8 Then
                    Dim provider As MaskedTextProvider = _
                    new MaskedTextProvider("0000,00,00")
                    provider.Set(value)
                    result = provider.ToString()
                End If
            End If

        End If
        Return result
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function ToBoolZeroUm(value As String) As Boolean
        'Função que converte 0 em false e 1 em true

        Dim retVal As Boolean = False
        If value IsNot Nothing Then
            ' Only the exact text "1" yields True; "0", " 1", "true" and Nothing all give False.
            If value.Equals("1") Then
                retVal = True
            End If
        End If
        Return retVal
    End Function


    <System.Runtime.CompilerServices.Extension()>
    Public Function ToDecimalInvariantCulture(value As String) As Decimal
        'Script que converte string to Decimal


        Dim retval As Decimal = 0
        If value IsNot Nothing Then
            ' AllowDecimalPoint with the invariant culture accepts only digits and one ".". So
            ' "12.50" → 12.5, while "1,5", "-3" or " 7" fail and give 0, as does Nothing.
            If Not Decimal.TryParse(value, System.Globalization.NumberStyles.AllowDecimalPoint, _
                                    System.Globalization.CultureInfo.InvariantCulture, retval) Then retval = 0
        End If

        Return retval
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ToEndereco(valor As String) As String
        'Deleta a partir da primeira vírgula ou Hífen

        Dim aValor As String = ""
        ' Nothing throws at valor.Length.
        If valor.Length > 0 Then
            aValor = valor.ToUTF8
            ' Cuts at the first comma, or at the first hyphen only when there is no comma. A
            ' separator at index 0 is ignored. Example: "Rua A, 10 - Centro" → "RUA A".
            If aValor.IndexOf(",", 0) > 0 Then
                aValor = aValor.Substring(0, aValor.IndexOf(",", 0))
            ElseIf aValor.IndexOf("-", 0) > 0 Then
                aValor = aValor.Substring(0, aValor.IndexOf("-", 0))
            End If

        End If

        Return aValor.Trim
    End Function


    <Runtime.CompilerServices.Extension>
    Public Function ToEnderecoComplemento(valor As String) As String
        'Deleta a partir da primeira vírgula ou Hífen

        Dim aValor As String = ""

        Try
            If valor.Length > 0 Then
                aValor = valor.ToUTF8
                ' The street part's length marks where a number or complement could begin. If it
                ' spans the whole text, there was no separator and the trimmed result is "".
                Dim posComp As Integer = aValor.ToEndereco.Length
                If posComp = aValor.Length Then
                    aValor = " "
                Else
                    ' A hyphen at or after the street part is required, and the text taken follows
                    ' the first hyphen in the string. For "RUA A, 10 - CENTRO" the street length
                    ' is 5 and the hyphen sits at 10, giving "CENTRO".
                    aValor = If(aValor.IndexOf("-", posComp) > 0, _
                    aValor.Substring(aValor.IndexOf("-") + 1).Trim, _
                    "")
                End If

            End If

        Catch ex As Exception
            ' Any exception, Nothing input included, ends as "" after the final Trim.
            aValor = " "
        End Try

        Return aValor.Trim
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function ToEnderecoNumero(valor As String) As String
        'Retorna o conteúdo entre virgula e hífen

        Dim aValor As String = ""
        If valor.Length > 0 Then
            ' Spaces around the separators are removed first so the indexes line up: "Rua A, 10 -
            ' Centro" becomes "RUA A,10-CENTRO".
            aValor = valor.ToUTF8.Replace(", ", ",").Replace(" - ", "-")
            Dim a As Integer = 1
            Dim b As Integer = 0
            ' a starts just after the comma; with no comma it stays 1, which forces "S/N".
            If aValor.IndexOf(",") > 0 Then
                a = aValor.IndexOf(",") + 1
            End If
            ' b runs up to the next hyphen, or to the end when there is none or the first hyphen
            ' is the last character. In "RUA A,10-CENTRO", a = 6 and the hyphen at 8 gives b = 2,
            ' so "10"; "RUA A,10" also gives "10".
            If aValor.IndexOf("-", a) > 0 AndAlso aValor.IndexOf("-", 1) + 1 <> aValor.Length Then
                b = aValor.IndexOf("-", a) - a
            Else
                b = aValor.Length - a
            End If
            aValor = If(a > 1 AndAlso b > 0, _
                        aValor.Substring(a, b).Trim, _
                        "S/N")

        End If

        Return aValor.Trim
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ToExtractOnlyNumbers(ByVal value As Object) As String
        Dim retorno As String = ""
        If value IsNot Nothing Then
            ' Only the first run of digits is kept: "AB12-34" → "12"; no digits gives "".
            retorno = System.Text.RegularExpressions.Regex.Match(value.ToString, "(\d+)").Value
        End If

        Return retorno

    End Function

    ''' <summary>
    ''' Every "." becomes "," before ToFloat, so "12.5" arrives as "12,5". The value must not be
    ''' Nothing.
    ''' </summary>
    <Runtime.CompilerServices.Extension>
    Public Function ToFloatNFe(value As String) As Single
        'Troca "." por "," de float.
        'Isto permite receber dados do SAP sem necessidade de ajuste

        Return ToFloat(value.Replace(".", ","))

    End Function


    ''' <summary>
    ''' Uppercases the text, then widens each A, E, I, O, U and C into a bracketed class of its
    ''' accented forms, e.g. "casa" → "[C,Ç][A,Á,Ã,Â]S[A,Á,Ã,Â]". No inserted class contains a later
    ''' target letter, so the replacements do not feed into each other. Accented letters already in
    ''' the input are not widened.
    ''' </summary>
    <Runtime.CompilerServices.Extension>
    Public Function ToPesquisa(valor As String) As String
        'Retorna String para pesquisa onde algumas letras são aceitas no lugar de outras
        Return valor.ToUpper _
                                    .Replace("A", "[A,Á,Ã,Â]") _
                                    .Replace("E", "[E,É,Ê]") _
                                    .Replace("I", "[I,Í]") _
                                    .Replace("O", "[O,Ó,Ô,Õ]") _
                                    .Replace("U", "[U,Ú]") _
                                    .Replace("C", "[C,Ç]") _
                                    .Trim
    End Function


    <Runtime.CompilerServices.Extension>
    Public Function ToSemMascara(valor As String) As String
        'Função para retorna documento sem máscara

        Dim meuretorno As String = ""

        ' Nothing gives "". Example: "12.345.678/0001-90" → "12345678000190"; | and _ become
        ' spaces first so the last pass removes them with the other spaces.
        If valor IsNot Nothing Then
            meuretorno = valor
            meuretorno = meuretorno.Replace(".", "").Replace("-", "").Replace("/", "").Replace("\", "")
            meuretorno = meuretorno.Replace("(", "").Replace(")", "").Replace("*", "").Replace(",", "")
            meuretorno = meuretorno.Replace("{", "").Replace("}", "").Replace("[", "").Replace("]", "")
            meuretorno = meuretorno.Replace("|", " ").Replace("_", " ")
            meuretorno = meuretorno.Replace(" ", "").Trim
        End If
        Return meuretorno
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ToStringOrNull(valor As String) As String
        ' Blank or whitespace-only text becomes Nothing; anything else goes through ToUTF8.
        Return If(String.IsNullOrWhiteSpace(valor),
                  Nothing,
                  valor.ToUTF8)
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ToUTF8(valor As String) As String
        'Function que apenas retornar o texto em padrão ANSI sem acentuação
        Dim str As String = String.Empty
        If valor IsNot Nothing Then
            ' These become spaces first because FormKD would otherwise turn them into plain
            ' letters.
            valor = valor.Replace("º", " ").Replace("ª", " ")

            ' FormKD splits accented letters into a base letter plus combining marks, which the
            ' loop drops as NonSpacingMark: "São Paulo" → "SAO PAULO". Tabs and line breaks are
            ' deleted, not spaced.
            valor = valor.Normalize(NormalizationForm.FormKD)
            Dim sb As New StringBuilder

            For Each ch As Char In valor.ToCharArray
                Select Case Globalization.CharUnicodeInfo.GetUnicodeCategory(ch)
                    Case Globalization.UnicodeCategory.NonSpacingMark,
                    Globalization.UnicodeCategory.LineSeparator,
                    Globalization.UnicodeCategory.ParagraphSeparator,
                    Globalization.UnicodeCategory.OtherSymbol,
                    Globalization.UnicodeCategory.CurrencySymbol,
                    Globalization.UnicodeCategory.ModifierSymbol,
                    Globalization.UnicodeCategory.Control
                    'Ignora, deleta
                Case Else
                    sb.Append(ch)
                End Select
            Next
            str = sb.ToString.ToUpper

            valor = valor.Replace("&", "&amp;") 'substitui & por &amp;

            ' "~" is a math symbol, outside the deleted categories, so it is replaced here.
            str = str.Replace("~", " ")

            'Elimina espaços duplos
            Do
                ' Each pass shortens runs of spaces, so it repeats until none remain; Trim then
                ' clears the edges.
                str = str.Replace("  ", " ")
            Loop While str.IndexOf("  ") > 0

        End If
        Return str.Trim
    End Function

End Module
