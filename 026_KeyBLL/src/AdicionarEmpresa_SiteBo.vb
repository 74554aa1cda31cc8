' Stand-in for the licence server's key request: the server cannot be had, so Gerar always
' refuses (it returns no key) and strChave only keeps what the screens put in it.

''' <summary>
''' Asks the licence server for a registration key for a company. Stand-in: no key is ever given.
''' </summary>
Public Class AdicionarEmpresa_SiteBo

    ''' <summary>The last answer of the licence server, as the screens keep it.</summary>
    Public Property strChave As String = ""

    Public Function Gerar(ByVal CGC As String, ByVal Valor1 As String, ByVal Valor2 As Boolean, ByVal Valor3 As String, ByVal Valor4 As String,
                          ByVal Valor5 As String, ByVal Valor6 As String, ByVal Valor7 As String, ByVal Valor8 As String) As String
        Return ""
    End Function
End Class
