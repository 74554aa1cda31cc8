' Builds the dsDiversos data set from two typed tables, each created once in the constructor and
' added to Tables, so dtCheques is Tables(0) and dtEmpresa is Tables(1). Every column comes from
' AddColumns, which gives all the names passed in one call the same type. No column fields are
' kept, so callers reach columns by name or by position.
Option Strict Off
Option Explicit On

''' <summary>
''' Typed data set of the miscellaneous prints: the register of third-party cheques hands
''' frmPrintCheques its cheques (dtCheques) and the logged-in company (dtEmpresa), filled by name
''' with the columns below.
''' </summary>
<Global.System.Serializable(),
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),
 Global.System.Xml.Serialization.XmlRootAttribute("dsDiversos")>
Public Class dsDiversos
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' These fields hold the same two instances as Tables, and the properties below only return
    ''' them.
    ''' </summary>
    Private tabledtCheques As dtChequesDataTable
    Private tabledtEmpresa As dtEmpresaDataTable

    ''' <summary>
    ''' The order of the two Add calls sets the table indexes, so swapping them would swap Tables(0)
    ''' and Tables(1).
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.DataSetName = "dsDiversos"
        Me.Namespace = "http://tempuri.org/dsDiversos.xsd"
        Me.tabledtCheques = New dtChequesDataTable()
        MyBase.Tables.Add(Me.tabledtCheques)
        Me.tabledtEmpresa = New dtEmpresaDataTable()
        MyBase.Tables.Add(Me.tabledtEmpresa)
        Me.EndInit()
    End Sub

    Public ReadOnly Property dtCheques() As dtChequesDataTable
        Get
            Return Me.tabledtCheques
        End Get
    End Property

    Public ReadOnly Property dtEmpresa() As dtEmpresaDataTable
        Get
            Return Me.tabledtEmpresa
        End Get
    End Property

    ''' <summary>
    ''' Each name gets its own column of the one given type, with no expression, mapped as an XML
    ''' element. An empty list adds nothing, and a name already present in the table makes
    ''' Columns.Add throw DuplicateNameException.
    ''' </summary>
    Private Shared Sub AddColumns(ByVal table As Global.System.Data.DataTable, ByVal type As Global.System.Type, ByVal ParamArray names() As String)
        For Each name As String In names
            table.Columns.Add(New Global.System.Data.DataColumn(name, type, Nothing, Global.System.Data.MappingType.Element))
        Next
    End Sub

    '''<summary>
    '''One line per cheque, as the register's grid shows it.
    '''</summary>
    <Global.System.Serializable()>
    Public Class dtChequesDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtChequesRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtCheques"
            Me.BeginInit()
            ' All five columns are String, so Vencimento and Valor hold text, not dates or
            ' numbers. Sorting or comparing them works on the characters, which puts "10,00"
            ' before "9,00".
            AddColumns(Me, GetType(String), "Portador", "Vencimento", "Banco", "Valor", "Cheque")
            Me.EndInit()
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtChequesDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtChequesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtChequesRow)
        End Function
    End Class

    Public Class dtChequesRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>
    '''The logged-in company heading the print.
    '''</summary>
    <Global.System.Serializable()>
    Public Class dtEmpresaDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtEmpresaRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtEmpresa"
            Me.BeginInit()
            ' This dtEmpresa is a separate nested type from the one in DSDados. It has the same
            ' eleven String columns in the same order but keeps no column fields.
            AddColumns(Me, GetType(String), "NEmpr", "Fant", "End", "Bair", "Cid", "UF", "Cep", "Fone", "Email", "CGC", "IE")
            Me.EndInit()
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtEmpresaDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtEmpresaRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtEmpresaRow)
        End Function
    End Class

    Public Class dtEmpresaRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class
