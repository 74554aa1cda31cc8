Namespace Boleto

    ''' <summary>
    ''' Check digit of a number by módulo 11: each digit, from the right, times the weights 2, 3,
    ''' ... up to MultiplicadorFinal and again from 2; the digit is 11 minus the remainder of the sum
    ''' by 11, and 0 where that gives 10 or 11. CalculoPadrao sets the usual weights 2 to 9.
    ''' </summary>
    Public Class CalcDigito

        Public Property Documento As String = ""
        Public Property MultiplicadorFinal As Integer = 9
        Public Property DigitoFinal As Integer

        Public Sub CalculoPadrao()
            MultiplicadorFinal = 9
            DigitoFinal = 0
        End Sub

        Public Sub Calcular()
            Dim numero As String = Extencao.OnlyNumbers(Documento)
            Dim soma As Integer = 0
            Dim peso As Integer = 2
            For i As Integer = numero.Length - 1 To 0 Step -1
                soma += (AscW(numero(i)) - AscW("0"c)) * peso
                peso = If(peso >= MultiplicadorFinal, 2, peso + 1)
            Next
            DigitoFinal = 11 - soma Mod 11
            If DigitoFinal >= 10 Then DigitoFinal = 0
        End Sub

    End Class

End Namespace
