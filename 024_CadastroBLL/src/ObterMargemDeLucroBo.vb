''' <summary>
''' Holds the inputs of a profit calculation as properties and computes results in two steps.
''' AGRUPA_FEDERAIS combines the federal, commission and ICMS rates into the private rate dblAEnc
''' according to TIPO_TRIBUTAACAO. CALCULA_ML then uses dblAEnc, total and CUSTO to set LUCRO,
''' VALOR_LUCRO, VALOR_FEDERAIS and MARGEM_DE_LUCRO. Some setters read other properties, so
''' quantidade must be set before CUSTO, and FABRICA, FORAESTADO, b5291DE and b5291FE before ICMSC.
''' </summary>
Public Class ObterMargemDeLucroBo


    ''' <summary>
    ''' dblASimples backs ALIQ_FEDERAIS and is overwritten with FEDERAIS by AGRUPA_FEDERAIS. dblAEnc
    ''' has no property and keeps its last value between calls.
    ''' </summary>
    Private dblASimples, dblAEnc As Double
    Private bytQTributacao As Byte = 0
    Private blForaEstado As Boolean = False
    Private dbl5291DE As Double = 0.0#, dbl5291FE As Double = 0.0#, strDE_FE As String = ""
    Private dblICMSC, dblRT, dblRTC, dblPreco, dblF, dbAliqFed As Double, dblAComis As Double = 0.0#
    Private dblComissao As Double = 0.0#, blEImplemento As Boolean = False, dblICMSD, dblML As Double
    Private dblQuant As Double = 0.0#, sngCusto, sngLucro As Double, dblValorFederais As Double = 0.0#
    Private dblTotal As Double = 0.0#, dblVLucro As Double = 0.0#
    Private blLimpa As Boolean
    Private sDblAEncTT, sLblCustoTT, sLucroLiq, sValorTT As Double
    Private dbAliqComis As Double
    Private mb5291FE As Double = 0.0#
    Private mb5291DE As Double = 0.0#

#Region "Propriedades"
    Public Property total() As Double
        Get
            total = dblTotal
        End Get
        Set(ByVal Value As Double)
            dblTotal = Value
        End Set
    End Property

    Public Property ALIQ_FEDERAIS() As Double
        Get
            ALIQ_FEDERAIS = dblASimples
        End Get

        Set(ByVal Value As Double)
            dblASimples = Value
        End Set
    End Property

    Public Property VALOR_FEDERAIS() As Double
        Get
            VALOR_FEDERAIS = dblValorFederais
        End Get
        Set(ByVal Value As Double)
            dblValorFederais = Value
        End Set
    End Property

    Public Property LUCRO() As Double
        Get
            LUCRO = sngLucro
        End Get

        Set(ByVal Value As Double)
            sngLucro = Value
        End Set
    End Property

    Public Property CUSTO() As Double
        Get
            CUSTO = sngCusto
        End Get

        Set(ByVal Value As Double)
            ' Stores the total cost, not the unit cost: with quantidade 3, setting CUSTO to 10
            ' stores 30. If quantidade is still 0, the stored cost is 0.
            sngCusto = quantidade * Value

            Value = sngCusto

            sngCusto = Value

        End Set
    End Property

    Public Property quantidade() As Double
        Get
            quantidade = dblQuant
        End Get
        Set(ByVal Value As Double)
            dblQuant = Value
        End Set
    End Property

    Public Property VALOR_LUCRO() As Double
        Get
            VALOR_LUCRO = dblVLucro
        End Get
        Set(ByVal Value As Double)
            dblVLucro = Value
        End Set
    End Property

    Public Property MARGEM_DE_LUCRO() As Double
        Get
            MARGEM_DE_LUCRO = dblML
        End Get
        Set(ByVal Value As Double)
            dblML = Value
        End Set
    End Property

    Public Property COMISSAO() As Double
        Get
            COMISSAO = dblComissao
        End Get
        Set(ByVal Value As Double)
            dbAliqComis = Value
            dblComissao = Value
        End Set
    End Property

    Public Property FEDERAIS() As Double
        Get
            FEDERAIS = dblF
        End Get

        Set(ByVal Value As Double)

            dbAliqFed = Value
            dblF = Value

        End Set
    End Property

    Public Property FABRICA() As Double
        Get
            FABRICA = dblPreco
        End Get

        Set(ByVal Value As Double)
            dblPreco = Value
        End Set
    End Property

    Public Property ICMSD() As Double
        Get
            ICMSD = dblICMSD
        End Get
        Set(ByVal Value As Double)
            dblICMSD = Value
        End Set
    End Property

    Public Property ICMSC() As Double
        Get
            ICMSC = dblICMSC
        End Get
        Set(ByVal Value As Double)

            dblICMSC = Value
            ' Replaces the stored rate with an amount: FABRICA times b5291DE percent (b5291FE when
            ' FORAESTADO) times the rate percent. Example: FABRICA 200, FORAESTADO False, b5291DE
            ' 50 and rate 12 give 200*50/100*12/100 = 12. If neither b5291 value lies strictly
            ' between 0 and 100, ICMSC becomes 0.
            If (b5291DE < 100.0# And b5291DE > 0) Or (b5291FE < 100.0# And b5291FE > 0) Then
                dblICMSC = FABRICA * IIf(Not FORAESTADO, b5291DE, b5291FE) / 100 * ICMSC / 100
            Else
                dblICMSC = 0
            End If
        End Set
    End Property

    Public Property VALOR_RT_DO_CREDITO() As Double
        Get
            VALOR_RT_DO_CREDITO = dblRTC
        End Get
        Set(ByVal Value As Double)
            dblRTC = Value
        End Set
    End Property

    Public Property RT() As Double
        Get
            RT = dblRT
        End Get
        Set(ByVal Value As Double)
            dblRT = Value
        End Set
    End Property

    Public Property TIPO_TRIBUTAACAO() As Byte
        Get
            TIPO_TRIBUTAACAO = bytQTributacao
        End Get
        Set(ByVal Value As Byte)
            bytQTributacao = Value
        End Set
    End Property

    Public Property LIMPA_ACUMULADOR() As Boolean
        Get
            LIMPA_ACUMULADOR = blLimpa
        End Get
        Set(ByVal Value As Boolean)
            blLimpa = Value
        End Set
    End Property

    Public Property FORAESTADO() As Boolean
        Get
            FORAESTADO = blForaEstado
        End Get

        Set(ByVal Value As Boolean)
            blForaEstado = Value
        End Set
    End Property

    Public Property DENTRO_EouFORAE() As String
        Get
            DENTRO_EouFORAE = strDE_FE
        End Get

        Set(ByVal Value As String)
            strDE_FE = Value
        End Set
    End Property

    Public Property b5291DE() As Double
        Get
            b5291DE = mb5291DE
        End Get

        Set(ByVal Value As Double)
            mb5291DE = Value
        End Set
    End Property

    Public Property b5291FE() As Double
        Get
            b5291FE = mb5291FE
        End Get

        Set(ByVal Value As Double)
            mb5291FE = Value
        End Set
    End Property
#End Region

    Public Sub CALCULA_ML()
        ' Any line that raises is skipped and the rest still run, so a failed step leaves its
        ' property at the earlier value. FormatNumber returns text, which is converted back to
        ' Double on assignment.
        On Error Resume Next
        ' Example: total 150, stored CUSTO 100 and dblAEnc 10 give LUCRO 50, VALOR_LUCRO 50,
        ' VALOR_FEDERAIS 15, then LUCRO 35, and 35/100*100 = 35 as MARGEM_DE_LUCRO, a margin
        ' measured against cost.
        LUCRO = FormatNumber(total - CUSTO, 2)
        VALOR_LUCRO = LUCRO
        VALOR_FEDERAIS = FormatNumber(total * dblAEnc / 100.0#, 4)
        LUCRO = FormatNumber(LUCRO - VALOR_FEDERAIS, 2)
        LUCRO = FormatNumber(LUCRO / CUSTO * 100.0#, 2)
        MARGEM_DE_LUCRO = LUCRO
    End Sub

    Public Sub AGRUPA_FEDERAIS()
        dblASimples = FEDERAIS

        Dim dblAEnc1 As Double = 0.0#

        ' Type 1 adds the federal, commission and ICMSD rates. When ICMSC is nonzero, only ICMSD
        ' is scaled by b5291FE percent. Example: FEDERAIS 6, COMISSAO 3 and ICMSD 4 give 13 with
        ' ICMSC 0, or 6+3+4*50/100 = 11 with b5291FE 50.
        If TIPO_TRIBUTAACAO = 1 Then
            If ICMSC = 0.0# Then
                dblAEnc = dblASimples + COMISSAO + ICMSD
            Else
                dblAEnc = dblASimples + COMISSAO + ICMSD * b5291FE / 100.0#
            End If
        End If

        ' Types 2 to 4 use the rate stored through FEDERAIS plus COMISSAO and leave out ICMS. Any
        ' other type, including the default 0, leaves dblAEnc unchanged.
        If TIPO_TRIBUTAACAO = 2 Or TIPO_TRIBUTAACAO = 3 Or TIPO_TRIBUTAACAO = 4 Then
            dblAEnc = dbAliqFed + COMISSAO
        End If
    End Sub
End Class
