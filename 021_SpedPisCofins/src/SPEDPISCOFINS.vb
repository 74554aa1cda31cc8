#Region "REGISTROS DO SPED PIS/COFINS COMUNS PARA TODOS OS PERFIS"

'REGISTRO 0110: REGIMES DE APURAÇÃO DA CONTRIBUIÇÃO SOCIAL E DE APROPRIAÇÃO DE CRÉDITOS
'OCORRÊNCIA - 1:1
#Region "0110"

''' <summary>
''' The regime of the period. REG_0111 is not written by RetornaRegistro: the caller writes it after
''' this line when the credits are apportioned by gross revenue.
''' </summary>
Public Class REGISTRO_0110

    'CAMPOS PÚBLICOS DO REGISTRO
    Public Property COD_INC_TRIB As T_COD_INC_TRIB
    Public Property IND_APRO_CRED As T_IND_APRO_CRED?
    Public Property COD_TIPO_CONT As T_COD_TIPO_CONT?
    Public Property IND_REG_CUM As T_IND_REG_CUM?

    'REGISTRO FILHO DE 0110
    Public Property REG_0111 As REGISTRO_0111

    'FUNÇÃO RETORNA STRING FORMATADO DO REGISTRO
    Public Function RetornaRegistro() As String

        'REGISTRO
        Dim Saida As String = ""

        Saida += "|0110|"
        Saida += CInt(COD_INC_TRIB) & "|" 'N
        ' The optional indicators write only their delimiter when they have no value.
        If IND_APRO_CRED.HasValue Then Saida += CInt(IND_APRO_CRED) & "|" Else Saida += "|" 'N
        If COD_TIPO_CONT.HasValue Then Saida += CInt(COD_TIPO_CONT) & "|" Else Saida += "|" 'N
        If IND_REG_CUM.HasValue Then Saida += CInt(IND_REG_CUM) & "|" Else Saida += "|" 'N

        'RETORNO
        Return Saida

    End Function

End Class

#End Region


'REGISTRO 0111: RECEITA BRUTA MENSAL BRUTA (PARA REGIME CUMULATIVO E NÃO CUMULATIVO) E DETALHAMENTO DAS FONTES - PESSOA JURÍDICA EM GERAL
'OCORRÊNCIA - 0:N
#Region "0111"

''' <summary>
''' Monthly gross revenue split by regime. Each amount is optional, and an empty field is
''' written when it has no value.
''' </summary>
Public Class REGISTRO_0111

    'CAMPOS PÚBLICOS DO REGISTRO
    Public Property REC_BRU_NCUM_TRIB As Double?
    Public Property REC_BRU_NCUM_NT_MI As Double?
    Public Property REC_BRU_NCUM_EXP As Double?
    Public Property REC_BRU_CUM As Double?
    Public Property REC_BRU_TOTAL As Double?

    'FUNÇÃO RETORNA STRING FORMATADO DO REGISTRO
    Public Function RetornaRegistro() As String

        'REGISTRO
        Dim Saida As String = ""

        ' Every line starts with "|" and the record code, and each field ends with "|". Fields
        ' are found by position, so the order of these lines is the layout.
        Saida += "|0111|"
        ' Format uses the current culture, so the decimal separator follows the thread culture
        ' (a comma under pt-BR, e.g. 1234.5 becomes "1234,50"). A missing value still writes
        ' its delimiter, so the later fields keep their positions.
        If REC_BRU_NCUM_TRIB.HasValue Then Saida += Format(REC_BRU_NCUM_TRIB, "0.00") & "|" Else Saida += "|" 'N
        If REC_BRU_NCUM_NT_MI.HasValue Then Saida += Format(REC_BRU_NCUM_NT_MI, "0.00") & "|" Else Saida += "|" 'N
        If REC_BRU_NCUM_EXP.HasValue Then Saida += Format(REC_BRU_NCUM_EXP, "0.00") & "|" Else Saida += "|" 'N
        If REC_BRU_CUM.HasValue Then Saida += Format(REC_BRU_CUM, "0.00") & "|" Else Saida += "|" 'N
        If REC_BRU_TOTAL.HasValue Then Saida += Format(REC_BRU_TOTAL, "0.00") & "|" Else Saida += "|" 'N

        'RETORNO
        Return Saida

    End Function

