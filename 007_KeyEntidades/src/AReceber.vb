''' <summary>
''' One title of the accounts receivable (table AReceber). Text fields start as "" and amounts as
''' 0; the dates, AIGPM and IGPM stay Nothing until set.
''' </summary>
Public Class AReceber
    ''' <summary>
    ''' ID has no initializer, so like any Integer it starts at 0.
    ''' </summary>
    Public Property ID As Integer
    Public Property Origem1 As String = ""
    Public Property Origem2 As String = ""
    Public Property NNumero As String = ""
    Public Property CCliFor As Integer = 0
    Public Property NCliFor As String = ""
    Public Property Bco As String = ""
    Public Property TDoc As String = ""
    Public Property Doc As String = ""
    Public Property Obs1 As String = ""
    Public Property CF As String = ""
    Public Property NF As String = ""
    Public Property CPR As String = ""
    Public Property CCob As String = ""
    Public Property Forma As Integer = 0
    Public Property CLocal As Integer = 0
    Public Property CConta As Integer = 0
    Public Property CMoeda As Integer = 0
    Public Property CVend As Integer = 0
    Public Property CCusto As Integer = 0
    Public Property COutro As Integer = 0
    Public Property DMov As Date?
    Public Property DEmis As Date?
    Public Property DVenc As Date?
    Public Property DDesc As Date?
    ''' <summary>
    ''' Valor and Saldo are set independently; nothing in this class keeps Saldo tied to Valor.
    ''' </summary>
    Public Property Valor As Double = 0
    Public Property Saldo As Double = 0
    Public Property Juro As Double = 0
    Public Property multa As Double = 0
    Public Property iDesc As Double = 0
    ''' <summary>
    ''' Desab has no initializer, so a new title starts with False.
    ''' </summary>
    Public Property Desab As Boolean
    ''' <summary>
    ''' AIGPM and IGPM are nullable, so readers must tell Nothing apart from 0 and False.
    ''' </summary>
    Public Property AIGPM As Double?
    Public Property IGPM As Boolean?
End Class
