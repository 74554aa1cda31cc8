''' <summary>
''' Holds data with no behaviour, extending Pessoa with text, date, Double and Integer properties
''' and adding no methods or checks. The string properties start as empty strings, so reading one
''' before it is assigned gives "" rather than Nothing. The Date properties are not nullable and
''' hold the Date default until set, and the numeric ones start at zero.
''' </summary>
Public Class Fornecedor
    Inherits Pessoa
#Region "Propriedades"
    Public Property Cpf As String = "" : Public Property Cgc As String = "" : Public Property IE As String = ""
    Public Property RG As String = "" : Public Property DRG As Date
    Public Property Natu As String = "" : Public Property DNasc As Date : Public Property Aluguel As Double
    Public Property Casa As String = "" : Public Property TRes As String = "" : Public Property DUCom As Date
    Public Property VUCom As Double : Public Property Marca As String = "" : Public Property FoneRepr As String = ""
    Public Property NRepr As String = "" : Public Property Ramo As String = "" : Public Property TDoc As String = ""
    Public Property Parc As String = ""

    Public Property CCOIPadrao As Integer : Public Property tTributo As Integer

#End Region
End Class
