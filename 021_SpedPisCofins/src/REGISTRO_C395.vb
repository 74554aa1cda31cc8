''' <summary>
''' Holds a C395 document header with its C396 item lines and renders only the header as one
''' pipe-delimited line. The date is written as day, month and year digits, and the value with two
''' decimals.
''' </summary>
Public Class REGISTRO_C395
    Public Property COD_MOD As String
    Public Property COD_PART As String
    Public Property SER As String
    Public Property SUB_SER As String
    Public Property NUM_DOC As String
    Public Property DT_DOC As DateTime
    Public Property VL_DOC As Double

    ''' <summary>
    ''' RetornaRegistro leaves these children out, so each one needs its own RetornaRegistro call.
    ''' </summary>
    Public Property REG_C396 As New List(Of REGISTRO_C396)

    Public Function RetornaRegistro() As String
        Dim Texto As String = ""

        Texto &= "|C395|"
        Texto &= Me.COD_MOD & "|"
        Texto &= Me.COD_PART & "|"
        Texto &= Me.SER & "|"
        Texto &= Me.SUB_SER & "|"
        Texto &= Me.NUM_DOC & "|"
        Texto &= Format(Me.DT_DOC, ("ddMMyyyy")) & "|"
        Texto &= Format(Me.VL_DOC, ("0.00")) & "|"

        Return Texto
    End Function

End Class
