''' <summary>
''' Models one F100 operation with its PIS and COFINS amounts and renders it as a single
''' pipe-delimited line with fields in a fixed order. Every field is followed by a pipe, so the line
''' starts and ends with "|". A missing nullable amount still writes its pipe, which keeps later
''' fields in position. Child F111 records are kept in REG_F111, and RetornaRegistro does not write
''' them.
''' </summary>
Public Class REGISTRO_F100
   Public Property IND_OPER As T_IND_OPER
   Public Property COD_PART As String
   Public Property COD_ITEM As String
   Public Property DT_OPER As String
   Public Property VL_OPER As Nullable(Of Double)
   Public Property CST_PIS As T_COD_SIT_PIS
   Public Property VL_BC_PIS As Nullable(Of Double)
   Public Property ALIQ_PIS As Nullable(Of Double)
   Public Property VL_PIS As Nullable(Of Double)
   Public Property CST_COFINS As T_COD_SIT_COFINS
   Public Property VL_BC_COFINS As Nullable(Of Double)
   Public Property ALIQ_COFINS As Nullable(Of Double)
   Public Property VL_COFINS As Nullable(Of Double)
   Public Property NAT_BC_CRED As T_NAT_BC_CRED
   Public Property IND_ORIG_CRED As T_IND_ORIG_CRED
   Public Property COD_CTA As String
   Public Property COD_CCUS As String
   Public Property DESC_DOC_OPER As String

   Public Property REG_F111 As List(Of REGISTRO_F111) = New List(Of REGISTRO_F111)

   Public Function RetornaRegistro() As String

      Dim RET As String = ""

      RET = RET & "|" & "F100" & "|"

      ' Enum fields such as this one are written as their numeric value via CInt.
      RET = RET & CInt(IND_OPER) & "|"
      RET = RET & COD_PART & "|"
      RET = RET & COD_ITEM & "|"
      RET = RET & Format(DT_OPER, "ddMMyyyy") & "|"
      ' Amounts are printed with two decimals using the current culture's separator, e.g. 1234.5
      ' gives "1234.50"; Nothing writes an empty field.
      If VL_OPER IsNot Nothing Then
         RET = RET & Format(VL_OPER, "0.00") & "|"
      Else
         RET = RET & "" & "|"
      End If
      ' CST codes use the enum's text, padded on the left with zeros to at least two characters,
      ' e.g. "1" becomes "01"; longer text is kept whole.
      RET = RET & CST_PIS.ToString.PadLeft(2, "0"c) & "|"
      If VL_BC_PIS IsNot Nothing Then
         RET = RET & Format(VL_BC_PIS, "0.00") & "|"
      Else
         RET = RET & "" & "|"
      End If
      If ALIQ_PIS IsNot Nothing Then
         RET = RET & Format(ALIQ_PIS, "0.00") & "|"
      Else
         RET = RET & "" & "|"
      End If
      If VL_PIS IsNot Nothing Then
         RET = RET & Format(VL_PIS, "0.00") & "|"
      Else
         RET = RET & "" & "|"
      End If
      RET = RET & CST_COFINS.ToString.PadLeft(2, "0"c) & "|"
      If VL_BC_COFINS IsNot Nothing Then
         RET = RET & Format(VL_BC_COFINS, "0.00") & "|"
      Else
         RET = RET & "" & "|"
      End If
      If ALIQ_COFINS IsNot Nothing Then
         RET = RET & Format(ALIQ_COFINS, "0.00") & "|"
      Else
         RET = RET & "" & "|"
      End If
      If VL_COFINS IsNot Nothing Then
         RET = RET & Format(VL_COFINS, "0.00") & "|"
      Else
         RET = RET & "" & "|"
      End If
      ' Uses the same two-character zero padding as the CST fields.
      RET = RET & NAT_BC_CRED.ToString.PadLeft(2, "0"c) & "|"
      RET = RET & CInt(IND_ORIG_CRED) & "|"
      RET = RET & COD_CTA & "|"
      RET = RET & COD_CCUS & "|"
      RET = RET & DESC_DOC_OPER & "|"

      Return RET
   End Function
End Class
