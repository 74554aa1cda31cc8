''' <summary>
''' Holds data only: DVenc is nullable and stays Nothing until set, while the other fields start
''' empty, zero or False.
''' </summary>
Public Class PARCELA
#Region "Propriedades"
    Public Property ID As Integer = 0 : Public Property Doc As String = ""
    Public Property DVenc As Date? = Nothing : Public Property Valor As Double = 0 : Public Property Origem As String = ""
    Public Property Desab As Boolean = False

#End Region
End Class
