''' <summary>
''' Builds a pipe-delimited C499 line from NUM_PROC and IND_PROC, ending each field with a pipe.
''' </summary>
Public Class REGISTRO_C499
    Public Property NUM_PROC As String

    Public Property IND_PROC As T_IND_PROC

    Public Function RetornaRegistro() As String
        Dim reg As String = ""

        reg &= "|C499|"
        reg &= NUM_PROC & "|"
        reg &= Me.IND_PROC & "|"

        Return reg
    End Function
End Class
