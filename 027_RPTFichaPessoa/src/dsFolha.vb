Option Strict Off
Option Explicit On

''' <summary>
''' Typed data set of the payroll statement that frmPrinterFolha prints: the payroll screen of the
''' registers fills dtEmpresa with the logged-in company, dtParametros with the competence
''' ("MM/yyyy", the month of the period's start) and dtFolha with one line per entry of the period,
''' all by column name. The column types are those of the payroll data set that part 018 keeps
''' (RPT.Etiqueta.Produto.dsFolha), with the columns this screen fills that that one lacks: dtFolha's
''' CPF, and compet as text.
''' </summary>
<Global.System.Serializable(),
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),
 Global.System.Xml.Serialization.XmlRootAttribute("dsFolha")>
Public Class dsFolha
    Inherits Global.System.Data.DataSet

    Private tabledtEmpresa As dtEmpresaDataTable
    Private tabledtParametros As dtParametrosDataTable
    Private tabledtFolha As dtFolhaDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.DataSetName = "dsFolha"
        Me.Namespace = "http://tempuri.org/dsFolha.xsd"
        Me.tabledtEmpresa = New dtEmpresaDataTable()
        MyBase.Tables.Add(Me.tabledtEmpresa)
        Me.tabledtParametros = New dtParametrosDataTable()
        MyBase.Tables.Add(Me.tabledtParametros)
        Me.tabledtFolha = New dtFolhaDataTable()
        MyBase.Tables.Add(Me.tabledtFolha)
        Me.EndInit()
    End Sub

    Public ReadOnly Property dtEmpresa() As dtEmpresaDataTable
        Get
            Return Me.tabledtEmpresa
        End Get
    End Property

    Public ReadOnly Property dtParametros() As dtParametrosDataTable
        Get
            Return Me.tabledtParametros
        End Get
    End Property

    Public ReadOnly Property dtFolha() As dtFolhaDataTable
        Get
            Return Me.tabledtFolha
        End Get
    End Property

    Private Shared Sub AddColumns(ByVal table As Global.System.Data.DataTable, ByVal type As Global.System.Type, ByVal ParamArray names() As String)
        For Each name As String In names
            table.Columns.Add(New Global.System.Data.DataColumn(name, type, Nothing, Global.System.Data.MappingType.Element))
        Next
    End Sub

    '''<summary>
    '''The logged-in company heading the statement.
    '''</summary>
    <Global.System.Serializable()>
    Public Class dtEmpresaDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtEmpresaRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtEmpresa"
            Me.BeginInit()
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

    '''<summary>
    '''The statement's parameters: its competence.
    '''</summary>
    <Global.System.Serializable()>
    Public Class dtParametrosDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtParametrosRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtParametros"
            Me.BeginInit()
            AddColumns(Me, GetType(String), "compet")
            Me.EndInit()
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtParametrosDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtParametrosRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtParametrosRow)
        End Function
    End Class

    Public Class dtParametrosRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>
    '''One line per payroll entry of the employee: the employee, the entry's credit or debit, the
    '''normal salary, the balance brought forward (SAN) and the period's balance (SaldoAP).
    '''</summary>
    <Global.System.Serializable()>
    Public Class dtFolhaDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtFolhaRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtFolha"
            Me.BeginInit()
            AddColumns(Me, GetType(String), "CPF")
            AddColumns(Me, GetType(Integer), "CFunc")
            AddColumns(Me, GetType(String), "NFunc", "Cargo")
            AddColumns(Me, GetType(Date), "DEnt")
            AddColumns(Me, GetType(Integer), "CHp")
            AddColumns(Me, GetType(String), "Obs")
            AddColumns(Me, GetType(Double), "Credito", "Debito", "SalNor", "SAN", "SaldoAP")
            Me.EndInit()
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtFolhaDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtFolhaRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtFolhaRow)
        End Function
    End Class

    Public Class dtFolhaRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class
