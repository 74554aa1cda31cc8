''' <summary>
''' Produces one C505 line with the same layout as C501: "|C505|", then CST_COFINS, VL_ITEM,
''' NAT_BC_CRED, base, rate, COFINS value and COD_CTA, each ending in "|". Nullable amounts that
''' have no value still write their separator, so positions hold. Present amounts use "0.00", so a
''' base of 100 prints as 100.00 and a rate of 7.6 as 7.60.
''' </summary>
Public Class REGISTRO_C505

#Region "Declaração das Variáveis"
    Public Property CST_COFINS As String
    Public Property VL_ITEM As Double
    Public Property NAT_BC_CRED As String
    Public Property VL_BC_COFINS As Nullable(Of Double)
    Public Property ALIQ_COFINS As Nullable(Of Double)
    Public Property VL_COFINS As Nullable(Of Double)
    Public Property COD_CTA As String

#End Region

#Region "Funções Públicas"

    Public Function RetornaRegistro() As String
        Dim Aux As String = ""

        Aux &= "|C505|"
        Aux &= Me.CST_COFINS & "|"
        Aux &= Format(Me.VL_ITEM, "0.00") & "|"
        Aux &= Me.NAT_BC_CRED & "|"
        If Me.VL_BC_COFINS.HasValue Then
            Aux &= Format(Me.VL_BC_COFINS, "0.00") & "|"
        Else
            Aux &= "|"
        End If
        If Me.ALIQ_COFINS.HasValue Then
            Aux &= Format(Me.ALIQ_COFINS, "0.00") & "|"
        Else
            Aux &= "|"
        End If
        If Me.VL_COFINS.HasValue Then
            Aux &= Format(Me.VL_COFINS, "0.00") & "|"
        Else
            Aux &= "|"
        End If
        Aux &= Me.COD_CTA & "|"

        Return Aux
    End Function
#End Region
End Class
