''' <summary>
''' RetornoRegistro produces the "|C111|" line, writing NUM_PROC and then the numeric value of
''' IND_PROC, each followed by a pipe.
''' </summary>
Public Class REGISTRO_C111

    Public Property NUM_PROC As String
    Public Property IND_PROC As T_IND_PROC

    Function RetornoRegistro() As String
        Dim Registro As String = ""

        Registro &= "|C111|"
        Registro &= Me.NUM_PROC & "|"
        Registro &= Me.IND_PROC & "|"

        Return Registro
    End Function

End Class
