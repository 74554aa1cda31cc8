''' <summary>
''' Holds one record as plain auto-implemented properties. The constructor gives every string an
''' empty value and sets every integer and Valor to zero, leaving the four nullable dates as
''' Nothing. Desab is nullable too but starts at False, so it is Nothing only if a caller assigns
''' that later. A zero code here cannot be told apart from an unset one.
''' </summary>
Public Class CX_CHEQUE

    Public Property ID As Integer
    Public Property Doc As String
    Public Property DMov As Date?
    Public Property DEmis As Date?
    Public Property DVenc As Date?
    Public Property Banco As String
    Public Property CCor As String
    Public Property Agencia As String
    Public Property FOTO As String
    Public Property OBS As String
    Public Property Valor As Double
    Public Property CEmit As Integer
    Public Property NEmit As String
    Public Property CPort As Integer
    Public Property NPort As String
    Public Property CDest As Integer
    Public Property NDest As String
    Public Property DEnv As Date?
    Public Property CVend As Integer
    Public Property Venda As String
    Public Property Desab As Boolean?
    Public Property DOCS_VINC As String

    Sub New()
        ID = 0
        Doc = ""
        Banco = ""
        CCor = ""
        Agencia = ""
        FOTO = ""
        OBS = ""
        Valor = 0
        CEmit = 0
        NEmit = ""
        CPort = 0
        NPort = ""
        CDest = 0
        NDest = ""
        CVend = 0
        Venda = ""
        Desab = False
        DOCS_VINC = ""
    End Sub
End Class
