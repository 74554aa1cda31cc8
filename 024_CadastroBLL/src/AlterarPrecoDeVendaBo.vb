' Computes a product's merchandise cost, its four sale prices (a prazo, a vista, minimo,
' promocao), and the federal, commission, ICMS and profit figures for one chosen price; it also
' hands a product to AlterarPrecoDeVendaDao. Callers fill inputs through properties whose setters
' turn rates into amounts against Fabrica. They then call CALCULA_CMC to build dblCMC,
' CALCULA_FEDERAIS to build the burden dblAEnc and the divisor dblTempCMV and derive the four
' prices, and CALCULA_RESULTADO_E_DEBITOS_SAIDA for the price picked by OPCAO. Each step reads
' fields written by the step before it, so that call order is required. The flags OPTANTE_SIMPLES,
' FORCAR_USO_CARGAMEDIA_MT, FORAESTADO and souNorlerel, and whether b5291DE or b5291FE lies in
' range, choose among the formulas. Failures inside the calculation methods surface as
' AlterarPrecoDeVendaExxeptions.
Imports Cadastro.DAL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

''' <summary>
''' Holds one product's pricing inputs and results in mutable fields. Several setters compute
''' amounts from Fabrica, IPI, RT and the ICMS rates at the moment they run, so inputs must be set
''' in dependency order: Fabrica first, then descontoPercentual before Desconto, IPI before Frete,
''' souNorlerel before Outro, RT before ICMSC, and RT, ICMSD, ICMSC and IPI before
''' Antecipado_Garantido. Changing an input later does not refresh values already derived from it.
''' </summary>
Public Class AlterarPrecoDeVendaBo
    ''' <summary>
    ''' Result flag shared by the public CALCULA_* methods. AtualizaFEDERAIS and AtualizaCMC declare
    ''' their own local retorno, which hides this one.
    ''' </summary>
    Dim retorno As Boolean = False
    ''' <summary>
    ''' Total burden rate built by AtualizaFEDERAIS and reused for profit. Its unit depends on the
    ''' branch. It is a percentage in most branches (Federais 9 + Comissao 5 = 14). In the b5291
    ''' branch it is a fraction (0.212), and the TEMP_CMV and profit formulas are paired with that
    ''' choice.
    ''' </summary>
    Dim dblAEnc As Double = 0.0
    ''' <summary>
    ''' Commission rate in percent used by AtualizaFEDERAIS and the debit step. Both the Comissao
    ''' and Outro setters write it, so whichever of the two was set last wins.
    ''' </summary>
    Dim dbAliqComis As Double = 0.0
    ''' <summary>
    ''' Federal rate in percent, kept equal to dblF by the Federais setter and used for both the
    ''' burden and VALOR_IF_RECOLHER.
    ''' </summary>
    Dim dbAliqFed As Double = 0.0
    Property souNorlerel As Boolean
    ''' <summary>
    ''' Factors applied to dblICMSD. When either one lies strictly between 0 and 100, the burden,
    ''' ICMS debit and profit formulas switch to their b5291 branch.
    ''' </summary>
    Dim mb5291DE As Double
    Dim mb5291FE As Double
    ''' <summary>
    ''' Only the exact string "DE" selects mb5291DE. Any other value, Nothing included, selects
    ''' mb5291FE. So with DE = 40, FE = 0 and this set to "FE", the branch is taken but the factor
    ''' used is 0.
    ''' </summary>
    Dim strDE_FE As String
    Dim dblLUCRO_VIS As Double = 0.0
    Dim dblLUCRO_MIN As Double = 0.0
    Dim dblLUCRO_PRO As Double = 0.0
    Dim dblLUCRO_PRA As Double = 0.0

    Dim dblValor_ICMS_Recolher As Double = 0.0
    ''' <summary>
    ''' Selects the price used by CALCULA_RESULTADO_E_DEBITOS_SAIDA: 1 prazo, 2 vista, 3 minimo, 4
    ''' promocao. Any other value matches no Case, so the federal, commission and ICMS amounts keep
    ''' their previous values.
    ''' </summary>
    Dim bytOP As Byte
    Dim dblValorFED As Double = 0.0
    Dim dblValorCOMIS As Double = 0.0
    Dim dblValorPromocao As Double = 0.0
    Dim dblValorMinimo As Double = 0.0
    Dim dblValorAPrazo As Double = 0.0
    Dim dblValorAVista As Double = 0.0
    Dim dblMLMI As Double = 0.0
    Dim dblMLPr As Double = 0.0
    Dim dblMLPz As Double = 0.0
    Dim dblMLVI As Double = 0.0
    ''' <summary>
    ''' ICMS rate in percent. When souNorlerel is True and RT is positive, AtualizaFEDERAIS
    ''' multiplies it in place by RT/100 (18 with RT 50 becomes 9). Each further call scales it
    ''' again, and the debit step then uses the scaled rate.
    ''' </summary>
    Dim dblICMSD As Double = 0.0
    ''' <summary>
    ''' Credit reduction amount set by the ICMSC setter: rate × RT / 100, so 12 with RT 40 gives
    ''' 4.8.
    ''' </summary>
    Dim dblRTC As Double = 0.0
    ''' <summary>
    ''' ICMS credit as a money amount, read through VALOR_ICMSC and subtracted in the CMC and debit
    ''' formulas. dblAICMSC holds the rate.
    ''' </summary>
    Dim dblICMSC As Double = 0.0
    Dim dblRT As Double = 0.0
    Dim dblCMC As Double = 0.0
    Dim dblValorST As Double = 0.0
    Dim dblComissao As Double = 0.0
    Dim dblPreco As Double = 0.0
    ''' <summary>
    ''' ST amount computed by the Antecipado_Garantido setter and exposed as
    ''' VALOR_ANTECIPADO_GARANTIDO.
    ''' </summary>
    Dim dblICMSST As Double = 0.0
    Dim cargaMediaMT As Boolean = False
    Dim dblCargaMediaSimplificada As Double = 0.0
    Dim optantePeloSimplesNacional As Boolean = False
    Dim foradoEstado As Boolean = False
    Dim dblF As Double = 0.0
    ''' <summary>
    ''' Divisor that grosses cost up to price, equal to 1 minus the burden as a fraction. With
    ''' dblAEnc 32 it is 0.68.
    ''' </summary>
    Dim dblTempCMV As Double = 0.0
    Dim dblAgST As Double = 0.0
    Dim m_descontoPercentual As Boolean = True
    Dim dblDesconto As Double = 0.0
    Dim dblIPI As Double = 0.0
    Dim dblFrete As Double = 0.0
    Dim dbAliqFrete As Double = 0.0
    Property FreteSobreIPI As Boolean = True
    Dim dblOutro As Double = 0.0
    ''' <summary>
    ''' ICMS credit rate in percent as given to the ICMSC setter. The ICMSC getter returns this
    ''' rate, not the amount.
    ''' </summary>
    Dim dblAICMSC As Double = 0.0
    Dim _AlterarPrecoDeVenda As AlterarPrecoDeVendaDao
    Dim _PRODUTO As PRODUTO

    ''' <summary>
    ''' Resets fields to zero even though most already start at zero. The one non-zero default is
    ''' bytOP = 4, so a fresh instance reports debits for the promotion price.
    ''' </summary>
    Sub New()
        dblValorAVista = 0
        dblValorAPrazo = 0
        dblValorMinimo = 0
        dblValorPromocao = 0
        bytOP = 4
        dblF = 0
        dblPreco = 0
        dblDesconto = 0
        dblFrete = 0
        dblIPI = 0
        dblOutro = 0
        dblAgST = 0
        dblICMSST = 0
        dblComissao = 0
        dblRTC = 0
        dblValorST = 0
        dblRT = 0
        dblAICMSC = 0
        dblICMSC = 0
        dblICMSD = 0
        dblCMC = 0
        dblAEnc = 0
        dbAliqFrete = 0
        dbAliqComis = 0
        dbAliqFed = 0
        dblTempCMV = 0
        dblMLPz = 0
        dblMLPr = 0
        dblMLVI = 0
        dblMLMI = 0
        dblValorCOMIS = 0
        dblValorFED = 0
        dblValor_ICMS_Recolher = 0
        dblLUCRO_PRA = 0
        dblLUCRO_PRO = 0
        dblLUCRO_MIN = 0
        dblLUCRO_VIS = 0
        dblCargaMediaSimplificada = 0
    End Sub

#Region "GET/SET"

    Property b5291DE As Double
        Get
            Return mb5291DE
        End Get
        Set(value As Double)
            mb5291DE = value
        End Set
    End Property


    Property b5291FE As Double
        Get
            Return mb5291FE
        End Get
        Set(value As Double)
            mb5291FE = value
        End Set
    End Property


    Property Dentro_EouForaE As String
        Get
            Return strDE_FE
        End Get
        Set(value As String)
            strDE_FE = value
        End Set
    End Property

    Property LUCRO_VIS As Double
        Get
            Return dblLUCRO_VIS
        End Get
        Set(value As Double)
            dblLUCRO_VIS = value
        End Set
    End Property


    Property LUCRO_MIN As Double
        Get
            Return dblLUCRO_MIN
        End Get
        Set(value As Double)
            dblLUCRO_MIN = value
        End Set
    End Property

    Property LUCRO_PRO As Double
        Get
            Return dblLUCRO_PRO
        End Get
        Set(value As Double)
            dblLUCRO_PRO = value
        End Set
    End Property

    Property LUCRO_PRA As Double
        Get
            Return dblLUCRO_PRA
        End Get
        Set(value As Double)
            dblLUCRO_PRA = value
        End Set
    End Property

    Property VALOR_ICMS_PG As Double
        Get
            Return dblValor_ICMS_Recolher
        End Get
        Set(value As Double)
            dblValor_ICMS_Recolher = value
        End Set
    End Property

    Property OPCAO As Byte
        Get
            Return bytOP
        End Get
        Set(value As Byte)
            bytOP = value
        End Set
    End Property


    Property VALOR_IF_RECOLHER As Double
        Get
            Return dblValorFED
        End Get
        Set(value As Double)
            dblValorFED = value
        End Set
    End Property

    Property VALOR_COMIS_PG As Double
        Get
            Return dblValorCOMIS
        End Get
        Set(value As Double)
            dblValorCOMIS = value
        End Set
    End Property


    Property PRECO_PROMOCAO As Double
        Get
            Return dblValorPromocao
        End Get
        Set(value As Double)
            dblValorPromocao = value
        End Set
    End Property

    Property PRECO_MINIMO As Double
        Get
            Return dblValorMinimo
        End Get
        Set(value As Double)
            dblValorMinimo = value
        End Set
    End Property


    Property PRECO_PRAZO As Double
        Get
            Return dblValorAPrazo
        End Get
        Set(value As Double)
            dblValorAPrazo = value
        End Set
    End Property

    Property PRECO_VISTA As Double
        Get
            Return dblValorAVista
        End Get
        Set(value As Double)
            dblValorAVista = value
        End Set
    End Property

    Property MLPMi As Double
        Get
            Return dblMLMI
        End Get
        Set(value As Double)
            dblMLMI = value
        End Set
    End Property

    Property MLPRr As Double
        Get
            Return dblMLPr
        End Get
        Set(value As Double)
            dblMLPr = value
        End Set
    End Property

    Property MLPRz As Double
        Get
            Return dblMLPz
        End Get
        Set(value As Double)
            dblMLPz = value
        End Set
    End Property

    Property MLPVi As Double
        Get
            Return dblMLVI
        End Get
        Set(value As Double)
            dblMLVI = value
        End Set
    End Property

    Property ICMSD As Double
        Get
            Return dblICMSD
        End Get
        Set(value As Double)
            dblICMSD = value
        End Set
    End Property


    Property VALOR_RT_DO_CREDITO As Double
        Get
            Return dblRTC
        End Get
        Set(value As Double)
            dblRTC = value
        End Set
    End Property

    Property VALOR_ICMSC As Double
        Get
            Return dblICMSC
        End Get
        Set(value As Double)
            dblICMSC = value
        End Set
    End Property

    Property RT As Double
        Get
            Return dblRT
        End Get
        Set(value As Double)
            dblRT = value
        End Set
    End Property


    Property VALOR_CMC As Double
        Get
            Return dblCMC
        End Get
        Set(value As Double)
            dblCMC = value
        End Set
    End Property

    Property PERCENTUAL_ST As Double

    Property VALOR_ST As Double
        Get
            Return dblValorST
        End Get
        Set(value As Double)
            dblValorST = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the rate twice: in dblComissao for reading back and in dbAliqComis for the
    ''' calculations. A later Outro assignment replaces the second copy only.
    ''' </summary>
    Property Comissao As Double
        Get
            Return dblComissao
        End Get
        Set(value As Double)
            dbAliqComis = value
            dblComissao = value
        End Set
    End Property

    ''' <summary>
    ''' Base for every percentage setter below. Fabrica_Liquido lowers it by Desconto, but amounts
    ''' already derived from the old value are not recomputed.
    ''' </summary>
    Property Fabrica As Double
        Get
            Return dblPreco
        End Get
        Set(value As Double)
            dblPreco = value
        End Set
    End Property

    Property VALOR_ANTECIPADO_GARANTIDO As Double
        Get
            Return dblICMSST
        End Get
        Set(value As Double)
            dblICMSST = value
        End Set
    End Property

    Property FORCAR_USO_CARGAMEDIA_MT As Boolean
        Get
            Return cargaMediaMT
        End Get
        Set(value As Boolean)
            cargaMediaMT = value
        End Set
    End Property

    Property CARGA_MERIA_SIMPLIFICADA As Double
        Get
            Return dblCargaMediaSimplificada
        End Get
        Set(value As Double)
            dblCargaMediaSimplificada = value
        End Set
    End Property

    Property OPTANTE_SIMPLES As Boolean
        Get
            Return optantePeloSimplesNacional
        End Get
        Set(value As Boolean)
            optantePeloSimplesNacional = value
        End Set
    End Property

    Property FORAESTADO As Boolean
        Get
            Return foradoEstado
        End Get
        Set(value As Boolean)
            foradoEstado = value
        End Set
    End Property

    ''' <summary>
    ''' Also sets dbAliqFed, the copy used by the burden and debit formulas.
    ''' </summary>
    Property Federais As Double
        Get
            Return dblF
        End Get
        Set(value As Double)
            dblF = value
            dbAliqFed = value
        End Set
    End Property


    Property TEMP_CMV As Double
        Get
            Return dblTempCMV
        End Get
        Set(value As Double)
            dblTempCMV = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the antecipado/garantido percentage and, when it is positive, computes the ST amount
    ''' into dblICMSST. RT, ICMSD, ICMSC and IPI are read here, and ICMSC returns the credit rate,
    ''' not the credit amount.
    ''' </summary>
    Property Antecipado_Garantido As Double
        Get
            Return dblAgST
        End Get
        Set(value As Double)
            dblAgST = value

            'CALCULANDO ST
            If dblAgST > 0 Then
                If RT = 0 Then
                    ' With RT zero the factor (1 - RT/100) is 1, so the debit uses the full
                    ' Fabrica raised by the percentage. The credit is taken on dblPreco minus the
                    ' IPI amount.
                    dblICMSST = Fabrica * (1 - RT / 100) * (1 + (isNumero(dblAgST / 100))) * (ICMSD / 100) - (dblPreco - IPI) * (ICMSC / 100)
                Else
                    ' Reduced base: Fabrica 100, RT 50, ICMSC 12, value 40, ICMSD 18 gives base
                    ' 50, credit 6, raised base 70, and ST = 70 × 0.18 − 6 = 6.6.
                    Dim TempA1BC As Double = Fabrica * RT / 100
                    TempA1BC = TempA1BC * ICMSC / 100
                    Dim TempA2VST As Double = Fabrica * RT / 100
                    TempA2VST = TempA2VST + TempA2VST * dblAgST / 100
                    TempA2VST = TempA2VST * ICMSD / 100 - TempA1BC
                    dblICMSST = TempA2VST
                End If
            End If

        End Set
    End Property

    Property descontoPercentual As Boolean
        Get
            Return m_descontoPercentual
        End Get
        Set(value As Boolean)
            m_descontoPercentual = value
        End Set
    End Property

    ''' <summary>
    ''' Stores an amount, never a rate. The amount is applied to Fabrica only when Fabrica_Liquido
    ''' runs.
    ''' </summary>
    Property Desconto As Double
        Get
            Return dblDesconto
        End Get
        Set(value As Double)
            If descontoPercentual = True Then
                ' Percentage mode: Fabrica 200 and value 10 give a discount of 20. With
                ' descontoPercentual False the value is kept as a money amount.
                dblDesconto = Fabrica * value / 100
            Else
                dblDesconto = CDbl(value)
            End If
        End Set
    End Property

    Property IPI As Double
        Get
            Return dblIPI
        End Get
        Set(value As Double)
            ' Converts the rate to an amount rounded to two decimals through FormatNumber and
            ' CDbl. Fabrica 200 at 5 gives 10.00.
            dblIPI = CDbl(FormatNumber(Fabrica * value / 100, 2))
        End Set
    End Property

    Property Frete As Double
        Get
            Return dblFrete
        End Get
        Set(value As Double)
            ' The rate is kept only in dbAliqFrete. The stored Frete value is the amount.
            dbAliqFrete = value
            If (FreteSobreIPI) Then
                ' With FreteSobreIPI True (the default), freight is charged on Fabrica plus the
                ' IPI amount: (200 + 10) × 3 / 100 = 6.3. Otherwise it is 200 × 3 / 100 = 6.
                dblFrete = (Fabrica + IPI) * value / 100
            Else
                dblFrete = Fabrica * value / 100
            End If
        End Set
    End Property

    Property Outro As Double
        Get
            Return dblOutro
        End Get
        Set(value As Double)
            ' Overwrites the commission rate with this value, so Comissao must be set after Outro
            ' for its rate to reach the calculations.
            dbAliqComis = value
            ' When souNorlerel is false, Outro stores an amount computed from Fabrica. When true,
            ' it keeps the raw value, which AtualizaFEDERAIS adds to the burden as a percentage.
            If souNorlerel = False Then
                dblOutro = Fabrica * value / 100
            Else
                dblOutro = value
            End If
        End Set
    End Property

    Property ICMSC As Double
        Get
            Return dblAICMSC
        End Get
        Set(value As Double)
            ' Keeps the rate, derives the RT reduction, then the credit amount from Fabrica.
            dblAICMSC = value
            dblRTC = value * RT / 100
            If isNumero(RT) = 0 Then
                ' Without RT: Fabrica 200 and rate 12 give 200 × 12 / 100 = 24.
                dblICMSC = Fabrica * (dblAICMSC - dblRTC) / 100
            Else
                ' With RT the base is reduced first: Fabrica 200, RT 40, rate 12 give 200 × 0.40 ×
                ' 0.12 = 9.6.
                dblICMSC = Fabrica * RT / 100 * dblAICMSC / 100
            End If
        End Set
    End Property

#End Region

#Region "Funcao"

    ''' <summary>
    ''' Passes _PRODUTO to a new DAO and calls its AlterarPrecoDeVenda. The method returns True or
    ''' throws. A False result is thrown inside the Try, caught, and thrown again as a new
    ''' AlterarPrecoDeVendaExxeptions.
    ''' </summary>
    Function AlterarPrecoDeVenda() As Boolean
        Try
            _AlterarPrecoDeVenda = New AlterarPrecoDeVendaDao
            _AlterarPrecoDeVenda._PRODUTO = _PRODUTO
            Dim retorno As Boolean = _AlterarPrecoDeVenda.AlterarPrecoDeVenda
            If retorno = False Then
                Throw New AlterarPrecoDeVendaExxeptions()
            End If
            Return retorno
        Catch ex As Exception
            Throw New AlterarPrecoDeVendaExxeptions()
        Finally
            ' Drops the DAO reference and forces a garbage collection whether the call succeeded
            ' or failed.
            _AlterarPrecoDeVenda = Nothing
            GC.Collect()
        End Try

    End Function

    ''' <summary>
    ''' Must run before CALCULA_FEDERAIS, whose prices divide dblCMC. AtualizaCMC either returns
    ''' True or throws, and any inner exception is replaced by a new AlterarPrecoDeVendaExxeptions
    ''' without its message.
    ''' </summary>
    Public Function CALCULA_CMC() As Boolean
        retorno = False
        Try
            '================CALCULA CMC============
            retorno = AtualizaCMC()
            If (retorno = False) Then
                Throw (New AlterarPrecoDeVendaExxeptions())
            End If
            Return retorno
        Catch ex As Exception
            Throw New AlterarPrecoDeVendaExxeptions()
        End Try
    End Function

    ''' <summary>
    ''' Builds dblAEnc and dblTempCMV and then the four prices, so dblCMC and the four margins
    ''' (MLPRz, MLPVi, MLPMi, MLPRr) must already be set.
    ''' </summary>
    Public Function CALCULA_FEDERAIS() As Boolean
        retorno = False
        Try
            '==============CALCULA FEDERAIS==========
            retorno = AtualizaFEDERAIS()
            If (retorno = False) Then
                Throw (New AlterarPrecoDeVendaExxeptions())
            End If
            Return retorno
        Catch ex As Exception
            Throw New AlterarPrecoDeVendaExxeptions()
        End Try
    End Function

    ''' <summary>
    ''' Sums the rates that come out of the sale price into dblAEnc, converts the sum to the divisor
    ''' dblTempCMV, and calls CALCULA_PRECOS. Example: Federais 9, Comissao 5, ICMSD 18, no
    ''' antecipado and no b5291 factor give dblAEnc 32 and dblTempCMV 0.68.
    ''' </summary>
    Private Function AtualizaFEDERAIS() As Boolean
        Dim retorno As Boolean = False
        Try
            '=======================================
            'Ret. Cred.315,S/Valor IPI,S/Valor COMIS e OU-----
            '=======================================
            '   PARA CONFERIR SE O VALOR DE Antecipado_Garantido É MAIOR QUE ZERO NA PLANILHA
            '   É UTILIZADO A FÓRMULA:
            '   =SE((1171+C1720+C14-5434)>0;1171+C1720+C14-5434;0)
            '   AS ABAIXO OCORRE A MESMA COISA QUE COM O CAMPO ACIMA

            If OPTANTE_SIMPLES = False Then
                If FORCAR_USO_CARGAMEDIA_MT = False Then
                    If isNumero(Antecipado_Garantido) > 0 Then
                        ' When ST is antecipated, ICMS is left out of the burden and only federal
                        ' and commission rates count (9 + 5 = 14).
                        dblAEnc = dbAliqFed + dbAliqComis
                    ElseIf ((Me.b5291DE < 100 And Me.b5291DE > 0) Or (Me.b5291FE < 100 And Me.b5291FE > 0)) Then
                        ' b5291 branch as a fraction: DE factor 40 and ICMSD 18 give 40 × 18 / 100
                        ' / 100 = 0.072. Adding 0.09 and 0.05 gives 0.212.
                        dblAEnc = ((IIf(Me.Dentro_EouForaE = "DE", Me.b5291DE, Me.b5291FE) * dblICMSD) / 100) / 100
                        dblAEnc = dblAEnc + dbAliqFed / 100 + dbAliqComis / 100
                    Else
                        If souNorlerel = True Then
                            If isNumero(RT) > 0 Then
                                dblICMSD = dblICMSD * RT / 100
                            End If
                            ' In this mode dblOutro holds a raw percentage and is added to the
                            ' burden alongside the RT-scaled ICMS rate.
                            dblAEnc = dbAliqFed + dbAliqComis + dblICMSD + dblOutro
                        Else
                            dblAEnc = dbAliqFed + dbAliqComis + dblICMSD
                        End If
                    End If
                ElseIf FORCAR_USO_CARGAMEDIA_MT = True Then
                    ' When the carga media is forced, or for Simples optants, ICMS is left out of
                    ' the burden and handled in dblCMC instead.
                    dblAEnc = dbAliqFed + dbAliqComis
                End If
            ElseIf OPTANTE_SIMPLES = True Then
                dblAEnc = dbAliqFed + dbAliqComis
            End If


            '-----TEMP CMV-----------
            If OPTANTE_SIMPLES = False Then
                If Me.FORCAR_USO_CARGAMEDIA_MT = False Then
                    If ((Me.b5291DE < 100 And Me.b5291DE > 0) Or (Me.b5291FE < 100 And Me.b5291FE > 0)) Then
                        If (isNumero(Antecipado_Garantido) = 0) Then
                            ' The burden is already a fraction here, so 0.212 gives 0.788. When
                            ' antecipado is set, the burden came from the percentage branch, so
                            ' the divisor is (100 − 14) / 100 = 0.86.
                            dblTempCMV = 1 - dblAEnc
                        Else

                            dblTempCMV = 100 - dblAEnc
                            dblTempCMV = dblTempCMV / 100
                        End If
                    Else
                        dblTempCMV = 100 - dblAEnc
                        dblTempCMV = dblTempCMV / 100
                    End If
                ElseIf FORCAR_USO_CARGAMEDIA_MT = True Then
                    dblTempCMV = 100 - dblAEnc
                    dblTempCMV = dblTempCMV / 100
                End If
            ElseIf OPTANTE_SIMPLES = True Then
                dblTempCMV = 100 - dblAEnc
                dblTempCMV = dblTempCMV / 100
            End If

            ' Prices use dblCMC, which CALCULA_CMC must have set earlier.
            CALCULA_PRECOS()
            retorno = True
        Catch ex As Exception
            Throw New AlterarPrecoDeVendaExxeptions()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Each price marks up the cost by its margin and divides by dblTempCMV: CMC 100, margin 20 and
    ''' divisor 0.68 give 120 / 0.68 ≈ 176.47. A divisor of zero (burden 100) yields Infinity rather
    ''' than an exception.
    ''' </summary>
    Private Sub CALCULA_PRECOS()
        Try
            dblValorAPrazo = ((VALOR_CMC * dblMLPz / 100) + VALOR_CMC) / TEMP_CMV
            dblValorMinimo = ((VALOR_CMC * dblMLMI / 100) + VALOR_CMC) / TEMP_CMV
            dblValorAVista = ((VALOR_CMC * dblMLVI / 100) + VALOR_CMC) / TEMP_CMV
            dblValorPromocao = ((VALOR_CMC * dblMLPr / 100) + VALOR_CMC) / TEMP_CMV
        Catch ex As Exception
            Throw New AlterarPrecoDeVendaExxeptions()
        End Try
    End Sub

    ''' <summary>
    ''' Sums Fabrica, the Frete, IPI and Outro amounts, and the tax effects chosen by the flags into
    ''' dblCMC. Frete, IPI, Outro, VALOR_ST, VALOR_ICMSC and CARGA_MERIA_SIMPLIFICADA must be set
    ''' first.
    ''' </summary>
    Private Function AtualizaCMC() As Boolean
        Dim retorno As Boolean = False
        Try
            '------------VERIFICA OPTANTE PELO SIMPLES E DESTAVEIS ST------------

            If OPTANTE_SIMPLES = False Then
                If FORCAR_USO_CARGAMEDIA_MT = False Then
                    If (isNumero(Antecipado_Garantido) > 0) Then
                        ' With antecipado ST, CARGA_MERIA_SIMPLIFICADA is added as an amount, not
                        ' as a rate applied to the base.
                        dblCMC = Fabrica + Frete + IPI + Outro + CARGA_MERIA_SIMPLIFICADA
                    Else
                        If souNorlerel = False Then
                            ' Regular case: 200 + 6.3 + 10 + 0 + 0 − 24 = 192.3, the ICMS credit
                            ' lowering the cost.
                            dblCMC = Fabrica + Frete + IPI + Outro + VALOR_ST - VALOR_ICMSC
                        Else
                            ' Outro is left out because in this mode it holds a percentage, which
                            ' AtualizaFEDERAIS counts in the burden instead.
                            dblCMC = Fabrica + Frete + IPI + VALOR_ST - VALOR_ICMSC
                        End If
                    End If
                ElseIf FORCAR_USO_CARGAMEDIA_MT = True Then
                    If FORAESTADO = True Then
                        ' Carga media as a rate on Fabrica + Frete + IPI: (200 + 6.3 + 10) × 4 /
                        ' 100 = 8.652 is added.
                        dblCMC = Fabrica + Frete + IPI + Outro + (Fabrica + Frete + IPI) * CARGA_MERIA_SIMPLIFICADA / 100
                    Else
                        dblCMC = Fabrica + Frete + IPI + Outro
                    End If
                End If
            ElseIf OPTANTE_SIMPLES = True Then
                If VALOR_ST > 0 Then
                    dblCMC = Fabrica + Frete + IPI + Outro + (Fabrica + Frete + IPI) * CARGA_MERIA_SIMPLIFICADA / 100
                Else
                    If FORAESTADO = True Then
                        ' For a Simples optant buying out of state without ST, the ICMS rate is
                        ' applied to the same base and added to cost.
                        dblCMC = Fabrica + Frete + IPI + Outro + (Fabrica + Frete + IPI) * ICMSD / 100
                    Else
                        dblCMC = Fabrica + Frete + IPI + Outro
                    End If
                End If
            End If
            retorno = True
        Catch ex As Exception
            Throw New AlterarPrecoDeVendaExxeptions()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Works out the federal, commission and ICMS amounts for the price selected by OPCAO, then net
    ''' profit for all four prices. It expects the prices from CALCULA_FEDERAIS and dblAEnc from
    ''' that same run.
    ''' </summary>
    Public Sub CALCULA_RESULTADO_E_DEBITOS_SAIDA()
        Try
            '==============CALCULO DO RESULTADO-DEBITOS , VALOR A SER RECOLHIDO===============
            Select Case OPCAO
                ' Cases 2, 3 and 4 repeat this logic with their own price. Only the price read
                ' differs, apart from the rounding noted in case 4.
                Case 1 'A PRAZO
                    dblValorFED = PRECO_PRAZO * dbAliqFed / 100
                    dblValorCOMIS = PRECO_PRAZO * dbAliqComis / 100
                    If OPTANTE_SIMPLES = False Then
                        If FORCAR_USO_CARGAMEDIA_MT = False Then
                            '======VALOR ICMS A PAGAR DIRETO
                            If (Antecipado_Garantido = 0) Then
                                If ((Me.b5291DE < 100 And Me.b5291DE > 0) Or (Me.b5291FE < 100 And Me.b5291FE > 0)) Then
                                    ' ICMS on the price scaled by the b5291 factor: 176.47 × 18 ×
                                    ' 40 / 100 / 100 ≈ 12.71.
                                    dblValor_ICMS_Recolher = ((PRECO_PRAZO * dblICMSD) * (IIf(Me.Dentro_EouForaE = "DE", Me.b5291DE, Me.b5291FE) / 100)) / 100
                                Else
                                    dblValor_ICMS_Recolher = PRECO_PRAZO * dblICMSD / 100
                                End If
                            Else
                                If (FORAESTADO = True) Then
                                    dblValor_ICMS_Recolher = PRECO_PRAZO * dblICMSD / 100
                                Else
                                    dblValor_ICMS_Recolher = 0
                                    ' With ST antecipated inside the state nothing is owed. Exit
                                    ' Select also skips subtracting the credit below, keeping the
                                    ' result at 0 instead of going negative.
                                    Exit Select
                                End If
                            End If
                            ' Debit minus credit, rounded to two decimals: 176.47 × 18 / 100 =
                            ' 31.76, minus 24, gives 7.76.
                            dblValor_ICMS_Recolher = FormatNumber(dblValor_ICMS_Recolher - VALOR_ICMSC, 2)
                        ElseIf FORCAR_USO_CARGAMEDIA_MT = True Then
                            If FORAESTADO = True Then
                                ' With carga media forced, the amount owed is the carga media rate
                                ' on Fabrica + Frete + IPI and does not depend on the sale price.
                                dblValor_ICMS_Recolher = (Fabrica + Frete + IPI) * CARGA_MERIA_SIMPLIFICADA / 100
                            Else
                                dblValor_ICMS_Recolher = 0
                            End If
                        End If
                    ElseIf OPTANTE_SIMPLES = True Then
                        If VALOR_ST > 0 Then
                            dblValor_ICMS_Recolher = (Fabrica + Frete + IPI) * CARGA_MERIA_SIMPLIFICADA / 100
                        Else
                            If FORAESTADO = True Then
                                dblValor_ICMS_Recolher = (Fabrica + Frete + IPI) * ICMSD / 100
                            Else
                                dblValor_ICMS_Recolher = 0
                            End If
                        End If
                    End If
                Case 2 'A VISTA
                    dblValorFED = PRECO_VISTA * dbAliqFed / 100
                    dblValorCOMIS = PRECO_VISTA * dbAliqComis / 100
                    If OPTANTE_SIMPLES = False Then
                        If FORCAR_USO_CARGAMEDIA_MT = False Then
                            If (Antecipado_Garantido = 0) Then
                                If ((Me.b5291DE < 100 And Me.b5291DE > 0) Or (Me.b5291FE < 100 And Me.b5291FE > 0)) Then
                                    dblValor_ICMS_Recolher = ((PRECO_VISTA * dblICMSD) * (IIf(Me.Dentro_EouForaE = "DE", Me.b5291DE, Me.b5291FE) / 100)) / 100
                                Else
                                    dblValor_ICMS_Recolher = PRECO_VISTA * dblICMSD / 100
                                End If
                            Else
                                If (FORAESTADO = True) Then
                                    dblValor_ICMS_Recolher = PRECO_VISTA * dblICMSD / 100
                                Else
                                    dblValor_ICMS_Recolher = 0
                                    Exit Select
                                End If
                            End If
                            dblValor_ICMS_Recolher = FormatNumber((dblValor_ICMS_Recolher - VALOR_ICMSC), 2)
                        ElseIf FORCAR_USO_CARGAMEDIA_MT = True Then
                            If FORAESTADO = True Then
                                dblValor_ICMS_Recolher = (Fabrica + Frete + IPI) * CARGA_MERIA_SIMPLIFICADA / 100
                            Else
                                dblValor_ICMS_Recolher = 0
                            End If
                        End If
                    ElseIf OPTANTE_SIMPLES = True Then
                        If VALOR_ST > 0 Then
                            dblValor_ICMS_Recolher = (Fabrica + Frete + IPI) * CARGA_MERIA_SIMPLIFICADA / 100
                        Else
                            If FORAESTADO = True Then
                                dblValor_ICMS_Recolher = (Fabrica + Frete + IPI) * ICMSD / 100
                            Else
                                dblValor_ICMS_Recolher = 0
                            End If
                        End If
                    End If
                Case 3 'A MINIMO
                    dblValorFED = PRECO_MINIMO * dbAliqFed / 100
                    dblValorCOMIS = PRECO_MINIMO * dbAliqComis / 100
                    If OPTANTE_SIMPLES = False Then
                        If FORCAR_USO_CARGAMEDIA_MT = False Then
                            If (Antecipado_Garantido = 0) Then
                                If ((Me.b5291DE < 100 And Me.b5291DE > 0) Or (Me.b5291FE < 100 And Me.b5291FE > 0)) Then
                                    dblValor_ICMS_Recolher = ((PRECO_MINIMO * dblICMSD) * (IIf(Me.Dentro_EouForaE = "DE", Me.b5291DE, Me.b5291FE) / 100)) / 100
                                Else
                                    dblValor_ICMS_Recolher = PRECO_MINIMO * dblICMSD / 100
                                End If
                            Else
                                If (FORAESTADO = True) Then
                                    dblValor_ICMS_Recolher = PRECO_MINIMO * dblICMSD / 100
                                Else
                                    dblValor_ICMS_Recolher = 0
                                    Exit Select
                                End If
                            End If
                            dblValor_ICMS_Recolher = FormatNumber((dblValor_ICMS_Recolher - VALOR_ICMSC), 2)
                        ElseIf FORCAR_USO_CARGAMEDIA_MT = True Then
                            If FORAESTADO = True Then
                                dblValor_ICMS_Recolher = (Fabrica + Frete + IPI) * CARGA_MERIA_SIMPLIFICADA / 100
                            Else
                                dblValor_ICMS_Recolher = 0
                            End If
                        End If
                    ElseIf OPTANTE_SIMPLES = True Then
                        If VALOR_ST > 0 Then
                            dblValor_ICMS_Recolher = (Fabrica + Frete + IPI) * CARGA_MERIA_SIMPLIFICADA / 100
                        Else
                            If FORAESTADO = True Then
                                dblValor_ICMS_Recolher = (Fabrica + Frete + IPI) * ICMSD / 100
                            Else
                                dblValor_ICMS_Recolher = 0
                            End If
                        End If
                    End If
                Case 4 'A PROMOCAO
                    dblValorFED = PRECO_PROMOCAO * dbAliqFed / 100
                    dblValorCOMIS = PRECO_PROMOCAO * dbAliqComis / 100
                    If OPTANTE_SIMPLES = False Then
                        If FORCAR_USO_CARGAMEDIA_MT = False Then
                            If (Antecipado_Garantido = 0) Then
                                If ((Me.b5291DE < 100 And Me.b5291DE > 0) Or (Me.b5291FE < 100 And Me.b5291FE > 0)) Then
                                    dblValor_ICMS_Recolher = ((PRECO_PROMOCAO * dblICMSD) * (IIf(Me.Dentro_EouForaE = "DE", Me.b5291DE, Me.b5291FE) / 100)) / 100
                                Else
                                    dblValor_ICMS_Recolher = PRECO_PROMOCAO * dblICMSD / 100
                                End If
                            Else
                                If (FORAESTADO = True) Then
                                    dblValor_ICMS_Recolher = PRECO_PROMOCAO * dblICMSD / 100
                                Else
                                    dblValor_ICMS_Recolher = 0
                                    Exit Select
                                End If
                            End If
                            ' Unlike the other three cases, this result is not rounded to two
                            ' decimals.
                            dblValor_ICMS_Recolher = (dblValor_ICMS_Recolher - VALOR_ICMSC)
                        ElseIf FORCAR_USO_CARGAMEDIA_MT = True Then
                            If FORAESTADO = True Then
                                dblValor_ICMS_Recolher = (Fabrica + Frete + IPI) * CARGA_MERIA_SIMPLIFICADA / 100
                            Else
                                dblValor_ICMS_Recolher = 0
                            End If
                        End If
                    ElseIf OPTANTE_SIMPLES = True Then
                        If VALOR_ST > 0 Then
                            dblValor_ICMS_Recolher = (Fabrica + Frete + IPI) * CARGA_MERIA_SIMPLIFICADA / 100
                        Else
                            If FORAESTADO = True Then
                                dblValor_ICMS_Recolher = (Fabrica + Frete + IPI) * ICMSD / 100
                            Else
                                dblValor_ICMS_Recolher = 0
                            End If
                        End If
                    End If
            End Select


            '=====================================
            'Calcula_a_margem-de-lucro-liquida SAIDA 7
            '=====================================
            'CALCULO DE LUCRO ( menos Valor de ST)

            'L14<1171 E MAIOR QUE ZERO OU L15<1171 E MAIOR QUE ZERO
            If OPTANTE_SIMPLES = False Then
                If FORCAR_USO_CARGAMEDIA_MT = False Then
                    ' In the b5291 branch dblAEnc is a fraction, so profit is taken straight from
                    ' cost and margin: CMC 100 at margin 20 gives 20.00.
                    If (Me.b5291DE < 100 And Me.b5291DE > 0) Or (Me.b5291FE < 100 And Me.b5291FE > 0) Then
                        LUCRO_PRA = FormatNumber((((VALOR_CMC * dblMLPz) / 100)), 2)
                        LUCRO_VIS = FormatNumber((VALOR_CMC * dblMLVI) / 100, 2)
                        LUCRO_PRO = FormatNumber((((VALOR_CMC * dblMLPr) / 100)), 2)
                        LUCRO_MIN = FormatNumber((((VALOR_CMC * dblMLMI) / 100)), 2)
                    Else
                        ' Profit is price minus the burden share and the cost: 176.47 − 176.47 ×
                        ' 32 / 100 − 100 = 20.00, matching the margin built into the price.
                        LUCRO_PRA = ((PRECO_PRAZO * dblAEnc) / 100)
                        LUCRO_PRA = FormatNumber((PRECO_PRAZO - (LUCRO_PRA + VALOR_CMC)), 2)
                        LUCRO_VIS = isNumero(PRECO_VISTA) * dblAEnc / 100
                        LUCRO_VIS = FormatNumber((PRECO_VISTA - (LUCRO_VIS + VALOR_CMC)), 2)
                        LUCRO_PRO = isNumero(PRECO_PROMOCAO) * dblAEnc / 100
                        LUCRO_PRO = FormatNumber((PRECO_PROMOCAO - (LUCRO_PRO + VALOR_CMC)), 2)
                        LUCRO_MIN = isNumero(PRECO_MINIMO) * dblAEnc / 100
                        LUCRO_MIN = FormatNumber((PRECO_MINIMO - (LUCRO_MIN + VALOR_CMC)), 2)
                    End If
                Else
                    LUCRO_PRA = ((PRECO_PRAZO * dblAEnc) / 100)
                    LUCRO_PRA = FormatNumber((PRECO_PRAZO - (LUCRO_PRA + VALOR_CMC)), 2)
                    LUCRO_VIS = isNumero(PRECO_VISTA) * dblAEnc / 100
                    LUCRO_VIS = FormatNumber((PRECO_VISTA - (LUCRO_VIS + VALOR_CMC)), 2)
                    LUCRO_PRO = isNumero(PRECO_PROMOCAO) * dblAEnc / 100
                    LUCRO_PRO = FormatNumber((PRECO_PROMOCAO - (LUCRO_PRO + VALOR_CMC)), 2)
                    LUCRO_MIN = isNumero(PRECO_MINIMO) * dblAEnc / 100
                    LUCRO_MIN = FormatNumber((PRECO_MINIMO - (LUCRO_MIN + VALOR_CMC)), 2)
                End If
            Else
                LUCRO_PRA = ((PRECO_PRAZO * dblAEnc) / 100)
                LUCRO_PRA = FormatNumber((PRECO_PRAZO - (LUCRO_PRA + VALOR_CMC)), 2)
                LUCRO_VIS = isNumero(PRECO_VISTA) * dblAEnc / 100
                LUCRO_VIS = FormatNumber((PRECO_VISTA - (LUCRO_VIS + VALOR_CMC)), 2)
                LUCRO_PRO = isNumero(PRECO_PROMOCAO) * dblAEnc / 100
                LUCRO_PRO = FormatNumber((PRECO_PROMOCAO - (LUCRO_PRO + VALOR_CMC)), 2)
                LUCRO_MIN = isNumero(PRECO_MINIMO) * dblAEnc / 100
                LUCRO_MIN = FormatNumber((PRECO_MINIMO - (LUCRO_MIN + VALOR_CMC)), 2)
            End If

        Catch ex As Exception
            ' Unlike the other catch blocks, this one passes the inner exception's message to the
            ' new exception.
            Throw New AlterarPrecoDeVendaExxeptions(ex.Message)
        End Try
    End Sub
#End Region

#Region "Subs"
    ''' <summary>
    ''' Subtracts the stored Desconto amount from dblPreco in place. Each call subtracts it again,
    ''' and amounts already derived from Fabrica keep the pre-discount base.
    ''' </summary>
    Sub Fabrica_Liquido()
        AtualizaFabrica()
    End Sub
    Private Sub AtualizaFabrica()
        dblPreco = dblPreco - dblDesconto
    End Sub
#End Region

End Class
