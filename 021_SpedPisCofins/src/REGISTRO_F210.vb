''' <summary>
''' Produces one F210 line with ten values after the register code. Fields 14.7 and 14.11 have no
''' property and are not written.
''' </summary>
Public Class REGISTRO_F210
    ''' <summary>
    '''   CUSTO_ORCADO - Custo orçado (R$) (REG 14.1)
    ''' </summary>
    Public Property VL_CUS_ORC As Double
    ''' <summary>
    '''   EXCLUSÃO_BASE_CREDITO_PRESUMIDO - Valor das 
    '''   exclusões do custo orçado para fins de apuração do crédito presumido, conforme estabelecido
    '''   no Decreto nº 8.426/2015. (Valor a ser informado utilizando-se sinal de menos “-”) 
    '''  (REG 14.2)
    ''' </summary>
    Public Property VL_EXC As Double
    ''' <summary>
    '''   CUSTO_ORCADO_REAJUSTADO - Custo orçado reajustado (R$) 
    '''  (REG 14.3)
    ''' </summary>
    Public Property VL_CUS_ORC_AJU As Double
    ''' <summary>
    '''   BASE_CALCULO_CREDITO - Base de cálculo do crédito presumido 
    '''  (REG 14.4)
    ''' </summary>
    Public Property VL_BC_CRED As Double
    ''' <summary>
    '''   CST_PIS - Código de Situação Tributária (PIS) 
    '''  (REG 14.5)
    ''' </summary>
    Public Property CST_PIS As T_COD_SIT_PIS
    ''' <summary>
    '''   ALIQ_PIS - Alíquota do PIS/PASEP (em percentual) 
    '''  (REG 14.6)
    ''' </summary>
    Public Property ALIQ_PIS As Double?
    ''' <summary>
    '''   VALOR_CRED_PIS_UTILIZADO - Valor de 
    '''   crédito presumido utilizado/utilizável (PIS/PASEP) 
    '''  (REG 14.8)
    ''' </summary>
    Public Property VL_CRED_PIS_UTIL As Double


    ''' <summary>
    '''   CST_COFINS - Código de Situação   Tributária 
    '''   (COFINS) 
    '''  (REG 14.9)
    ''' </summary>
    Public Property CST_COFINS As T_COD_SIT_COFINS
    ''' <summary>
    '''   ALIQ_COFINS - Alíquota de COFINS (em   percentual) 
    '''  (REG 14.10)
    ''' </summary>
    Public Property ALIQ_COFINS As Double?
    ''' <summary>
    '''   VALOR_CRED_COFINS_UTILIZADO - Valor de 
    '''   crédito presumido utilizado/utilizável (COFINS) 
    '''  (REG 14.12)
    ''' </summary>
    Public Property VL_CRED_COFINS_UTIL As Double


   ''' <summary>
   ''' The order of these lines is the field layout. Moving one line shifts every later field.
   ''' </summary>
   Public Function RetornaRegistro() As String
      Dim Linha As String = ""
      Linha &= "|F210|"
      Linha &= Format(VL_CUS_ORC, "0.00") & "|"
      ' The summary asks for this value as negative, and Format keeps the sign. For example,
      ' -150.5 is written as "-150.50", with the decimal separator taken from the culture.
      Linha &= Format(VL_EXC, "0.00") & "|"
      Linha &= Format(VL_CUS_ORC_AJU, "0.00") & "|"
      Linha &= Format(VL_BC_CRED, "0.00") & "|"
      Linha &= CST_PIS.ToString.PadLeft(2, "0"c) & "|"

      ' With no rate, the field is left empty rather than zero, and the field count stays the
      ' same.
      If ALIQ_PIS.HasValue Then
         Linha &= Format(ALIQ_PIS, "0.00") & "|"
      Else
         Linha &= "|"
      End If

      Linha &= Format(VL_CRED_PIS_UTIL, "0.00") & "|"
      Linha &= CST_COFINS.ToString.PadLeft(2, "0"c) & "|"

      If ALIQ_COFINS.HasValue Then
         Linha &= Format(ALIQ_COFINS, "0.00") & "|"
      Else
         Linha &= "|"
      End If

      Linha &= Format(VL_CRED_COFINS_UTIL, "0.00") & "|"
      Return Linha
   End Function
End Class
