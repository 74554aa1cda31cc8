''' <summary>
''' Holds a C490 header together with its C491, C495 and C499 child lists. RetornaRegistro writes
''' only the date range and COD_MOD, not the children.
''' </summary>
Public Class REGISTRO_C490
    Public Property DT_DOC_INI As Date

    Public Property DT_DOC_FIN As Date

    Public Property COD_MOD As String

    ''' <summary>
    ''' The lists start empty, so callers can add children without checking for null.
    ''' </summary>
    Public Sub New()
        Me.REG_C491 = New List(Of REGISTRO_C491)
        Me.REG_C495 = New List(Of REGISTRO_C495)
        Me.REG_C499 = New List(Of REGISTRO_C499)
    End Sub

    Public Property REG_C491 As List(Of REGISTRO_C491)
    Public Property REG_C495 As List(Of REGISTRO_C495)
    Public Property REG_C499 As List(Of REGISTRO_C499)

    Public Function RetornaRegistro() As String
        Dim reg As String = ""

        reg &= "|C490|"
        reg &= Format(DT_DOC_INI, "ddMMyyy") & "|"
        reg &= Format(DT_DOC_FIN, "ddMMyyy") & "|"
        reg &= COD_MOD & "|"

        Return reg
    End Function
End Class
