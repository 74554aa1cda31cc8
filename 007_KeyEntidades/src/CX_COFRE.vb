''' <summary>
''' Holds one record as auto-implemented properties. The constructor empties the strings and zeroes
''' CCLifor and Valor. ID, DMov, both balances and fechado stay Nothing, so a new instance has no ID
''' until one is assigned.
''' </summary>
Public Class CX_COFRE

    Public Property ID As Integer?
    Public Property DMov As Date?
    Public Property Origem2 As String
    Public Property Origem1 As String
    Public Property CCLifor As Integer
    Public Property NClifor As String
    Public Property DC As String
    Public Property Saldo_Atu As Double?
    Public Property Saldo_ant As Double?
    Public Property Valor As Double
    Public Property fechado As Boolean?
    Public Property OBS As String

    Sub New()
        Origem2 = ""
        Origem1 = ""
        CCLifor = 0
        NClifor = ""
        DC = ""
        Saldo_Atu = Nothing
        Saldo_ant = Nothing
        Valor = 0
        fechado = Nothing
        OBS = ""
    End Sub
End Class
