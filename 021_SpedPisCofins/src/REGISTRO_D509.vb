''' <summary>
''' Serializes a process number and its T_IND_PROC indicator into a |D509|-prefixed, pipe-delimited
''' line through RetornaRegistro.
''' </summary>
Public Class REGISTRO_D509

    Public Property NUM_PROC As String

    Public Property IND_PROC As T_IND_PROC

    Public Function RetornaRegistro() As String
        Dim _registro As String = ""
        _registro = _registro & "|D509|"
        _registro = _registro & Me.NUM_PROC & "|"
        _registro = _registro & Me.IND_PROC & "|"
        Return _registro
    End Function

End Class
