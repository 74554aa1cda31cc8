''' <summary>
''' Renders a referenced-process row as |D111|, then the process number, then the IND_PROC enum
''' joined as its numeric value, with a trailing pipe.
''' </summary>
Public Class REGISTRO_D111
    Public Property NUM_PROC As String
    Public Property IND_PROC As T_IND_PROC

    Public Function RetornaRegistro() As String

        Dim Reg As String = ""

        '*************************************************************************************************
        'D111 PROCESSO REFERENCIADO
        '*************************************************************************************************
        Reg = "|D111|"
        Reg += NUM_PROC & "|"
        Reg += IND_PROC & "|"

        Return Reg
    End Function

End Class
