''' <summary>
''' There is no Extension attribute, so these are called as plain functions.
''' </summary>
Public Module ExtensionObject

    ''' <summary>
    ''' Método que verifica se o Valor é Null ou Not Null
    ''' </summary>
    ''' <param name="valor">Argumento, do tipo VALOR a ser verificado</param>
    ''' <returns>Retorna o VALOR em string</returns>
    ''' <remarks></remarks>
    Public Function IsNull(ByVal valor As Object) As String
        ' Nothing becomes "". Anything else uses its own ToString.
        If valor Is Nothing Then Return "" Else Return valor.ToString
    End Function

    ''' <summary>
    ''' Método que verifica se o Valor é Null ou Not Null
    ''' </summary>
    ''' <param name="valor">Argumento, byte[] a ser verificado</param>
    ''' <returns>Retorna o byte[] caso não seja null, senão retorna um byte[0]</returns>
    Public Function IsNullBytes(ByVal valor As Byte()) As Byte()
        Dim retValue As Byte() = valor
        If retValue IsNot Nothing Then
            Return retValue
        Else
            retValue = New Byte() {}
            Return retValue
        End If
    End Function

    ''' <summary>
    ''' Método que converte o Valor para Boolean
    ''' </summary>
    ''' <param name="valor">Argumento para ser convertido</param>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Function ToBool(ByVal valor As Object) As Boolean
        Dim boolValor As Boolean = False
        ' Only "True"/"False" text parses (case-insensitive); "1" or "S" give False.
        If valor Is Nothing OrElse Not Boolean.TryParse(valor.ToString, boolValor) Then
            boolValor = False
        End If
        Return boolValor
    End Function

    ''' <summary>
    ''' Método que converte o Valor para Boolean
    ''' </summary>
    ''' <param name="valor">Argumento para ser convertido</param>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Function ToBoolString(ByVal valor As Object) As Boolean
        ' True for any non-empty text, including "False" or "0".
        Dim boolValor As Boolean = True
        If valor Is Nothing Then
            boolValor = False
        Else
            If valor.ToString = "" Then boolValor = False
        End If
        Return boolValor
    End Function


    ''' <summary>
    ''' Método que converte o Valor para Data e Hora
    ''' </summary>
    ''' <param name="valor">Argumento para ser convertido</param>
    ''' <returns>DateTime</returns>
    ''' <remarks></remarks>
    Public Function ToDateTime(ByVal valor As Object) As DateTime
        Dim dtValor As New DateTime
        ' valor must not be Nothing. Unparsable text returns DateTime.MinValue; parsing uses the
        ' current culture.
        DateTime.TryParse(valor.ToString, dtValor)
        Return dtValor
    End Function

    ''' <summary>
    ''' Reads fixed positions taken from format. With "dd/MM/yyyy", the day is at offsets 0–1, the
    ''' month at 3–4 and the year at 6–9.
    ''' </summary>
    Public Function ToDateTime(ByVal valor As Object, format As String) As DateTime
        Dim dtValor As New DateTime
        Dim _valor As String = valor.ToString
        If Not String.IsNullOrEmpty(_valor) Then
            If _valor.Length > 0 Then

                Dim ano As Integer = 0
                Dim mes As Integer = 0
                Dim dia As Integer = 0

                If Not String.IsNullOrEmpty(format) Then
                    If format.Length > 0 Then

                        ' The month is looked up only when "dd" is found, and the year only after
                        ' both; a missing part leaves MinValue.
                        Dim ast As Integer = format.IndexOf("dd")

                        If ast > -1 Then
                            dia = ToInteger(_valor.Substring(ast, 2))
                            ast = format.IndexOf("MM")

                            If ast > -1 Then
                                mes = ToInteger(_valor.Substring(ast, 2))
                                ast = format.IndexOf("yyyy")

                                If ast > -1 Then
                                    ano = ToInteger(_valor.Substring(ast, 4))
                                Else
                                    ast = format.IndexOf("yy")

                                    If ast > -1 Then
                                        ' A two-digit year is taken as is, so "07" becomes year 7.
                                        ano = ToInteger(_valor.Substring(ast, 2))
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                ' A zero or unparsable part returns MinValue. A month of 13 makes the DateTime
                ' constructor throw, and a valor shorter than format's offsets makes Substring
                ' throw.
                If dia > 0 AndAlso mes > 0 AndAlso ano > 0 Then
                    dtValor = New DateTime(ano, mes, dia)
                End If
            End If
        End If
        Return dtValor
    End Function

    ''' <summary>
    ''' Método que converte o Valor para Decimal
    ''' </summary>
    ''' <param name="valor">Argumento para ser convertido</param>
    ''' <returns>Decimal</returns>
    ''' <remarks></remarks>
    Public Function ToDecimal(ByVal valor As Object) As Decimal
        Dim decValor As New Decimal
        ' Dots become commas before parsing with the current culture. Under pt-BR "1.5" reads as
        ' 1,5, while "1.234,56" becomes "1,234,56" and fails, giving 0.
        If valor Is Nothing OrElse Not Decimal.TryParse(valor.ToString.Replace(".", ","), decValor) Then
            decValor = 0
        End If
        Return decValor
    End Function

    ''' <summary>
    ''' Método que converte o Valor para Double
    ''' </summary>
    ''' <param name="valor">Argumento para ser convertido</param>
    ''' <returns>Double</returns>
    ''' <remarks></remarks>
    Public Function ToDouble(ByVal valor As Object) As Double
        Dim dblValor As Double = 0.0
        ' Uses the current culture without the dot-to-comma step that ToDecimal applies.
        If valor Is Nothing OrElse Not Double.TryParse(valor.ToString, dblValor) Then
            dblValor = 0.0
        End If
        Return dblValor
    End Function

    ''' <summary>
    ''' Método que converte o Valor para Float
    ''' </summary>
    ''' <param name="valor">Argumento para ser convertido</param>
    ''' <returns>Float</returns>
    ''' <remarks></remarks>
    Public Function ToFloat(ByVal valor As Object) As Single
        Dim fltValor As Single = 0
        If valor Is Nothing OrElse Not Single.TryParse(valor.ToString, fltValor) Then
            fltValor = 0
        End If
        Return fltValor
    End Function

    ''' <summary>
    ''' Método que converte o Valor para Integer
    ''' </summary>
    ''' <param name="valor">Argumento para ser convertido</param>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Function ToInteger(ByVal valor As Object) As Integer
        Dim intValor As Integer = 0
        ' Text like "1.5" or values beyond Int32 fail to parse and return 0.
        If valor Is Nothing OrElse Not Integer.TryParse(valor.ToString, intValor) Then
            intValor = 0
        End If
        Return intValor
    End Function

End Module
