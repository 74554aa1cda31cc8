''' <summary>
''' Holds one record as auto-implemented properties with no behavior of its own. The constructor
''' sets every string to empty, every number to zero and both flags to False. Only the three
''' nullable dates start as Nothing, so callers must check them with HasValue.
''' </summary>
Public Class CX_CARTAO

    Sub New()
        ID = 0
        CCLifor = 0
        NCLIFOR = ""
        CBand = 0
        NBand = ""
        DOC = ""
        Origem = ""
        COmp = False
        COmpAuto = False
        CBco = 0
        NBCO = ""
        VALOR = 0
        OBS = ""

    End Sub

    Public Property ID As Integer
    Public Property DMOv As Date?
    Public Property DVenc As Date?
    Public Property CCLifor As Integer
    Public Property NCLIFOR As String
    Public Property CBand As Integer
    Public Property NBand As String
    Public Property DOC As String
    Public Property Origem As String
    Public Property COmp As Boolean
    Public Property COmpAuto As Boolean
    Public Property CBco As Integer
    Public Property NBCO As String
    Public Property DCompBco As Date?
    Public Property VALOR As Double
    Public Property OBS As String

End Class