End Class

#End Region


'REGISTRO 0140: TABELA DE CADASTRO DE ESTABELECIMENTO
'OCORRÊNCIA - 1:N
#Region "0140"

''' <summary>
''' RetornaRegistro writes only this record's own line. The child lists are not output here, so
''' the caller must write each child line after this one.
''' </summary>
Public Class REGISTRO_0140

    'CAMPOS PÚBLICOS DO REGISTRO
    Public Property COD_EST As String
    Public Property NOME As String
    Public Property CNPJ As String
    Public Property UF As String
    Public Property IE As String
    Public Property COD_MUN As Long
    Public Property IM As String
    Public Property SUFRAMA As String

    'REGISTROS FILHOS DE 0140
    Public Property REG_0150 As List(Of REGISTRO_0150) = New List(Of REGISTRO_0150)
    Public Property REG_0190 As List(Of REGISTRO_0190) = New List(Of REGISTRO_0190)
    Public Property REG_0200 As List(Of REGISTRO_0200) = New List(Of REGISTRO_0200)
    Public Property REG_0400 As List(Of REGISTRO_0400) = New List(Of REGISTRO_0400)
    Public Property REG_0450 As List(Of REGISTRO_0450) = New List(Of REGISTRO_0450)

    'INICIAR LISTAS DO REGISTROS FILHOS
    Public Sub New()

    End Sub

    'FUNÇÃO RETORNA STRING FORMATADO DO REGISTRO
    Public Function RetornaRegistro() As String

        'REGISTRO
        Dim Saida As String = ""

        Saida += "|0140|"
        Saida += COD_EST & "|"
        ' Text fields are written as given. A "|" inside a value would split it into two
        ' fields, and Nothing gives an empty field.
        Saida += NOME & "|"
        ' Pads with zeros to 14 characters, e.g. "123" becomes "00000000000123". A longer
        ' value is kept as is, and Nothing throws here.
        Saida += CNPJ.PadLeft(14, "0") & "|"
        Saida += UF & "|"
        Saida += IE & "|"
        ' The municipality code is written with 7 digits, e.g. 1234 becomes "0001234".
        Saida += COD_MUN.ToString.PadLeft(7, "0") & "|"
        Saida += IM & "|"
        Saida += SUFRAMA & "|"

        'RETORNAR REGISTROS COMPLETO
        Return Saida

    End Function

End Class


#End Region


'REGISTRO 0145: REGIMES DE APURAÇÃO DA CONTRIBUIÇÃO PREVIDENCIÁRIA SOBRE A RECEITA BRUTA (3.587)
'OCORRÊNCIA - 0:N
#Region "0145"



#End Region


'REGISTRO 0150: TABELA CADASTRO PARTICIPANTE (CÓDIGO PARTICIPTE Pi901 = 3 ou 4)
'OCORRÊNCIA - 0:N
#Region "0150"



#End Region


'REGISTRO 0190: IDENTIFICAÇÃO DAS UNIDADES DE MEDIDA
'OCORRÊNCIA - 0:N
#Region "0190"

Public Class REGISTRO_0190

    'CAMPOS PÚBLICOS DO REGISTRO
    Public Property UNID As String
    Public Property DESCR As String

    'FUNÇÃO RETORNA STRING FORMATADO DO REGISTRO
    Public Function RetornaRegistro() As String

        'REGISTRO
        Dim Saida As String = ""

        Saida += "|0190|"
        Saida += UNID & "|"
        Saida += DESCR & "|"

        'RETORNO
        Return Saida

    End Function

End Class

#End Region


'REGISTRO 0200: TABELA DE IDENTIFICAÇÃO DO ITEM (PRODUTOS E SERVIÇOS)
'OCORRÊNCIA - 0:N
#Region "0200"

