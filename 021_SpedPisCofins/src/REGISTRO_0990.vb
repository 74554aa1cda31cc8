''' <summary>
''' Renders the 0990 line: the record code, then the QTD_LIN_0 text, pipe-delimited.
''' </summary>
Public Class REGISTRO_0990

    Public Property QTD_LIN_0 As String

    Public Function RetornaRegistro() As String
        Dim Reg As String = ""

        Reg = Reg & "|0990|"
        Reg = Reg & Me.QTD_LIN_0 & "|"

        Return Reg

    End Function

End Class
