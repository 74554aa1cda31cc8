' Reads descriptive metadata from one Assembly given at construction. Each text property looks up
' one assembly-level attribute through GetAttributeValue. Version reads the assembly name instead.
Imports System
Imports System.IO
Imports System.Reflection

Public Class InformacaoAssembly

    Private ReadOnly _assembly As Assembly

    ''' <summary>
    ''' Rejecting Nothing here lets every property use _assembly without a null check.
    ''' </summary>
    Public Sub New(ByVal assembly As Assembly)
        If assembly Is Nothing Then
            Throw New ArgumentNullException("assembly")
        End If
        Me._assembly = assembly
    End Sub

    Public ReadOnly Property ProductTitle As String
        Get
            ' With no title attribute, the file name without extension is used, so a CodeBase
            ' ending in App.exe gives "App".
            Return GetAttributeValue(Of AssemblyTitleAttribute)(Function(a) a.Title, Path.GetFileNameWithoutExtension(_assembly.CodeBase))
        End Get
    End Property

    Public ReadOnly Property Version As String
        Get
            Dim v As System.Version = _assembly.GetName().Version
            Return If(v Is Nothing, "1.0.0.0", v.ToString())
        End Get
    End Property

    Public ReadOnly Property Description As String
        Get
            Return GetAttributeValue(Of AssemblyDescriptionAttribute)(Function(a) a.Description)
        End Get
    End Property

    Public ReadOnly Property Product As String
        Get
            Return GetAttributeValue(Of AssemblyProductAttribute)(Function(a) a.Product)
        End Get
    End Property

    Public ReadOnly Property Copyright As String
        Get
            Return GetAttributeValue(Of AssemblyCopyrightAttribute)(Function(a) a.Copyright)
        End Get
    End Property

    Public ReadOnly Property Company As String
        Get
            Return GetAttributeValue(Of AssemblyCompanyAttribute)(Function(a) a.Company)
        End Get
    End Property

    ''' <summary>
    ''' Only attributes declared on the assembly itself are read, and the first match is used.
    ''' </summary>
    Protected Function GetAttributeValue(Of TAttr As Attribute)(ByVal resolveFunc As Func(Of TAttr, String), Optional ByVal defaultResult As String = Nothing) As String
        Dim attributes As Object() = _assembly.GetCustomAttributes(GetType(TAttr), False)
        Return If(attributes.Length > 0, resolveFunc(CType(attributes(0), TAttr)), defaultResult)
    End Function
End Class
