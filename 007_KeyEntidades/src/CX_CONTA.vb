''' <summary>
''' Holds one record as auto-implemented properties with no logic. The constructor assigns every
''' property, so a new instance holds no Nothing: the fourteen flags start False, the string fields
''' start empty, and id, CFolha, CContaX, the four Valor fields and Empres start at zero. Watch the
''' types when mapping data: CConta is a String while CContaX is an Integer, and Empres is a Double
''' like the Valor fields. No value-type property is nullable, so a missing source value can only
''' show up as one of these defaults.
''' </summary>
Public Class CX_CONTA

    Sub New()
        id = 0
        Class1 = ""
        Class2 = ""
        Class3 = ""
        Class4 = ""
        CConta = ""
        NConta = ""
        Natu = ""
        Tipo = ""
        CX = False
        PAP = False
        PAV = False
        RAP = False
        RAV = False
        Bco = False
        Folha = False
        Veic = False
        DPDesc = False
        CC = False
        CXV = False
        Rel = False
        Rd = False
        CFolha = 0
        Obs = ""
        Dica = ""
        Titulo1 = ""
        Titulo2 = ""
        Titulo3 = ""
        Titulo4 = ""
        Valor1 = 0
        Valor2 = 0
        Valor3 = 0
        Empres = 0
        Valor4 = 0
        Desab = False
        CContaX = 0
    End Sub

    Public Property id As Integer
    Public Property Class1 As String
    Public Property Class2 As String
    Public Property Class3 As String
    Public Property Class4 As String
    Public Property CConta As String
    Public Property NConta As String
    Public Property Natu As String
    Public Property Tipo As String
    Public Property CX As Boolean
    Public Property PAP As Boolean
    Public Property PAV As Boolean
    Public Property RAP As Boolean
    Public Property RAV As Boolean
    Public Property Bco As Boolean
    Public Property Folha As Boolean
    Public Property Veic As Boolean
    Public Property DPDesc As Boolean
    Public Property CC As Boolean
    Public Property CXV As Boolean
    Public Property Rel As Boolean
    Public Property Rd As Boolean
    Public Property CFolha As Integer
    Public Property Obs As String
    Public Property Dica As String
    Public Property Titulo1 As String
    Public Property Titulo2 As String
    Public Property Titulo3 As String
    Public Property Titulo4 As String
    Public Property Valor1 As Double
    Public Property Valor2 As Double
    Public Property Valor3 As Double
    Public Property Empres As Double
    Public Property Valor4 As Double
    Public Property Desab As Boolean
    Public Property CContaX As Integer

End Class
