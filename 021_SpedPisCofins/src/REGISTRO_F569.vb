''' <summary>
''' Holds one F569 record, a child of F560, and writes its process number and zero-padded IND_PROC
''' as one pipe-delimited line.
''' </summary>
Public Class REGISTRO_F569
    Public Property NUM_PROC As String
    Public Property IND_PROC As T_IND_PROC


    Function RetornaRegistro() As String
        Dim reg As String = ""

        reg &= "|F569|"
        reg &= NUM_PROC & "|"
        reg &= IND_PROC.ToString.PadLeft(2, "0") & "|"

        Return reg
    End Function

End Class
