' Computes an item's cost (CMC) and four selling prices (prazo, vista, minimo, promocao) from
' public fields that are both inputs and outputs. Callers set the rates and flags, call
' CALCULA_CMC_SEBRAE or AtualizaCMCSEBRAE, then read CMC, VALOR_*, LUCRO_* and the rewritten rate
' fields. AtualizaCMCSEBRAE replaces many input percentages with money amounts as it goes, so a
' second run on the same instance reads those amounts as percentages unless the fields are set
' again. The ObterMargemdoItem overloads work backwards from a selling price to a margin
' percentage.
Imports System.Data.SqlClient


Imports Key.Entidades
Imports Cadastro.DAL

Public Class AlterarPrecoVenda_SebraeBo
    Dim retorno As Boolean = False


    Public IPI As Double

    ''' <summary>
    ''' When positive, RT scales the ICMS credit to ICMSC*RT/100 percent of Fabrica, so ICMSC 12
    ''' with RT 50 gives a 6% credit, 6 on a Fabrica of 100.
    ''' </summary>
    Public RT As Double = 0

    Public ICMSC As Double = 0

    Public Fabrica As Double = 0

    Public Desconto As Double = 0

    Public Frete As Double = 0

    Public ICMSST As Double = 0

    Public CMC As Double = 0

    ''' <summary>
    ''' ICMSD, FEDERAIS, COMISSAO and OUTROS are percentages of the selling price: they are summed
    ''' with a margin to form each price's divisor, then turned into amounts on the price chosen by
    ''' bytVerQualdosPrecos.
    ''' </summary>
    Public ICMSD As Double = 0

    Public FEDERAIS As Double = 0

    Public COMISSAO As Double = 0


    Public ML_PRAZO As Double = 0

    Public ML_VISTA As Double = 0

    Public ML_MINIMO As Double = 0

    Public ML_PROMOCAO As Double = 0


    ''' <summary>
    ''' Profit amounts, each written only when its matching ML_* is positive; otherwise it keeps its
    ''' previous value.
    ''' </summary>
    Public LUCRO_PRA As Double = 0

    Public LUCRO_VIS As Double = 0

    Public LUCRO_MIN As Double = 0

    Public LUCRO_PRO As Double = 0


    Public OUTROS As Double = 0

    Public VALOR_PRAZO As Double = 0

    Public VALOR_VISTA As Double = 0

    Public VALOR_MINIMO As Double = 0

    Public VALOR_PROMOCAO As Double = 0

    ''' <summary>
    ''' Picks the price that serves as the base for the tax, commission and profit amounts; the code
    ''' compares against 0, 1 and 2 and treats any other value as Promocao.
    ''' </summary>
    Public Enum QualDosPrecos

        Prazo = 0
        Vista = 1
        Minimo = 2
        Promocao = 3

    End Enum

    Public bytVerQualdosPrecos As QualDosPrecos = QualDosPrecos.Prazo

    Public calcularICMSSTEmPercentual As Boolean = False
    ''' <summary>
    ''' True bases freight on Fabrica plus IPI; False bases it on the net cost after discount and
    ''' ICMS credit.
    ''' </summary>
    Public calcularFreteMaisIPI As Boolean = True

    ''' <summary>
    ''' True reads Desconto as a percentage of Fabrica and overwrites it with the amount; False uses
    ''' it as an amount already.
    ''' </summary>
    Public DescontoEmPercentual As Boolean = True


    ''' <summary>
    ''' Runs AtualizaCMCSEBRAE and rethrows any failure as AlterarPrecoDeVendaExxeptions with the
    ''' original message.
    ''' </summary>
    Public Function CALCULA_CMC_SEBRAE() As Boolean
        retorno = False
        Try
            'este procedimento pode ser utilizado tanto para as maxs como para os itens do pedido
            'este procedimento aqui eh o procedimento correto

            retorno = AtualizaCMCSEBRAE()
            If retorno = False Then Throw New AlterarPrecoDeVendaExxeptions()
            Return retorno

        Catch ex As Exception
            Throw New AlterarPrecoDeVendaExxeptions(ex.Message)
        End Try


    End Function
    ''' <summary>
    ''' Returns the share of ValordeBase taken by PercentualaTrabalhar percent of ValordeDenda: 200,
    ''' 10% and base 50 give 20/50*100 = 40. A sale value of zero or less, or a zero base, returns
    ''' 0.
    ''' </summary>
    Public Function ObterMargemdoItem(ValordeDenda As Double, ValordeBase As Double, PercentualaTrabalhar As Double) As Double
        ObterMargemdoItem = 0
        If ValordeDenda <= 0 OrElse ValordeBase = 0 Then Return ObterMargemdoItem


        Try

            Dim dblVal As Double = ValordeDenda * PercentualaTrabalhar / 100
            Dim dblDois As Double = dblVal / ValordeBase * 100

            Return dblDois

        Catch ex As Exception
            Throw New AlterarPrecoDeVendaExxeptions(ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Net margin on a selling price after the four rates and CMC: price 200, rates summing to 20
    ''' and CMC 100 give taxes 40, profit 60, result 30. The rates must still be percentages here.
    ''' </summary>
    Public Function ObterMargemdoItem(precoDeVenda As Double) As Double
        ObterMargemdoItem = 0

        Try
            Dim taxas As Double = ICMSD + FEDERAIS + COMISSAO + OUTROS
            Dim p1 As Double = taxas / 100
            Dim P2 As Double = precoDeVenda * p1
            Dim P3 As Double = precoDeVenda - P2
            Dim P4 As Double = P3 - CMC
            Dim Pma As Double = P4 / precoDeVenda * 100

            ' FEDERAIS is overwritten with the combined amount of all four rates and LUCRO_PRA
            ' with the profit amount.
            FEDERAIS = P2
            LUCRO_PRA = P4

            Return Pma

        Catch ex As Exception
            Throw New AlterarPrecoDeVendaExxeptions(ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Cost is Fabrica less discount less ICMS credit, plus freight and IPI, plus ICMS ST. Example:
    ''' Fabrica 100, Desconto 10%, ICMSC 12, IPI 5, Frete 2 on Fabrica plus IPI, no ST:
    ''' 100-10-12+2.1+5 = 85.1. Each price is cost/(1-(ICMSD+FEDERAIS+COMISSAO+margin+OUTROS)/100);
    ''' rates 18, 9, 3 with margin 20 give 85.1/0.5 = 170.2.
    ''' </summary>
    Public Function AtualizaCMCSEBRAE() As Boolean
        retorno = False
        Try

            Dim p1 As Double
            Dim p2 As Double
            Dim p3 As Double
            Dim p4 As Double
            Dim P5 As Double
            Dim P6 As Double
            Dim P7 As Double
            Dim P8 As Double

            Dim Fabrica1 As Double = Fabrica
            If DescontoEmPercentual = True Then
                'com desconto percentual
                Desconto = Fabrica1 * Desconto / 100
            End If

            Dim p9 As Double = Fabrica1 - Desconto

            If ICMSC > 0 Then
                If RT > 0 Then
                    'com RTl
                    p1 = ICMSC * RT / 100
                    p1 = Fabrica1 * p1 / 100
                Else
                    p1 = Fabrica1 * ICMSC / 100
                End If

            Else
                p1 = 0
            End If
            'desconto do ICMS POR DENTRO 



            ICMSC = p1

            p9 = p9 - p1
            If IPI > 0 Then
                IPI = Fabrica1 * IPI / 100
            Else
                IPI = 0
            End If

            If calcularFreteMaisIPI = True Then

                If Frete > 0 Then
                    'com Frete
                    Dim Val22 As Double = Fabrica1 + IPI
                    Frete = Val22 * Frete / 100
                Else
                    Frete = 0
                End If

            Else

                ' P9 is the same local as p9, since identifiers ignore case, so this base already
                ' excludes the discount and ICMS credit.
                If Frete > 0 Then
                    'com no frete
                    Frete = P9 * Frete / 100
                Else
                    Frete = 0
                End If
            End If

            'e o cmc 
            P2 = p9 + Frete + IPI

            If calcularICMSSTEmPercentual = True Then
                ICMSST = p2 * ICMSST / 100
            End If
            p2 = p2 + ICMSST


            CMC = FormatNumber(p2, 2)

            '  PRAZO
            'calcula o margem de lucro mais as taxas 
            p3 = ICMSD + FEDERAIS + COMISSAO + ML_PRAZO + OUTROS
            ' The four price blocks must run before ICMSD, FEDERAIS, COMISSAO and OUTROS are
            ' overwritten below, because each divisor needs them still as percentages; the prices
            ' divide the unrounded p2, not CMC.
            P4 = p3 / 100
            P4 = P4
            'porem nao pego o valor do acumulado das taxas e ml do item
            VALOR_PRAZO = FormatNumber(p2 / (1 - P4), 2)

            'vista

            P5 = ICMSD + FEDERAIS + COMISSAO + ML_VISTA + OUTROS
            P6 = P5 / 100
            P6 = P6
            VALOR_VISTA = FormatNumber(p2 / (1 - P6), 2)

            'minimo
            P7 = ICMSD + FEDERAIS + COMISSAO + ML_MINIMO + OUTROS
            P8 = P7 / 100
            P8 = P8
            VALOR_MINIMO = FormatNumber(p2 / (1 - P8), 2)

            'promocao
            Dim P9n As Double = ICMSD + FEDERAIS + COMISSAO + ML_PROMOCAO + OUTROS
            Dim P10n As Double = P9n / 100
            P10n = P10n
            VALOR_PROMOCAO = FormatNumber(p2 / (1 - P10n), 2)

            Dim percOutros As Double
            If OUTROS > 0 Then
                'com outros

                percOutros = OUTROS / 100
                If bytVerQualdosPrecos = 0 Then

                    OUTROS = VALOR_PRAZO * percOutros
                ElseIf bytVerQualdosPrecos = 1 Then
                    OUTROS = VALOR_VISTA * percOutros
                ElseIf bytVerQualdosPrecos = 2 Then
                    OUTROS = VALOR_MINIMO * percOutros
                Else
                    OUTROS = VALOR_PROMOCAO * percOutros

                End If

            End If

            'ICMS
            Dim P50 As Double = 0
            Dim p500 As Double = 0
            '
            If ICMSD > 0 Then
                'com ICMS'
                p50 = ICMSD / 100

                If bytVerQualdosPrecos = 0 Then

                    p500 = VALOR_PRAZO * p50

                ElseIf bytVerQualdosPrecos = 1 Then

                    p500 = VALOR_VISTA * p50

                ElseIf bytVerQualdosPrecos = 2 Then

                    p500 = VALOR_MINIMO * p50

                Else

                    p500 = VALOR_PROMOCAO * p50
                End If
            End If
            ' Unlike the other rates, ICMSD is always reassigned, so a non-positive input leaves
            ' 0.
            ICMSD = p500

            'federais
            If FEDERAIS > 0 Then
                'com FEDERAL

                'Federal

                Dim percFederais As Double = FEDERAIS / 100

                If bytVerQualdosPrecos = 0 Then
                    FEDERAIS = VALOR_PRAZO * percFederais

                ElseIf bytVerQualdosPrecos = 1 Then

                    FEDERAIS = VALOR_VISTA * percFederais

                ElseIf bytVerQualdosPrecos = 2 Then

                    FEDERAIS = VALOR_MINIMO * percFederais

                Else

                    FEDERAIS = VALOR_PROMOCAO * percFederais

                End If
            End If


            'Comissao
            If COMISSAO > 0 Then
                'com COMISSAO '
                Dim percComissao As Double = COMISSAO / 100

                If bytVerQualdosPrecos = 0 Then

                    COMISSAO = VALOR_PRAZO * percComissao

                ElseIf bytVerQualdosPrecos = 1 Then

                    COMISSAO = VALOR_VISTA * percComissao

                ElseIf bytVerQualdosPrecos = 2 Then

                    COMISSAO = VALOR_MINIMO * percComissao

                Else
                    COMISSAO = VALOR_PROMOCAO * percComissao

                End If
            End If

            'calcular o Liquido

            If ML_PRAZO > 0 Then
                'com Lucro 
                Dim varL1 As Double = ML_PRAZO / 100
                ' Each profit uses its own margin but the selected price, so with Vista selected
                ' LUCRO_PRA is ML_PRAZO percent of VALOR_VISTA.
                If bytVerQualdosPrecos = 0 Then
                    LUCRO_PRA = VALOR_PRAZO * varL1
                ElseIf bytVerQualdosPrecos = 1 Then
                    LUCRO_PRA = VALOR_VISTA * varL1
                ElseIf bytVerQualdosPrecos = 2 Then
                    LUCRO_PRA = VALOR_MINIMO * varL1
                Else
                    LUCRO_PRA = VALOR_PROMOCAO * varL1
                End If
            End If


            If ML_VISTA > 0 Then
                'com Lucro '
                Dim varl2 As Double = ML_VISTA / 100
                If bytVerQualdosPrecos = 0 Then
                    LUCRO_VIS = VALOR_PRAZO * varl2
                ElseIf bytVerQualdosPrecos = 1 Then
                    LUCRO_VIS = VALOR_VISTA * varl2
                ElseIf bytVerQualdosPrecos = 2 Then
                    LUCRO_VIS = VALOR_MINIMO * varl2
                Else
                    LUCRO_VIS = VALOR_PROMOCAO * varl2
                End If
            End If

            If ML_MINIMO > 0 Then
                'com Lucro
                Dim varl3 As Double = ML_MINIMO / 100

                If bytVerQualdosPrecos = 0 Then
                    LUCRO_MIN = VALOR_PRAZO * varl3
                ElseIf bytVerQualdosPrecos = 1 Then
                    LUCRO_MIN = VALOR_VISTA * varl3
                ElseIf bytVerQualdosPrecos = 2 Then
                    LUCRO_MIN = VALOR_MINIMO * varl3

                Else
                    LUCRO_MIN = VALOR_PROMOCAO * varl3

                End If

            End If


            If ML_PROMOCAO > 0 Then
                'com Lucro
                Dim varl4 As Double = ML_PROMOCAO / 100

                If bytVerQualdosPrecos = 0 Then
                    LUCRO_PRO = VALOR_PRAZO * varl4
                ElseIf bytVerQualdosPrecos = 1 Then
                    LUCRO_PRO = VALOR_VISTA * varl4
                ElseIf bytVerQualdosPrecos = 2 Then
                    LUCRO_PRO = VALOR_MINIMO * varl4
                Else
                    LUCRO_PRO = VALOR_PROMOCAO * varl4

                End If
            End If

            retorno = True
        Catch ex As Exception
            Throw New AlterarPrecoDeVendaExxeptions(ex.Message)
        End Try
        Return retorno
    End Function
End Class
