''' <summary>
''' Renders the 1001 line, writing the IND_MOV enumeration as its numeric value.
''' </summary>
Public Class REGISTRO_1001

    Public Property IND_MOV As T_IND_MOV

    Public Function RetornaRegistro() As String
        Dim Reg As String = ""

        Reg = Reg & "|1001|"
        Reg = Reg & Me.IND_MOV & "|"

        Return Reg

    End Function

End Class
