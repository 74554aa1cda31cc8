' Holds a client record as a flat set of auto-implemented properties on top of Pessoa, with no
' behaviour of its own. Every String property starts as an empty string rather than Nothing, so
' callers can read or concatenate them without null checks. Date and numeric properties have no
' initializer, so they start at their type defaults until assigned. Option Strict On makes
' assignments into these typed properties require explicit conversions, for example from Object or
' Double to Integer.
Option Strict On
Public Class Cliente
    Inherits Pessoa
    Public Property Cpf As String = ""
    Public Property Cgc As String = ""
    Public Property IE As String = ""
    Public Property RG As String = ""
    ''' <summary>
    ''' DRG, like every Date property here, reads as Date.MinValue (1/1/0001 00:00:00) until set, so
    ''' code that needs to know whether a date was supplied must compare against that value.
    ''' </summary>
    Public Property DRG As Date
    Public Property Natu As String = ""
    Public Property DNasc As Date
    Public Property Civil As String = ""
    Public Property Dep As String = ""
    Public Property TRes As String = ""
    Public Property Casa As String = ""
    ''' <summary>
    ''' Aluguel, like the other Double properties, defaults to 0.0, so a stored zero cannot be told
    ''' apart from a value never filled in.
    ''' </summary>
    Public Property Aluguel As Double
    Public Property NConj As String = ""
    Public Property CpfConj As String = ""
    Public Property Pai As String = ""
    Public Property Mae As String = ""
    Public Property EndPais As String = ""
    Public Property FonePais As String = ""
    Public Property CidPais As String = ""
    Public Property Trab As String = ""
    Public Property EndTrab As String = ""
    Public Property CidTrab As String = ""
    Public Property FoneTrab As String = ""
    Public Property Cargo As String = ""
    Public Property TServ As String = ""
    Public Property SalNor As Double
    Public Property SalReg As Double
    Public Property TSalario As String = ""
    Public Property Limite As Double
    ''' <summary>
    ''' Integer properties such as Dia default to 0, and no range is enforced, so any Integer is
    ''' accepted.
    ''' </summary>
    Public Property Dia As Integer
    Public Property ADesc As Double
    Public Property NAval As String = ""
    Public Property EndAval As String = ""
    Public Property BairAval As String = ""
    Public Property CidAval As String = ""
    Public Property UFAval As String = ""
    Public Property CepAval As String = ""
    Public Property FoneAval As String = ""
    Public Property CeluAval As String = ""
    Public Property CPFAval As String = ""
    Public Property RGAval As String = ""
    Public Property DNascAval As Date
    Public Property NAut1 As String = ""
    Public Property NAut2 As String = ""
    Public Property NAut3 As String = ""
    Public Property NAut4 As String = ""
    Public Property NCom As String = ""
    Public Property DNascCom As Date
    Public Property CeluCom As String = ""
    Public Property NCon1 As String = ""
    Public Property NCon2 As String = ""
    Public Property DNascCon1 As Date
    Public Property DNascCon2 As Date
    Public Property Ramo As String = ""
    Public Property DUVen As Date
    Public Property VUVen As Double
    Public Property EndCob As String = ""
    Public Property BairCob As String = ""
    Public Property CidCob As String = ""
    Public Property UFCob As String = ""
    Public Property CepCob As String = ""
    Public Property PostalCob As String = ""
    Public Property FoneCob As String = ""
    Public Property FaxCob As String = ""
    Public Property TemLocal As Boolean
    Public Property DUBloq As Date
    Public Property Placa As String = ""
    Public Property CidPlaca As String = ""
    Public Property UFPlaca As String = ""
    Public Property CTrans As Integer
    Public Property TDoc As String = ""
    Public Property CVend As Integer
    Public Property Parc As String = ""
    Public Property TolDesc As Double
    Public Property TolJuro As Double
    Public Property AJuro As Double
    Public Property dia2 As Integer
    Public Property CCOIPadrao As Integer
    Public Property Suframa As String = ""
    Public Property tTributo As Integer
    Public Property AliqTributo As Double
    Public Property FatuAcimaDE As Double
    ''' <summary>
    ''' Conc is the only String property with a non-empty default, "B", which a new Cliente keeps
    ''' until a caller overwrites it.
    ''' </summary>
    Public Property Conc As String = "B"
End Class
