''' <summary>
''' Holds data on top of Pessoa with no methods and no validation, so any rules between fields, such
''' as DSai coming after DEnt or the commission and discount rates fitting a range, must be kept by
''' whatever fills the object. The string properties start as empty strings, and Venda starts False.
''' CGru and CList are set to zero explicitly, which matches the default the other numeric
''' properties get anyway. DEnt, DSai, DFer and DUfer are non-nullable Dates, so an unset one holds
''' the Date default rather than Nothing.
''' </summary>
Public Class Funcionario
    Inherits Pessoa

#Region "Propriedades"
    Public Property Cpf As String = "" : Public Property RG As String = "" : Public Property DRG As Date
    Public Property Natu As String = "" : Public Property DNasc As Date : Public Property Civil As String = ""
    Public Property Dep As String = "" : Public Property TRes As String = "" : Public Property Casa As String = ""
    Public Property Pai As String = "" : Public Property Mae As String = "" : Public Property EndPais As String = ""
    Public Property FonePais As String = "" : Public Property CidPais As String = "" : Public Property Cargo As String = ""
    Public Property CTrab As String = "" : Public Property SalNor As Double : Public Property SalReg As Double
    Public Property Venda As Boolean : Public Property DEnt As Date : Public Property DSai As Date
    Public Property DFer As Date : Public Property DUfer As Date : Public Property SAfast As String = ""
    Public Property MFunc As String = "" : Public Property TSal As String = "" : Public Property PIS As String = ""
    Public Property TComis As String = "" : Public Property AComisAP As Double : Public Property AComisAV As Double
    Public Property ADescAP As Double : Public Property ADescAV As Double : Public Property AComisG As Double
    Public Property Sexo As String = "" : Public Property CGru As Integer = 0 : Public Property CList As Integer = 0

#End Region
End Class