''' <summary>
''' Only the 0200 line is produced here. The 0205, 0206 and 0208 children must be written by the
''' caller, each following its parent item.
''' </summary>
Public Class REGISTRO_0200

    'CAMPOS PÚBLICOS
    Public Property COD_ITEM As String
    Public Property DESCR_ITEM As String
    Public Property COD_BARRA As String
    Public Property COD_ANT_ITEM As String
    Public Property UNID_INV As String
    Public Property TIPO_ITEM As T_TIPO_ITEM
    Public Property COD_NCM As String
    Public Property EX_IPI As String
    Public Property COD_GEN As String
    Public Property COD_LST As Integer?
    Public Property ALIQ_ICMS As Double?

    'REGISTROS FILHOS
    Public Property REG_0205 As List(Of REGISTRO_0205) = New List(Of REGISTRO_0205)
    Public Property REG_0206 As List(Of REGISTRO_0206) = New List(Of REGISTRO_0206)
    Public Property REG_0208 As List(Of REGISTRO_0208) = New List(Of REGISTRO_0208)

    'INICIAR LISTAS DOS REGISTROS FILHOS DE 0200
    Public Sub New()

    End Sub

    'FUNÇÃO PARA RETORNAR REGISTRO FORMATADO
    Public Function RetornaRegistro() As String

        'RESGISTRO
        Dim Saida As String = ""

        Saida += "|0200|"
        Saida += COD_ITEM & "|" 'C
        Saida += DESCR_ITEM & "|" 'C
        Saida += COD_BARRA & "|" 'C
        Saida += COD_ANT_ITEM & "|" 'C
        Saida += UNID_INV & "|" 'C
        ' The enum is written as two digits, e.g. 7 becomes "07". CByte throws if the enum
        ' value is above 255.
        Saida += Format(CByte(TIPO_ITEM), "00") & "|" '2 - CNUM   
        ' Cuts the code to its first 8 characters. Nothing throws here.
        Saida += Left(COD_NCM.ToString(), 8) & "|" 'C
        Saida += EX_IPI & "|" 'C
        ' Trim(Nothing) returns an empty string, so a null or blank code gives an empty field.
        If Trim(COD_GEN) <> "" Then Saida += COD_GEN & "|" Else Saida += "|" 'C
        ' Zero is treated like no value and gives an empty field. Otherwise the code is padded
        ' to two digits, e.g. 5 becomes "05".
        If COD_LST.HasValue And Val(COD_LST) <> 0 Then Saida += COD_LST.ToString.PadLeft(2, "0") & "|" Else Saida += "|" 'C
        If ALIQ_ICMS.HasValue Then Saida += Format(ALIQ_ICMS, "0.00") & "|" Else Saida += "|" 'N

        'RETORNO
        Return Saida

    End Function

End Class

#End Region


'REGISTRO 0205: ALTERAÇÃO DO ITEM
'OCORRÊNCIA - 0:N
#Region "0205"

Public Class REGISTRO_0205

    'CAMPOS PUBLICOS DO REGISTRO
    Public Property DESCR_ANT_ITEM As String
    Public Property DT_INI As Date
    Public Property DT_FIM As Date
    Public Property COD_ANT_ITEM As String

    'RETORNA STRING DO REGISTRO
    Public Function RetornaRegistro() As String

        'REGISTRO
        Dim Saida As String = ""

        Saida += "|0205|"
        Saida += DESCR_ANT_ITEM & "|"
        ' Dates are written as day, month and four-digit year with no separators.
        Saida += Format(DT_INI, "ddMMyyyy") & "|"
        Saida += Format(DT_FIM, "ddMMyyyy") & "|"
        Saida += COD_ANT_ITEM & "|"

        'RETORNA REGISTRO
        Return Saida

    End Function

End Class

#End Region


'REGISTRO 0206: CÓDIGO DE COMBUSTÍVEL RELATIVO À ATIVIDADE DE DISTRIBUIDOR
'OCORRÊNCIA - 0:1
#Region "0206"

