' Derives two profit margins, as percentages of CUSTO, from the factory price FABRICA and the
' COMISSAO, FEDERAIS, ICMSD and Outros rates applied to it. Callers set the properties, call
' MargemDeLucroIndividual, then read its result plus LUCRO_PRA, VALOR_FEDERAIS and
' MARGEM_DE_LUCRO.
Imports System.Data.SqlClient

Imports Key.Entidades
Imports Cadastro.DAL

Public Class AlterarPrecodeVenda_Norlerel

    Property MARGEM_DE_LUCRO As Double = 0
    Property VALOR_FEDERAIS As Double = 0
    Property LUCRO As Double = 0
    Property ICMSD As Double = 0
    Property FABRICA As Double = 0
    Property CUSTO As Double = 0
    Property FEDERAIS As Double = 0
    Property COMISSAO As Double = 0
    Property CST As String = ""
    Property Outros As Double
    Property LUCRO_PRA As Double


    Function MargemDeLucroIndividual() As Double
        Try
            'deduzindo todos os impostos , taxas e calcular a margem residual

            Dim Valor As Double = FormatNumber(FABRICA, 2)
            Dim Valor_Com As Double = Valor * COMISSAO / 100
            Dim Valor_Fede As Double = Valor * FEDERAIS / 100
            Dim Valor_Custo As Double = CUSTO
            Dim Valor_ICMSD As Double = Valor * ICMSD / 100
            Dim Valor_Outro As Double = Valor * Outros / 100


            ' CST 60 skips the ICMSD deduction, and Val reads "060" as 60 too. Example: FABRICA
            ' 200, CUSTO 100, rates 5, 10, 12, 3 leave 140, profit 40, returning 40; with CST 60,
            ' 64.
            If Val(CST) = 60 Then
                Valor = Valor - Valor_Com - Valor_Fede - Valor_Outro
            Else
                Valor = Valor - Valor_Com - Valor_Fede - Valor_ICMSD - Valor_Outro
            End If

            'deduzindo todos os impostos , taxas e calcular a margem residual


            Dim LucroLiquido As Double = Valor - Valor_Custo
            LUCRO_PRA = LucroLiquido
            Dim Pma As Double = LucroLiquido / Valor_Custo
            Pma = FormatNumber(Pma * 100, 2)

            ' This second margin always deducts ICMSD and ignores Outros: in the example
            ' 200-100-54 = 46, so MARGEM_DE_LUCRO is 46.
            LUCRO = FABRICA - Valor_Custo
            VALOR_FEDERAIS = FABRICA * (COMISSAO + FEDERAIS + ICMSD) / 100
            LUCRO = FormatNumber(LUCRO - VALOR_FEDERAIS, 2)
            LUCRO = FormatNumber(LUCRO / CUSTO * 100, 2)

            MARGEM_DE_LUCRO = LUCRO
            Return Pma

        Catch ex As Exception
            Throw
        End Try
    End Function

End Class
