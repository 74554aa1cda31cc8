''' <summary>
''' One consolidated C600 line per day of utility invoices. RetornaRegistro never writes the
''' C601, C605 and C609 children held in the lists below, so the caller has to write their lines
''' itself.
''' </summary>
Public Class REGISTRO_C600

    '01 COD_MOD: Código do modelo do documento fiscal, conforme a Tabela 4.1.4

    Public Property COD_MOD As String

    '02 COD_MUN: Código do município, conforme a tabela do IBGE

    Public Property COD_MUN As String

    '03 SER: Série do documento fiscal

    Public Property SER As String

    '04 SUB: Subsérie do documento fiscal

    Public Property SUBS As String

    '05 COD_CONS: Código da classe de consumo de energia elétrica, conforme a Tabela indicada no item 4.4.1

    Public Property COD_CONS As String

    '06 QTD_CONS: Quantidade de economias 

    Public Property QTD_CONS As String

    '07 QTD_CANC: Quantidade de documentos cancelados

    Public Property QTD_CANC As String

    '08 DT_DOC: Data dos documentos fiscais consolidados
    '09 VL_DOC: Valor total dos documentos fiscais 
    '10 VL_DESC: Valor total do desconto

    Public Property DT_DOC As Date
    Public Property VL_DOC As Double
    Public Property VL_DESC As Double?

    '11 CONS: Consumo total, expresso em kWh (VL_TOTAL(kWh))
    '12 VL_FORN: Valor total do fornecimento, incluindo energia elétrica e demais serviços prestados
    '13 VL_SERV_NT: Valor total dos serviços de valor adicionado, não tributados pelo ICMS
    '14 VL_TERC: Valores cobrados em nome de terceiros
    '15 VL_DA: Valores de Despesas Acessórias
    '16 VL_BC_ICMS: Valor total da base de cálculo do ICMS
    '17 VL_ICMS: Valor total do ICMS
    '18 VL_BC_ICMS_ST: Valor total da base de cálculo do ICMS de substituição tributária
    '19 VL_ICMS_ST: Valor total do ICMS retido por substituição tributária
    '20 VL_PIS: Valor total do PIS 
    '21 VL_COFINS: Valor total do COFINS 

    Public Property CONS As String
    Public Property VL_FORN As Double?
    Public Property VL_SERV_NT As Double?
    Public Property VL_TERC As Double?
    Public Property VL_DA As Double?
    Public Property VL_BC_ICMS As Double?
    Public Property VL_ICMS As Double?
    Public Property VL_BC_ICMS_ST As Double?
    Public Property VL_ICMS_ST As Double?
    Public Property VL_PIS As Double
    Public Property VL_COFINS As Double

    Public Property REG_C601() As List(Of REGISTRO_C601)

    Public Property REG_C605() As List(Of REGISTRO_C605)

    Public Property REG_C609() As List(Of REGISTRO_C609)

    ''' <summary>
    ''' Because the lists start empty, callers can Add to them straight away. A C600 with no
    ''' children still produces its own line.
    ''' </summary>
    Public Sub New()
        REG_C601 = New List(Of REGISTRO_C601)()
        REG_C605 = New List(Of REGISTRO_C605)()
        REG_C609 = New List(Of REGISTRO_C609)()
    End Sub

    ''' <summary>
    ''' Fields are written in the numbered order listed above, and each one is closed by a pipe.
    ''' Moving or dropping a field shifts every later column. String properties left as Nothing
    ''' come out as empty fields.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim texto As String = ""

        texto += "|C600|"
        texto += COD_MOD & "|"
        texto += COD_MUN & "|"
        texto += SER & "|"
        texto += SUBS & "|"
        texto += COD_CONS & "|"
        texto += QTD_CONS & "|"
        texto += QTD_CANC & "|"
        ' The date is written as digits with no separators, day first.
        texto += Format(DT_DOC, "ddMMyyy") & "|"
        ' Format follows the current culture, so under pt-BR the value 1234.5 becomes
        ' "1234,50".
        texto += Format(VL_DOC, "0.00") & "|"

        ' An unset optional value still writes its pipe, which keeps every following field in
        ' its position.
        If VL_DESC.HasValue Then
            texto += Format(VL_DESC, "0.00") & "|"
        Else
            texto += "|"
        End If

        texto += CONS & "|"

        If VL_FORN.HasValue Then
            texto += Format(VL_FORN, "0.00") & "|"
        Else
            texto += "|"
        End If

        If VL_SERV_NT.HasValue Then
            texto += Format(VL_SERV_NT, "0.00") & "|"
        Else
            texto += "|"
        End If

        If VL_TERC.HasValue Then
            texto += Format(VL_TERC, "0.00") & "|"
        Else
            texto += "|"
        End If

        If VL_DA.HasValue Then
            texto += Format(VL_DA, "0.00") & "|"
        Else
            texto += "|"
        End If

        If VL_BC_ICMS.HasValue Then
            texto += Format(VL_BC_ICMS, "0.00") & "|"
        Else
            texto += "|"
        End If

        If VL_ICMS.HasValue Then
            texto += Format(VL_ICMS, "0.00") & "|"
        Else
            texto += "|"
        End If

        If VL_BC_ICMS_ST.HasValue Then
            texto += Format(VL_BC_ICMS_ST, "0.00") & "|"
        Else
            texto += "|"
        End If

        If VL_ICMS_ST.HasValue Then
            texto += Format(VL_ICMS_ST, "0.00") & "|"
        Else
            texto += "|"

        End If

        ' These two use the default Double-to-string conversion instead of "0.00", so the
        ' number of decimals depends on the value. For example, 12.5 gives "12,5" under pt-BR.
        texto += VL_PIS & "|"
        texto += VL_COFINS & "|"

        Return texto
    End Function
End Class

Public Class REGISTRO_C601

    '01 CST_PIS: Código de Situação Tributária referente ao PIS – Tabela 4.3.3 
    '02 VL_ITEM: Valor deste item do documento fiscal 
    '03 VL_BC_PIS: Valor do item, para fins da apuração do PIS
    '04 ALIQ_PIS: Alíquota usada para cálculo do PIS na Tabela 4.4.4 – Alíquotas Padronizadas de PIS/PASEP e COFINS
    '05 VL_PIS: Valor do PIS
    '06 COD_CTA:  Código da conta analítica contábil debitada/creditada

    Public Property CST_PIS As String
    Public Property VL_ITEM As Double
    Public Property VL_BC_PIS As Double?
    Public Property ALIQ_PIS As Double
    Public Property VL_PIS() As Double?
    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String
        Dim texto As String = ""

        texto += "|C601|"
        texto += CST_PIS & "|"
        texto += Format(VL_ITEM, "0.00") & "|"
        If VL_BC_PIS.HasValue Then
            texto += Format(VL_BC_PIS, "0.00") & "|"
        Else
            texto += "|"
        End If
        ' The rate always carries two decimals, so 7.6 becomes "7,60" under pt-BR. A rate with
        ' more decimals is rounded to two.
        texto += Format(ALIQ_PIS, "0.00") & "|"

        If VL_PIS.HasValue Then
            texto += Format(VL_PIS, "0.00") & "|"
        Else
            texto += "|"
        End If

        texto += COD_CTA & "|"

        Return texto
    End Function
End Class

''' <summary>
''' Mirrors REGISTRO_C601 for COFINS, with the same field layout and the same handling of empty
''' optional values.
''' </summary>
Public Class REGISTRO_C605

    '01 CST_COFINS: Código de Situação Tributária referente ao COFINS – Tabela 4.3.4
    '02 VL_ITEM: Valor deste item do documento fiscal 
    '03 VL_BC_COFINS: Valor do item, para fins da apuração do COFINS
    '04 ALIQ_COFINS: Alíquota usada para cálculo do COFINS, na Tabela 4.4.4 (Alíquotas Padronizadas de PIS/PASEP e COFINS)
    '05 VL_COFINS: Valor do COFINS
    '06 COD_CTA: Código da conta analítica contábil debitada/creditada

    Public Property CST_COFINS As String
    Public Property VL_ITEM As Double
    Public Property VL_BC_COFINS As Double?
    Public Property ALIQ_COFINS As Double
    Public Property VL_COFINS As Double?
    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String
        Dim texto As String = ""

        texto += "|C605|"
        texto += CST_COFINS & "|"
        texto += Format(VL_ITEM, "0.00") & "|"

        If VL_BC_COFINS.HasValue Then
            texto += Format(VL_BC_COFINS, "0.00") & "|"
        Else
            texto += "|"
        End If

        texto += Format(ALIQ_COFINS, "0.00") & "|"

        If VL_COFINS.HasValue Then
            texto += Format(VL_COFINS, "0.00") & "|"
        Else
            texto += "|"

        End If

        texto += COD_CTA & "|"

        Return texto

    End Function
End Class

Public Class REGISTRO_C609

    '01 NUM_PROC: Número do processo ou ato concessório
    '02 IND_PROC: Indicador de origem do processo, na Tabela 4.3.1

    Public Property NUM_PROC As String
    Public Property IND_PROC As T_IND_PROC

    Public Function RetornaRegistro() As String
        Dim texto As String = ""

        texto += "|C609|"
        texto += NUM_PROC & "|"
        ' Concatenating the enum writes its underlying number, not its member name.
        texto += IND_PROC & "|"

        Return texto

    End Function

End Class
