''' <summary>
''' Holds a name and an integer Id; nOme starts as Nothing.
''' </summary>
Public Class GRUSUBSEC

    Public Property nOme As String
    Public Property Id As Integer
End Class
