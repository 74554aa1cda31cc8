Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions

Namespace Solar.Extencao

    ' Documents of people and companies (CPF, CNPJ, CEP, IE, e-mail) and of the fiscal files
    ' (access key, EAN, state code): how the screens and reports show them and how they are checked.
    Partial Public Module ExtencaoSolar

        ''' <summary>A CEP of 8 digits as "78000-000"; any other text comes back as it was.</summary>
        <Extension()>
        Public Function FormataCEP(ByVal cep As String) As String
            Dim n As String = PegaNUmerodeumaString(cep)
            If n.Length <> 8 Then Return If(cep, "")
            Return n.Substring(0, 5) & "-" & n.Substring(5, 3)
        End Function

        ''' <summary>A CNPJ of 14 digits as "00.000.000/0000-00"; any other text comes back as it was.</summary>
        <Extension()>
        Public Function FormataCNPJ(ByVal cnpj As String) As String
            Dim n As String = PegaNUmerodeumaString(cnpj)
            If n.Length <> 14 Then Return If(cnpj, "")
            Return n.Substring(0, 2) & "." & n.Substring(2, 3) & "." & n.Substring(5, 3) & "/" & n.Substring(8, 4) & "-" & n.Substring(12, 2)
        End Function

        ''' <summary>A CPF of 11 digits as "000.000.000-00"; any other text comes back as it was.</summary>
        <Extension()>
        Public Function FormataCPF(ByVal cpf As String) As String
            Dim n As String = PegaNUmerodeumaString(cpf)
            If n.Length <> 11 Then Return If(cpf, "")
            Return n.Substring(0, 3) & "." & n.Substring(3, 3) & "." & n.Substring(6, 3) & "-" & n.Substring(9, 2)
        End Function

        ''' <summary>
        ''' A CPF (11 digits) or a CNPJ (14 digits) in its own format, chosen by the number of
        ''' digits; any other text comes back as it was.
        ''' </summary>
        <Extension()>
        Public Function FormataCPFCNPJ(ByVal documento As String) As String
            Select Case PegaNUmerodeumaString(documento).Length
                Case 11 : Return FormataCPF(documento)
                Case 14 : Return FormataCNPJ(documento)
                Case Else : Return If(documento, "")
            End Select
        End Function

        ''' <summary>
        ''' True when the text (formatted or not) is a CNPJ of 14 digits whose two check digits are
        ''' right. Fourteen equal digits are not a CNPJ.
        ''' </summary>
        <Extension()>
        Public Function ValidaCNPJ(ByVal cnpj As String) As Boolean
            Dim n As String = PegaNUmerodeumaString(cnpj)
            If n.Length <> 14 OrElse n = New String(n(0), 14) Then Return False
            Dim pesos1() As Integer = {5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2}
            Dim pesos2() As Integer = {6, 5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2}
            Return DigitoModulo11(n.Substring(0, 12), pesos1) = Val(n(12)) AndAlso
                   DigitoModulo11(n.Substring(0, 13), pesos2) = Val(n(13))
        End Function

        ''' <summary>
        ''' True when the text (formatted or not) is a CPF of 11 digits whose two check digits are
        ''' right. Eleven equal digits are not a CPF.
        ''' </summary>
        <Extension()>
        Public Function validaCPF(ByVal cpf As String) As Boolean
            Dim n As String = PegaNUmerodeumaString(cpf)
            If n.Length <> 11 OrElse n = New String(n(0), 11) Then Return False
            Dim pesos1() As Integer = {10, 9, 8, 7, 6, 5, 4, 3, 2}
            Dim pesos2() As Integer = {11, 10, 9, 8, 7, 6, 5, 4, 3, 2}
            Return DigitoModulo11(n.Substring(0, 9), pesos1) = Val(n(9)) AndAlso
                   DigitoModulo11(n.Substring(0, 10), pesos2) = Val(n(10))
        End Function

        ' Check digit of the CPF/CNPJ rule: the digits times the weights, summed; a remainder of
        ' 0 or 1 (by 11) gives 0, any other r gives 11 - r.
        Private Function DigitoModulo11(ByVal digitos As String, ByVal pesos() As Integer) As Integer
            Dim soma As Integer = 0
            For i As Integer = 0 To digitos.Length - 1
                soma += CInt(Val(digitos(i))) * pesos(i)
            Next
            Dim resto As Integer = soma Mod 11
            Return If(resto < 2, 0, 11 - resto)
        End Function

        Private ReadOnly RegexEmail As New Regex("^[A-Za-z0-9._%+\-]+@[A-Za-z0-9\-]+(\.[A-Za-z0-9\-]+)*\.[A-Za-z]{2,}$")

        ''' <summary>True when the text is one e-mail address such as "nome@empresa.com.br".</summary>
        <Extension()>
        Public Function ValidaEmail(ByVal email As String) As Boolean
            If email Is Nothing Then Return False
            Return RegexEmail.IsMatch(email.Trim)
        End Function

        ''' <summary>The same check as ValidaEmail, under the name that the tax-file screens call.</summary>
        <Extension()>
        Public Function ValidaEmail2(ByVal email As String) As Boolean
            Return ValidaEmail(email)
        End Function

        ''' <summary>True when the text (formatted or not) holds a CEP of exactly 8 digits.</summary>
        <Extension()>
        Public Function ValidaCep(ByVal cep As String) As Boolean
            If cep Is Nothing Then Return False
            Dim n As String = PegaNUmerodeumaString(cep)
            Return n.Length = 8 AndAlso n <> "00000000"
        End Function

        ''' <summary>
        ''' Checks a state registration (inscrição estadual) against the state <paramref name="uf"/>:
        ''' "ISENTO" is accepted; otherwise it must have only digits (punctuation is ignored) in a
        ''' length that the state uses. For MT (11 digits) the check digit is verified too (weights
        ''' 3,2,9,8,7,6,5,4,3,2; a remainder of 0 or 1 gives 0, r gives 11 - r). Other states' check
        ''' digits are not verified.
        ''' </summary>
        Public Function ValidaIE(ByVal ie As String, ByVal uf As String) As Boolean
            If ie Is Nothing OrElse uf Is Nothing Then Return False
            If ie.Trim.ToUpper = "ISENTO" Then Return True
            If Regex.IsMatch(ie.Trim, "[^0-9.\-/ ]") Then Return False
            Dim n As String = PegaNUmerodeumaString(ie)
            Dim tamanhos() As Integer
            Select Case uf.Trim.ToUpper
                Case "AC", "DF", "MG" : tamanhos = {13}
                Case "BA" : tamanhos = {8, 9}
                Case "MT" : tamanhos = {11}
                Case "PR", "RS" : tamanhos = {10}
                Case "PE" : tamanhos = {9, 14}
                Case "RJ" : tamanhos = {8}
                Case "RN" : tamanhos = {9, 10}
                Case "RO" : tamanhos = {9, 14}
                Case "SP" : tamanhos = {12}
                Case "TO" : tamanhos = {9, 11}
                Case "AL", "AP", "AM", "CE", "ES", "GO", "MA", "MS", "PA", "PB", "PI", "RR", "SC", "SE"
                    tamanhos = {9}
                Case Else : Return False
            End Select
            If Array.IndexOf(tamanhos, n.Length) < 0 Then Return False
            If uf.Trim.ToUpper = "MT" Then
                Return DigitoModulo11(n.Substring(0, 10), {3, 2, 9, 8, 7, 6, 5, 4, 3, 2}) = Val(n(10))
            End If
            Return True
        End Function

        ''' <summary>
        ''' True when the text is a GTIN/EAN (8, 12, 13 or 14 digits) whose last digit is its check
        ''' digit (weights 3 and 1 from the right, the digit that completes a multiple of 10).
        ''' </summary>
        <Extension()>
        Public Function ValidadeCodeEan(ByVal codigo As String) As Boolean
            If codigo Is Nothing Then Return False
            codigo = codigo.Trim
            If Not Regex.IsMatch(codigo, "^\d+$") Then Return False
            If Array.IndexOf({8, 12, 13, 14}, codigo.Length) < 0 Then Return False
            Dim soma As Integer = 0
            Dim peso As Integer = 3
            For i As Integer = codigo.Length - 2 To 0 Step -1
                soma += CInt(Val(codigo(i))) * peso
                peso = If(peso = 3, 1, 3)
            Next
            Return (10 - soma Mod 10) Mod 10 = CInt(Val(codigo(codigo.Length - 1)))
        End Function

        ''' <summary>
        ''' True when the text is an access key of a fiscal document (NF-e, CT-e, ...): 44 digits, the
        ''' last being the check digit of the other 43 (weights 2 to 9 from the right; a remainder of
        ''' 0 or 1 by 11 gives 0, r gives 11 - r).
        ''' </summary>
        <Extension()>
        Public Function ValidaChavenfe(ByVal chave As String) As Boolean
            If chave Is Nothing Then Return False
            chave = chave.Trim
            If Not Regex.IsMatch(chave, "^\d{44}$") Then Return False
            Dim soma As Integer = 0
            Dim peso As Integer = 2
            For i As Integer = 42 To 0 Step -1
                soma += CInt(Val(chave(i))) * peso
                peso = If(peso = 9, 2, peso + 1)
            Next
            Dim resto As Integer = soma Mod 11
            Return If(resto < 2, 0, 11 - resto) = CInt(Val(chave(43)))
        End Function

        ''' <summary>
        ''' The IBGE code of a state from its two letters ("MT" gives 51, "SP" gives 35), as the
        ''' fiscal documents carry it in cUF; 0 for anything else.
        ''' </summary>
        <Extension()>
        Public Function meuCUF(ByVal uf As String) As Integer
            If uf Is Nothing Then Return 0
            Select Case uf.Trim.ToUpper
                Case "RO" : Return 11
                Case "AC" : Return 12
                Case "AM" : Return 13
                Case "RR" : Return 14
                Case "PA" : Return 15
                Case "AP" : Return 16
                Case "TO" : Return 17
                Case "MA" : Return 21
                Case "PI" : Return 22
                Case "CE" : Return 23
                Case "RN" : Return 24
                Case "PB" : Return 25
                Case "PE" : Return 26
                Case "AL" : Return 27
                Case "SE" : Return 28
                Case "BA" : Return 29
                Case "MG" : Return 31
                Case "ES" : Return 32
                Case "RJ" : Return 33
                Case "SP" : Return 35
                Case "PR" : Return 41
                Case "SC" : Return 42
                Case "RS" : Return 43
                Case "MS" : Return 50
                Case "MT" : Return 51
                Case "GO" : Return 52
                Case "DF" : Return 53
                Case Else : Return 0
            End Select
        End Function

    End Module

End Namespace
