''' <summary>
''' Extends CCLifor, so each instance also carries IdClifor and usarLockeBlok. Strings default to
''' empty, CLocal and CReg to zero, the Double fields such as ATotal and APasto to zero, and Desab
''' is a non-nullable Boolean starting False. [End] is bracketed because End is a Visual Basic
''' keyword.
''' </summary>
Public Class CLI_LOCAL
    Inherits CCLifor

    Public Property CLocal As Integer = 0
    Public Property NLocal As String = ""
    Public Property Compl As String = ""
    Public Property [End] As String = ""
    Public Property Bair As String = ""
    Public Property Cid As String = ""
    Public Property UF As String = ""
    Public Property CEP As String = ""
    Public Property IE As String = ""
    Public Property Fone1 As String = ""
    Public Property Com As String = ""
    Public Property MatrCRI As String = ""
    Public Property APlant As String = ""
    Public Property ATotal As Double = 0
    Public Property AArren As Double = 0
    Public Property ASoja As Double = 0
    Public Property AMilho As Double = 0
    Public Property AAlgodao As Double = 0
    Public Property NResp As String = ""
    Public Property APasto As Double = 0
    Public Property Obs As String = ""
    Public Property CReg As Integer = 0
    Public Property Desab As Boolean = False

End Class
