Public Class REGISTRO_F509
    ''' <summary>
    '''   NUM_PROC - Identificação do processo judicial (REG 17.1)
    ''' </summary>
    Public Property NUM_PROC As String
    ''' <summary>
    '''   IND_PROC - Indicador da origem do processo
    '''  (REG 17.2)
    ''' </summary>
    Public Property IND_PROC As T_IND_PROC

   Public Function RetornaRegistro() As String
      Dim Linha As String = ""
      Linha &= "|F509|"
      Linha &= NUM_PROC & "|"
      ' Unlike F211, ToString gives the member name, or the number for an undefined value, padded
      ' to two characters.
      Linha &= IND_PROC.ToString.PadLeft(2, "0"c) & "|"
      Return Linha
   End Function
End Class
