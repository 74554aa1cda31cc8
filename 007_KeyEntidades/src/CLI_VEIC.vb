''' <summary>
''' Extends CCLifor with flat fields: Strings default to empty, the Integers CLocal and CVeic to
''' zero, and Desab, a Boolean, to False. Ano, KM and HM are Strings, so they hold text rather than
''' numbers. [End] is bracketed to escape the Visual Basic keyword.
''' </summary>
Public Class CLI_VEIC
    Inherits CCLifor

    Public Property NCliFor As String = ""
    Public Property CLocal As Integer = 0
    Public Property CVeic As Integer = 0
    Public Property NVeic As String = ""
    Public Property Placa As String = ""
    Public Property Modelo As String = ""
    Public Property Marca As String = ""
    Public Property Chassis As String = ""
    Public Property Serie As String = ""
    Public Property Ano As String = ""
    Public Property HM As String = ""
    Public Property Numero As String = ""
    Public Property KM As String = ""
    Public Property Tipo As String = ""
    Public Property Obs As String = ""
    Public Property Ativo As String = ""
    Public Property Energia As String = ""
    Public Property [End] As String = ""
    Public Property Bair As String = ""
    Public Property UF As String = ""
    Public Property Cid As String = ""
    Public Property Desab As Boolean = False
End Class