Public Class REGISTRO_0206
    Public Property COD_COMB As String

    ''' <summary>
    ''' Produces a single two-field line. Nothing becomes an empty code field.
    ''' </summary>
    Public Function RetornaRegistro() As String
        'REGISTRO
        Dim Saida As String = ""

        Saida += "|0206|"
        Saida += COD_COMB & "|"

        'RETORNO
        Return Saida

    End Function

End Class

#End Region


'REGISTRO 0208: TABELA DE CODIFICAÇÃO DE PRODUTO CONFORME A TABELA PUBLICADA PELA ANP
'OCORRÊNCIA - 0:N
#Region "0208"

Public Class REGISTRO_0208

    'Propriedades
    Public Property COD_TAB As T_COD_TAB
    Public Property COD_GRU As String
    Public Property MARCA_COM As String

    'Funçãõ para retorno registro
    Public Function RetornaRegistro() As String
        Dim Saida As String = ""

        Saida += "|0208|"
        Saida += COD_TAB.ToString.PadLeft(2, "0") & "|"
        Saida += COD_GRU & "|"
        Saida += MARCA_COM & "|"

        'Retorno
        Return Saida

    End Function

End Class

#End Region


'REGISTRO 0400: TABELA DE NATUREZA DA OPERAÇÃO/ PRESTAÇÃO
'OCORRÊNCIA - 1:N
#Region "0400"

Public Class REGISTRO_0400

    'Propriedades do registro
    Public Property COD_NAT As String
    Public Property DESCR_NAT As String

    'FUNÇÃO PRA RETORNAR REGISTRO
    Public Function RetornaRegistro() As String

        Dim Saida As String = ""
        Saida += "|0400|"
        Saida += COD_NAT & "|"
        Saida += DESCR_NAT & "|"

        Return Saida

    End Function

End Class


#End Region


#End Region 'REGISTROS DO SPED PIS/COFINS COMUNS PARA TODOS OS PERFIS

#Region "REGISTROS DO SPED PIS/COFINS COMUNS PARA O PERFIL A"

'REGISTRO 0450: TABELA DE INFORMAÇÃO COMPLEMENTAR DO DOCUMENTO FISCAL
'OCORRÊNCIA - 0:N
#Region "0450"

Public Class REGISTRO_0450

    'PROPRIEDADES
    Public Property COD_INF As String
    Public Property TXT As String

    'FUNÇÃO RETORNAR REGISTRO
    Public Function RetornaRegistro() As String
        Dim Saida As String = ""

        Saida += "|0450|"
        Saida += COD_INF & "|"
        ' Free text goes out unchanged, so it must not contain "|" or a line break.
        Saida += TXT & "|"

        'RETORNO
        Return Saida

    End Function

End Class

#End Region


'REGISTRO 0500: PLANO DE CONTAS CONTÁBEIS
'OCORRÊNCIA - 0:N
#Region "0500"

Public Class REGISTRO_0500

    'CAMPOS PÚBLICOS
    Public Property DT_ALT As Date
    Public Property COD_NAT_CC As T_COD_NAT_CC
    Public Property IND_CTA As T_IND_CTA
    Public Property NIVEL As String
    Public Property COD_CTA As String
    Public Property NOME_CTA As String
    Public Property COD_CTA_REF As String
    Public Property CNPJ_EST As String

    'RETORNA REGISTRO
    Public Function RetornaRegistro() As String

        'REGISTRO FORATDO
        Dim Saida As String = ""

        Saida += "|0500|"
        Saida += Format(DT_ALT, "ddMMyyyy") & "|"
        ' Writes the enum's numeric value with two digits, e.g. 1 becomes "01".
        Saida += Format(Int(CInt(COD_NAT_CC)), "00") & "|"
        ' Any value other than tiSintetica is written as "A".
        If IND_CTA = T_IND_CTA.tiSintetica Then
            Saida += "S|"
        Else
            Saida += "A|"
        End If
        Saida += NIVEL & "|"
        Saida += COD_CTA & "|"
        Saida += NOME_CTA & "|"
        Saida += COD_CTA_REF & "|"
        Saida += CNPJ_EST & "|"

        'RETORNO DO REGISTRO
        Return Saida

    End Function

End Class


#End Region


'REGISTRO 0600: CENTRO DE CUSTOS
'OCORRÊNCIA - 0:N
#Region "0600"

Public Class REGISTRO_0600

    'PROPRIEDADES PÚBLICAS
    Public Property DT_ALT As Date
    Public Property COD_CCUS As String
    Public Property CCUS As String

    'STRING PARA RETORNAR REGISTRO
    Public Function RetornaRegistro() As String

        'REGISTRO FORMATADO
        Dim Saida As String = ""

        Saida += "|0600|"
        Saida += Format(DT_ALT, "ddMMyyyy") & "|"
        Saida += COD_CCUS & "|"
        Saida += CCUS & "|"

        'RETORNO DO REGISTRO
        Return Saida

    End Function

End Class

#End Region


#End Region
