''' <summary>
''' Holds one record as plain auto-properties with no behaviour: every String starts as an empty
''' string and each Integer as zero, so a new instance holds no Nothing in those. Normal, Desab and
''' Homol are nullable Booleans that start as Nothing, letting callers tell an unset flag from
''' False.
''' </summary>
Public Class Bco

    Public Property CBco As Integer = 0
    Public Property NBco As String = ""
    Public Property Agencia As String = ""
    Public Property Cid As String = ""
    Public Property UF As String = ""
    Public Property Fone As String = ""
    Public Property CCor As String = ""
    Public Property Correntista As String = ""
    Public Property Normal As Boolean?
    Public Property Printer As String = ""
    Public Property Desab As Boolean?
    Public Property CCorrentista As Integer = 0
    Public Property Carteira As String = ""
    Public Property seqBanco As String = ""
    Public Property PostoCop As String = ""
    Public Property seqLocal As String = ""
    Public Property TipoCobranca As String = ""
    Public Property TipoCarteira As String = ""
    Public Property Filler1 As String = ""
    Public Property Filler2 As String = ""
    Public Property Homol As Boolean?
    Public Property digAg As String = ""
    Public Property digCC As String = ""
    Public Property Id As String = ""

End Class
