''' <summary>
''' Holds the values of one F205 record and serializes them through RetornaRegistro into one
''' pipe-delimited line starting with "|F205|". Fields are written in a fixed order: five cost
''' amounts, then a PIS block (CST, rate, four credit amounts), then the same block for COFINS.
''' </summary>
Public Class REGISTRO_F205
    ''' <summary>
    '''  (REG 13.1)
    ''' </summary>
    Public Property VL_CUS_INC_ACUM_ANT As Double
    ''' <summary>
    '''  (REG 13.2)
    ''' </summary>
    Public Property VL_CUS_INC_PER_ESC As Double
    ''' <summary>
    '''  (REG 13.3)
    ''' </summary>
    Public Property VL_CUS_INC_ACUM As Double
    ''' <summary>
    '''  (REG 13.4)
    ''' </summary>
    Public Property VL_EXC_BC_CUS_INC_ACUM As Double
    ''' <summary>
    '''  (REG 13.5)
    ''' </summary>
    Public Property VL_BC_CUS_INC As Double
    ''' <summary>
    '''  (REG 13.6)
    ''' </summary>
    Public Property CST_PIS As T_COD_SIT_PIS
    ''' <summary>
    '''  (REG 13.7)
    ''' </summary>
    Public Property ALIQ_PIS As Double?
    ''' <summary>
    '''  (REG 13.9)
    ''' </summary>
    Public Property VL_CRED_PIS_ACUM As Double
    ''' <summary>
    '''  (REG 13.10)
    ''' </summary>
    Public Property VL_CRED_PIS_DESC_ANT As Double
    ''' <summary>
    '''  (REG 13.11)
    ''' </summary>
    Public Property VL_CRED_PIS_DESC As Double
    ''' <summary>
    '''  (REG 13.13)
    ''' </summary>
    Public Property VL_CRED_PIS_DESC_FUT As Double
    ''' <summary>
    '''  (REG 13.14)
    ''' </summary>
    Public Property CST_COFINS As T_COD_SIT_COFINS
    ''' <summary>
    '''  (REG 13.15)
    ''' </summary>
    Public Property ALIQ_COFINS As Double?
    ''' <summary>
    '''  (REG 13.17)
    ''' </summary>
    Public Property VL_CRED_COFINS_ACUM As Double
    ''' <summary>
    '''  (REG 13.18)
    ''' </summary>
    Public Property VL_CRED_COFINS_DESC_ANT As Double
    ''' <summary>
    '''  (REG 13.19)
    ''' </summary>
    Public Property VL_CRED_COFINS_DESC As Double
    ''' <summary>
    '''  (REG 13.21)
    ''' </summary>
    Public Property VL_CRED_COFINS_DESC_FUT As Double

   ''' <summary>
   ''' Each appended field carries its own trailing "|", so the returned line ends with "|" and
   ''' field positions depend only on the append order.
   ''' </summary>
   Public Function RetornaRegistro() As String
      Dim Linha As String = ""
      Linha &= "|F205|"
      ' Format with "0.00" rounds to two decimals without group separators, so 1234.5 becomes
      ' "1234.50"; the decimal mark follows the current culture.
      Linha &= Format(VL_CUS_INC_ACUM_ANT, "0.00") & "|"
      Linha &= Format(VL_CUS_INC_PER_ESC, "0.00") & "|"
      Linha &= Format(VL_CUS_INC_ACUM, "0.00") & "|"
      Linha &= Format(VL_EXC_BC_CUS_INC_ACUM, "0.00") & "|"
      Linha &= Format(VL_BC_CUS_INC, "0.00") & "|"
      ' The CST text is left-padded with zeros to at least two characters, so text "1" is written
      ' as "01".
      Linha &= CST_PIS.ToString.PadLeft(2, "0"c) & "|"
      ' When the rate is absent, only the delimiter is written, leaving an empty field so the
      ' credit amounts after it keep their positions.
      If ALIQ_PIS.HasValue Then
         Linha &= Format(ALIQ_PIS, "0.00") & "|"
      Else
         Linha &= "|"
      End If
      Linha &= Format(VL_CRED_PIS_ACUM, "0.00") & "|"
      Linha &= Format(VL_CRED_PIS_DESC_ANT, "0.00") & "|"
      Linha &= Format(VL_CRED_PIS_DESC, "0.00") & "|"
      Linha &= Format(VL_CRED_PIS_DESC_FUT, "0.00") & "|"
      Linha &= CST_COFINS.ToString.PadLeft(2, "0"c) & "|"
      If ALIQ_COFINS.HasValue Then
         Linha &= Format(ALIQ_COFINS, "0.00") & "|"
      Else
         Linha &= "|"
      End If
      Linha &= Format(VL_CRED_COFINS_ACUM, "0.00") & "|"
      Linha &= Format(VL_CRED_COFINS_DESC_ANT, "0.00") & "|"
      Linha &= Format(VL_CRED_COFINS_DESC, "0.00") & "|"
      Linha &= Format(VL_CRED_COFINS_DESC_FUT, "0.00") & "|"
      Return Linha
   End Function
End Class
