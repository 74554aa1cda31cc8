''' <summary>
''' Holds a C188 process reference and writes its number and indicator as one pipe-delimited line
''' after the tag.
''' </summary>
Public Class REGISTRO_C188
    Property NUM_PROC As String
    Property IND_PROC As T_IND_PROC
    Function RetornaRegistro() As String
        Dim Sb As New System.Text.StringBuilder

        Sb.Append("|C188|")
        Sb.Append(NUM_PROC & "|")
        Sb.Append(IND_PROC & "|")

        Return Sb.ToString
    End Function
End Class
