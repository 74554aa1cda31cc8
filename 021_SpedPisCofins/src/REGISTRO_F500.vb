''' <summary>
''' Produces one F500 line. The entries held in REG_F509 are not part of the returned text.
''' </summary>
Public Class REGISTRO_F500
    ''' <summary>
    '''   VL_REC_CAIXA (REG 16.1)
    ''' </summary>
    Public Property VL_REC_CAIXA As Double
    ''' <summary>
    '''   CST_PIS - Código de Situação Tributária 
    '''  (REG 16.2)
    ''' </summary>
    Public Property CST_PIS As T_COD_SIT_PIS
    ''' <summary>
    '''   VALOR_DESCONTOS_PIS - Valor referente ao 
    '''   crédito relativo a aquisições de Bens/Serviços no mercado interno estornado para fins de 
    '''   apuração das contribuições sociais, de acordo com os procedimentos adotados. (Em R$- Reais) 
    '''  (REG 16.3)
    ''' </summary>
    Public Property VL_DESC_PIS As Double
    ''' <summary>
    '''   VALOR_BC_PIS - Valor da base de cálculo do crédito da Não Cumulatividade de PIS/Pasep. (Em 
    '''   R$- Reais) 
    '''  (REG 16.4)
    ''' </summary>
    Public Property VL_BC_PIS As Double
    ''' <summary>
    '''   ALIQ_PIS - Alíquota de PIS/Pasep (percentual) 
    '''  (REG 16.5)
    ''' </summary>
    Public Property ALIQ_PIS As Double?
    ''' <summary>
    '''   VALOR_CRED_PIS - Valor do Crédito apurado 
    '''   por aquisição de Bens/Serviços no mercado interno de acordo com a Legislação do PIS. (Em R$-   Reais) 
    '''  (REG 16.6)
    ''' </summary>
    Public Property VL_PIS As Double


    ''' <summary>
    '''   CST_COFINS - Código de Situação   Tributária 
    '''   (NCar - 032)
    '''  (REG 16.7)
    ''' </summary>
    Public Property CST_COFINS As T_COD_SIT_COFINS
    ''' <summary>
    '''   VALOR_DESCONTOS_COFINS 
    '''  (REG 16.8)
    ''' </summary>
    Public Property VL_DESC_COFINS As Double
    ''' <summary>
    '''   VALOR_BC_COFINS 
    '''  (REG 16.9)
    ''' </summary>
    Public Property VL_BC_COFINS As Double
    ''' <summary>
    '''   ALIQ_COFINS 
    '''  (REG 16.10)
    ''' </summary>
    Public Property ALIQ_COFINS As Double?
    ''' <summary>
    '''   VALOR_CRED_COFINS 
    '''  (REG 16.11)
    ''' </summary>
    Public Property VL_COFINS As Double


    ''' <summary>
    '''   COD_MOD – Código do modelo do documeto fiscal, conforme Tabela 4.1.3 (REG 16.12)
    ''' </summary>
    Public Property COD_MOD As T_COD_MOD
    ''' <summary>
    '''   CFOP – Código Fiscal de Operações e Prestações.(REG 16.13)
    ''' </summary>
    Public Property CFOP As String
    ''' <summary>
    '''   COD_CTA – Código Plano de Contas (REG 16.14)
    ''' </summary>
    Public Property COD_CTA As String
    ''' <summary>
    '''   INFO_COMPL - Informação Complementar (REG 16.15)
    ''' </summary>
    Public Property INFO_COMPL As String


   ''' <summary>
   ''' The list starts empty, so entries can be added without a null check. RetornaRegistro never
   ''' reads it.
   ''' </summary>
   Public Property REG_F509 As New List(Of REGISTRO_F509)


   Public Function RetornaRegistro() As String
      Dim Linha As String = ""
      Linha &= "|F500|"
      ' Amounts are rounded to two decimals and use the current culture's decimal separator.
      Linha &= Format(VL_REC_CAIXA, "0.00") & "|"
      Linha &= CST_PIS.ToString.PadLeft(2, "0"c) & "|"
      Linha &= Format(VL_DESC_PIS, "0.00") & "|"
      Linha &= Format(VL_BC_PIS, "0.00") & "|"

      If ALIQ_PIS.HasValue Then
         Linha &= Format(ALIQ_PIS, "0.00") & "|"
      Else
         Linha &= "|"
      End If

      Linha &= Format(VL_PIS, "0.00") & "|"
      Linha &= CST_COFINS.ToString.PadLeft(2, "0"c) & "|"
      Linha &= Format(VL_DESC_COFINS, "0.00") & "|"
      Linha &= Format(VL_BC_COFINS, "0.00") & "|"

      If ALIQ_COFINS.HasValue Then
         Linha &= Format(ALIQ_COFINS, "0.00") & "|"
      Else
         Linha &= "|"
      End If

      Linha &= Format(VL_COFINS, "0.00") & "|"

      ' These four models have alphanumeric codes that the default branch cannot produce from the
      ' enum, so they are written as literals.
      Select Case COD_MOD

         Case T_COD_MOD.tiTabelaMODII
            Linha &= "1B|"
         Case T_COD_MOD.tiTabelaMODIII
            Linha &= "2D|"
         Case T_COD_MOD.tiTabelaMODIV
            Linha &= "2E|"
         Case T_COD_MOD.tiTabelaMODIX
            Linha &= "8B|"
         Case Else
            ' All other models use the enum text, left-padded with zeros to two characters. Longer
            ' text is written without shortening.
            Linha &= COD_MOD.ToString.PadLeft(2, "0"c) & "|"

      End Select
      ' A string left as Nothing becomes an empty field. A value containing "|" would split into
      ' extra fields and shift the layout.
      Linha &= CFOP & "|"
      Linha &= COD_CTA & "|"
      Linha &= INFO_COMPL & "|"
      Return Linha
   End Function
End Class
