''' <summary>
''' Holds a C400 fiscal device record with its C405 and C489 child lists and renders only its own
''' four fields as one pipe-delimited line.
''' </summary>
Public Class REGISTRO_C400
    Public Property COD_MOD As String
    Public Property ECF_MOD As String
    Public Property ECF_FAB As String
    Public Property ECF_CX As String

    Public Property REG_C405 As New List(Of REGISTRO_C405)
    Public Property REG_C489 As New List(Of REGISTRO_C489)

    Public Function RetornaRegistro() As String
        Dim Texto As String = ""

        Texto &= "|C400|"
        Texto &= Me.COD_MOD & "|"
        Texto &= Me.ECF_MOD & "|"
        Texto &= Me.ECF_FAB & "|"
        Texto &= Me.ECF_CX & "|"

        Return Texto
    End Function

End Class
