' Validation helpers for invoice data: check-digit tests for CPF and CNPJ numbers, a presence
' check for a person's state and city, and length checks for required or optional fields.
' ValidarCnpjCpf is the public entry for documents: it strips the mask and routes by length to the
' CPF or CNPJ test. ValidarIntMinMax accepts numeric or "S/N" text and passes numbers on to
' ValidarStringMinMax, which holds the shared length rule.
Imports System.Security.Cryptography
Imports System.Xml.Schema
Imports System.Windows.Forms

Public Module NFSeValidarDados


#Region "Funções Genericas"
    ''' <summary>
    ''' A non-digit left after removing . / - makes Int32.Parse throw, and fewer than 14 characters
    ''' makes Substring throw. Both cases end in False through the Catch.
    ''' </summary>
    Private Function ValidaCNPJ(ByVal strCNPJ As String) As Boolean
        Dim boolRet As Boolean
        Dim fator As String
        Dim str As String

        str = strCNPJ.Replace(".", "")
        str = str.Replace("/", "")
        str = str.Replace("-", "")
        ' The first check digit weights the first 12 digits by characters 1 to 12 of fator
        ' (5,4,3,2,9,8,7,6,5,4,3,2). The second weights the first 13 digits by characters 0 to 12
        ' (6,5,4,3,2,9,...,2).
        fator = "6543298765432"

        Dim intCNPJ(13) As Integer
        Dim soma(1) As Integer
        Dim resto(1) As Integer
        Dim digito(1) As Boolean

        Try

            For i As Integer = 0 To 14 - 1
                intCNPJ(i) = Int32.Parse(str.Substring(i, 1))
                If i <= 11 Then
                    soma(0) = soma(0) + (intCNPJ(i) * Int32.Parse(fator.Substring(i + 1, 1)))
                End If
                If i <= 12 Then
                    soma(1) = soma(1) + (intCNPJ(i) * Int32.Parse(fator.Substring(i, 1)))
                End If
            Next

            For i As Integer = 0 To 2 - 1
                resto(i) = (soma(i) Mod 11)
                ' A remainder of 0 or 1 requires digit 0; otherwise the digit must equal 11 minus
                ' the remainder, e.g. remainder 3 → 8.
                If resto(i) = 0 OrElse resto(i) = 1 Then
                    digito(i) = (intCNPJ(12 + i) = 0)
                Else
                    digito(i) = (intCNPJ(12 + i) = (11 - resto(i)))
                End If
            Next

            boolRet = digito(0) AndAlso digito(1)

        Catch
            boolRet = False
        End Try

        Return boolRet

    End Function

    Private Function ValidaCPF(ByVal strCPF As String) As Boolean
        Dim cpf As String = strCPF.Replace(".", "")
        cpf = cpf.Replace("-", "")
        If cpf.Length <> 11 Then
            Return False
        End If

        Dim igual As Boolean = True
        Dim posicao As Integer = 1
        ' A number made of one repeated digit satisfies the arithmetic, so it is rejected
        ' beforehand, together with 12345678909.
        Do While posicao < 11 And igual
            If cpf(posicao) <> cpf(0) Then
                igual = False
            End If
            posicao += 1
        Loop
        If igual OrElse cpf = "12345678909" Then
            Return False
        End If

        Dim numeros As Integer(), soma As Integer, resultado As Integer
        numeros = New Integer(10) {}
        ' Pegar apenas os números do CPF
        For i As Integer = 0 To 11 - 1
            numeros(i) = Integer.Parse(cpf(i).ToString())
        Next
        ' Pega o primeiro dígito vereficador
        soma = 0
        ' The first check digit weights digits 0 to 8 by 10 down to 2. The second weights digits 0
        ' to 9 by 11 down to 2. Both use the rule that remainder 0 or 1 means digit 0, and
        ' otherwise the digit is 11 minus the remainder.
        For i As Integer = 0 To 10 - 2
            soma += (10 - i) * numeros(i)
        Next

        resultado = soma Mod 11

        If resultado = 1 OrElse resultado = 0 Then
            If Not (numeros(9) = 0) Then
                Return False
            End If
        ElseIf Not (numeros(9) = 11 - resultado) Then
            Return False
        End If
        ' Pega o segundo dígito verificador
        soma = 0
        For i As Integer = 0 To 11 - 2
            soma += (11 - i) * numeros(i)
        Next
        resultado = soma Mod 11

        If resultado = 1 OrElse resultado = 0 Then
            If Not (numeros(10) = 0) Then
                Return False
            End If
        ElseIf Not (numeros(10) = 11 - resultado) Then
            Return False
        End If

        Return True
    End Function

    Private Function ValidarCidade(ByVal dtPessoa As DataTable) As Boolean
        ' Only the first row is read, so the table needs at least one row; DBNull converts to ""
        ' and counts as missing.
        If dtPessoa.Rows(0)("UF").ToString = "" Then
            Return False
        End If
        If dtPessoa.Rows(0)("NCid").ToString = "" Then
            Return False
        End If
        Return True
    End Function

    Public Function ValidarCnpjCpf(ByVal strCnpjCpf As String) As Boolean
        strCnpjCpf = strCnpjCpf.ToSemMascara
        If strCnpjCpf Is Nothing Then
            ' Não permitir atribuir nulo
            Return False
        End If
        ' After stripping, exactly 11 characters go to the CPF test and 14 to the CNPJ test; any
        ' other length is invalid.
        If strCnpjCpf.Length = 11 Then
            Return ValidaCPF(strCnpjCpf)
        ElseIf strCnpjCpf.Length <> 14 Then
            Return False
        Else
            Return ValidaCNPJ(strCnpjCpf)
        End If
    End Function

    Private Function ValidarIntMinMax(value As String, min As Integer, max As Integer, ocorrencia As Boolean) As Boolean
        '    Condição Tipo de Validação Descrição
        'A Obrigatório Campo deve ser informado obrigatoriamente
        'C Condicional Campo deve ser informado em função de outro valor informado ou não

        Dim x As Integer
        ' The length check runs only on text that parses as an Integer, so numbers above
        ' 2147483647 fail. "S/N" in any letter case is accepted. Empty text returns False here
        ' even when ocorrencia is False.
        If Integer.TryParse(value, x) Then
            Return ValidarStringMinMax(value, min, max, ocorrencia)
        Else
            If Not String.IsNullOrEmpty(value) Then
                If value.ToUpper = "S/N" Then
                    Return True
                End If
            End If
        End If
        Return False

    End Function

    Private Function ValidarStringMinMax(value As String, min As Integer, max As Integer, ocorrencia As Boolean) As Boolean
        '    Condição Tipo de Validação Descrição
        'A Obrigatório Campo deve ser informado obrigatoriamente
        'C Condicional Campo deve ser informado em função de outro valor informado ou não


        min -= 1
        max += 1
        ' ocorrencia True makes the field required, so empty text fails. False lets empty text
        ' pass but still applies the range to non-empty text.
        If ocorrencia Then
            If String.IsNullOrEmpty(value) Then
                Return False
            End If
            If value.Length > min AndAlso value.Length < max Then
                Return True
            End If
        Else
            If String.IsNullOrEmpty(value) Then
                Return True
            End If
            If value.Length > min AndAlso value.Length < max Then
                Return True
            End If
        End If
        Return False
    End Function


#End Region


End Module
