Public Class REGISTRO_F211
    ''' <summary>
    '''   NUM_PROC - Identificação do processo judicial (REG 15.1)
    ''' </summary>
    Public Property NUM_PROC As String
    ''' <summary>
    '''   IND_PROC - Indicador da origem do processo
    '''  (REG 15.2)
    ''' </summary>
    Public Property IND_PROC As T_IND_PROC
   Public Function RetornaRegistro() As String
      Dim Linha As String = ""
      Linha &= "|F211|"
      Linha &= NUM_PROC & "|"
      ' The & operator turns the enum into its underlying number, not its name, and adds no zero
      ' padding.
      Linha &= IND_PROC & "|"
      Return Linha
   End Function
End Class
