''' <summary>
''' Writes a two-field 1809 line: the process number, then the process indicator, each closed by a
''' pipe.
''' </summary>
Public Class REGISTRO_1809

    Public Property NUM_PROC As String
    Public Property IND_PROC As T_IND_PROC

    Public Function RetornaRegistro() As String
        Dim Registro As String = ""
        Registro += "|1809|"
        Registro += Me.NUM_PROC & "|"
        Registro += Me.IND_PROC & "|"
        Return Registro
    End Function

End Class
