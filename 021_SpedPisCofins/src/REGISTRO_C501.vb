''' <summary>
''' Formats one C501 line: "|C501|" followed by the fields in declared order, each closed by "|".
''' VL_ITEM always prints with two decimals because it is not nullable. The base, rate and PIS value
''' print as "0.00" when present, so a rate of 1.65 prints 1.65. When absent, each still emits its
''' separator, leaving an empty field that keeps COD_CTA last.
''' </summary>
Public Class REGISTRO_C501

#Region "Declaração das Variáveis"
    Public Property CST_PIS As String
    Public Property VL_ITEM As Double
    Public Property NAT_BC_CRED As String
    Public Property VL_BC_PIS As Nullable(Of Double)
    Public Property ALIQ_PIS As Nullable(Of Double)
    Public Property VL_PIS As Nullable(Of Double)
    Public Property COD_CTA As String
#End Region

#Region "Funções Públicas"
    Public Function RetornaRegistro() As String
        Dim Aux As String = ""

        Aux &= "|C501|"
        Aux &= Me.CST_PIS & "|"
        Aux &= Format(Me.VL_ITEM, "0.00") & "|"
        Aux &= Me.NAT_BC_CRED & "|"

        If Me.VL_BC_PIS.HasValue Then
            Aux &= Format(Me.VL_BC_PIS, "0.00") & "|"
        Else
            Aux &= "|"
        End If
        If Me.ALIQ_PIS.HasValue Then
            Aux &= Format(Me.ALIQ_PIS, "0.00") & "|"
        Else
            Aux &= "|"
        End If

        If Me.VL_PIS.HasValue Then
            Aux &= Format(Me.VL_PIS, "0.00") & "|"
        Else
            Aux &= "|"
        End If

        Aux &= Me.COD_CTA & "|"

        Return Aux
    End Function


#End Region

End Class
