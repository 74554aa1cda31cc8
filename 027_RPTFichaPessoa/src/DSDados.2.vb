' Builds the DSDados data set from five typed tables that all follow one pattern. Each table's
' constructor sets its name and does its setup between BeginInit and EndInit, adds its columns
' through the shared AddColumn helper, and overrides the row factories so that rows come back as
' the typed row classes. The data set's constructor creates each table once and adds it to Tables,
' so the typed properties and Tables return the same objects. With Option Strict Off, values
' written into the untyped columns are converted at run time, not checked at compile time.
Option Strict Off
Option Explicit On

''' <summary>
''' The rest of the typed data set DSDados that the record sheet reports read: the data set with
''' its five tables, the members of dtPessoaDataTable that DSDados.Designer.vb leaves out, and the
''' tables dtEmpresa, dtEmail, dtFone and fotoPessoa, whose columns are the ones that frmPrint and
''' frmPrintR fill (dtEmpresa's are those of dtEmpresaRow).
''' </summary>
<Global.System.Serializable(),
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),
 Global.System.Xml.Serialization.XmlRootAttribute("DSDados")>
Partial Public Class DSDados

    ''' <summary>
    ''' Each field is assigned once, in InitClass, and holds the same instance that InitClass adds
    ''' to Tables. The read-only properties below only return these fields.
    ''' </summary>
    Private tabledtPessoa As dtPessoaDataTable
    Private tabledtEmpresa As dtEmpresaDataTable
    Private tabledtEmail As dtEmailDataTable
    Private tabledtFone As dtFoneDataTable
    Private tablefotoPessoa As fotoPessoaDataTable

    ''' <summary>
    ''' InitClass runs between BeginInit and EndInit, so the data set is set up as one
    ''' initialization. A new DSDados therefore already holds its five tables, all of them empty.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    Public ReadOnly Property dtPessoa() As dtPessoaDataTable
        Get
            Return Me.tabledtPessoa
        End Get
    End Property

    Public ReadOnly Property dtEmpresa() As dtEmpresaDataTable
        Get
            Return Me.tabledtEmpresa
        End Get
    End Property

    Public ReadOnly Property dtEmail() As dtEmailDataTable
        Get
            Return Me.tabledtEmail
        End Get
    End Property

    Public ReadOnly Property dtFone() As dtFoneDataTable
        Get
            Return Me.tabledtFone
        End Get
    End Property

    Public ReadOnly Property fotoPessoa() As fotoPessoaDataTable
        Get
            Return Me.tablefotoPessoa
        End Get
    End Property

    ''' <summary>
    ''' Tables are added in a fixed order: Tables(0) is dtPessoa, Tables(1) dtEmpresa, Tables(2)
    ''' dtEmail, Tables(3) dtFone and Tables(4) fotoPessoa. Code that reads tables by index depends
    ''' on this order, and inserting a table earlier in the list would shift every index after it.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "DSDados"
        Me.Namespace = "http://tempuri.org/DSDados.xsd"
        ' Because EnforceConstraints is True, any constraints defined on these tables are checked
        ' as rows change instead of being suspended.
        Me.EnforceConstraints = True
        Me.tabledtPessoa = New dtPessoaDataTable()
        MyBase.Tables.Add(Me.tabledtPessoa)
        Me.tabledtEmpresa = New dtEmpresaDataTable()
        MyBase.Tables.Add(Me.tabledtEmpresa)
        Me.tabledtEmail = New dtEmailDataTable()
        MyBase.Tables.Add(Me.tabledtEmail)
        Me.tabledtFone = New dtFoneDataTable()
        MyBase.Tables.Add(Me.tabledtFone)
        Me.tablefotoPessoa = New fotoPessoaDataTable()
        MyBase.Tables.Add(Me.tablefotoPessoa)
    End Sub

    ''' <summary>
    ''' The one handler type for all four row events of dtPessoaDataTable. Its argument carries the
    ''' row together with its DataRowAction.
    ''' </summary>
    Public Delegate Sub dtPessoaRowChangeEventHandler(ByVal sender As Object, ByVal e As dtPessoaRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>
    Partial Public Class dtPessoaDataTable

        ''' <summary>
        ''' Forty column references of the person record, ten per declaration: CClifor to DNasc, End
        ''' to FoneCob, CepCob to RC4, and FoneRC1 to CPF_CNPJ.
        ''' </summary>
        Private columnCClifor, columnNClifor, columnDCad, columnFant, columnIE, columnRG, columnDRg, columnCGC, columnCPF, columnDNasc As Global.System.Data.DataColumn
        Private columnEnd, columnBair, columnCid, columnUF, columnCep, columnEndCob, columnCidCob, columnUfCob, columnBairCob, columnFoneCob As Global.System.Data.DataColumn
        Private columnCepCob, columnFaxCob, columnNAut1, columnNAut2, columnNAut3, columnNAut4, columnRC1, columnRC2, columnRC3, columnRC4 As Global.System.Data.DataColumn
        Private columnFoneRC1, columnFoneRC2, columnFoneRC3, columnFoneRC4, columnNConRC1, columnNConRC2, columnNConRC3, columnNConRC4, columnObs, columnCPF_CNPJ As Global.System.Data.DataColumn

        ''' <summary>
        ''' All four person-table events share the dtPessoaRowChangeEventHandler signature, so one
        ''' handler method can subscribe to any of them.
        ''' </summary>
        Public Event dtPessoaRowChanging As dtPessoaRowChangeEventHandler
        Public Event dtPessoaRowChanged As dtPessoaRowChangeEventHandler
        Public Event dtPessoaRowDeleting As dtPessoaRowChangeEventHandler
        Public Event dtPessoaRowDeleted As dtPessoaRowChangeEventHandler

        ''' <summary>
        ''' TableName is set before InitClass runs, so the table is already named "dtPessoa" while
        ''' its setup happens.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "dtPessoa"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Returns Rows.Count, so it is 0 for an empty table.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Reads Rows(index) and casts the row to dtPessoaRow. An index outside 0 to Count - 1
        ''' makes the row collection throw IndexOutOfRangeException, and a row of any other type
        ''' fails the CType cast.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As dtPessoaRow
            Get
                Return CType(Me.Rows(index), dtPessoaRow)
            End Get
        End Property
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dtPessoaRow
        Inherits Global.System.Data.DataRow

        Private tabledtPessoa As dtPessoaDataTable

        ''' <summary>
        ''' Rows are built by their table through a DataRowBuilder, never by callers directly. The
        ''' owning table is cached here already cast, so row members can reach its columns without
        ''' casting again.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtPessoa = CType(Me.Table, dtPessoaDataTable)
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class dtPessoaRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Both values are set once in the constructor and are only read back through Row and
        ''' Action.
        ''' </summary>
        Private eventRow As dtPessoaRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtPessoaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtPessoaRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''The logged-in company heading every sheet.
    '''</summary>
    <Global.System.Serializable()>
    Public Class dtEmpresaDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtEmpresaRow)

        ''' <summary>
        ''' Eleven column references, one per company field. InitClass fills them when the table is
        ''' built, and InitVars fills them again by name after a Clone.
        ''' </summary>
        Private columnNEmpr, columnFant, columnEnd, columnBair, columnCid, columnUF, columnCep, columnFone, columnEmail, columnCGC, columnIE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtEmpresa"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property NEmprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNEmpr
            End Get
        End Property

        Public ReadOnly Property FantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFant
            End Get
        End Property

        Public ReadOnly Property EndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnd
            End Get
        End Property

        Public ReadOnly Property BairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBair
            End Get
        End Property

        Public ReadOnly Property CidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCid
            End Get
        End Property

        Public ReadOnly Property UFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUF
            End Get
        End Property

        Public ReadOnly Property CepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCep
            End Get
        End Property

        Public ReadOnly Property FoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFone
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property

        Public ReadOnly Property CGCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCGC
            End Get
        End Property

        Public ReadOnly Property IEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIE
            End Get
        End Property

        ''' <summary>
        ''' MyBase.Clone builds the copy through CreateInstance and copies the schema onto it.
        ''' InitVars then re-reads the copy's column fields by name; without that step, NEmprColumn
        ''' and the other properties of the copy could point to columns the copy does not hold.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtEmpresaDataTable = CType(MyBase.Clone, dtEmpresaDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtEmpresaDataTable()
        End Function

        ''' <summary>
        ''' Looks up each column by name in Columns. A name the table lacks leaves its field as
        ''' Nothing instead of throwing, so a mismatched name here only surfaces when the matching
        ''' property is used.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnNEmpr = MyBase.Columns("NEmpr")
            Me.columnFant = MyBase.Columns("Fant")
            Me.columnEnd = MyBase.Columns("End")
            Me.columnBair = MyBase.Columns("Bair")
            Me.columnCid = MyBase.Columns("Cid")
            Me.columnUF = MyBase.Columns("UF")
            Me.columnCep = MyBase.Columns("Cep")
            Me.columnFone = MyBase.Columns("Fone")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnCGC = MyBase.Columns("CGC")
            Me.columnIE = MyBase.Columns("IE")
        End Sub

        ''' <summary>
        ''' Adds the eleven columns, all String, in this order. That order is the order of Columns,
        ''' so any code that reads columns by position depends on it.
        ''' </summary>
        Private Sub InitClass()
            Me.columnNEmpr = AddColumn(Me, "NEmpr", GetType(String))
            Me.columnFant = AddColumn(Me, "Fant", GetType(String))
            Me.columnEnd = AddColumn(Me, "End", GetType(String))
            Me.columnBair = AddColumn(Me, "Bair", GetType(String))
            Me.columnCid = AddColumn(Me, "Cid", GetType(String))
            Me.columnUF = AddColumn(Me, "UF", GetType(String))
            Me.columnCep = AddColumn(Me, "Cep", GetType(String))
            Me.columnFone = AddColumn(Me, "Fone", GetType(String))
            Me.columnEmail = AddColumn(Me, "Email", GetType(String))
            Me.columnCGC = AddColumn(Me, "CGC", GetType(String))
            Me.columnIE = AddColumn(Me, "IE", GetType(String))
        End Sub

        ''' <summary>
        ''' Makes NewRow and the row collection hand out dtEmpresaRow objects instead of plain
        ''' DataRow objects.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtEmpresaRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row type to use when it creates typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtEmpresaRow)
        End Function
    End Class

    '''<summary>
    '''The sheet's contact lines: e-mails and phones, each with its kind.
    '''</summary>
    <Global.System.Serializable()>
    Public Class dtEmailDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtEmailRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtEmail"
            Me.BeginInit()
            ' These two columns are not kept in fields, so code reaches them only by name
            ' ("TipoEmail", "Email") or by position 0 and 1.
            AddColumn(Me, "TipoEmail", GetType(String))
            AddColumn(Me, "Email", GetType(String))
            Me.EndInit()
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtEmailDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtEmailRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtEmailRow)
        End Function
    End Class

    Public Class dtEmailRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>
    '''The person's phones, as the phone list hands them (TipoFone, Fone).
    '''</summary>
    <Global.System.Serializable()>
    Public Class dtFoneDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtFoneRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtFone"
            Me.BeginInit()
            ' As in dtEmail, the columns are not kept in fields. Code reaches them by the names
            ' "TipoFone" and "Fone" or by position 0 and 1.
            AddColumn(Me, "TipoFone", GetType(String))
            AddColumn(Me, "Fone", GetType(String))
            Me.EndInit()
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtFoneDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtFoneRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtFoneRow)
        End Function
    End Class

    Public Class dtFoneRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>
    '''The person's photo, as the bytes of the image file.
    '''</summary>
    <Global.System.Serializable()>
    Public Class fotoPessoaDataTable
        Inherits Global.System.Data.TypedTableBase(Of fotoPessoaRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "fotoPessoa"
            Me.BeginInit()
            ' A single Byte() column that holds the raw bytes of the image file. A row whose Foto
            ' was never set holds DBNull in it, not an empty array.
            AddColumn(Me, "Foto", GetType(Byte()))
            Me.EndInit()
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New fotoPessoaDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New fotoPessoaRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(fotoPessoaRow)
        End Function
    End Class

    Public Class fotoPessoaRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    ''' <summary>
    ''' Creates a column with no expression and MappingType.Element, so WriteXml writes its value as
    ''' a child element. The column is already in the table when it is returned, so a caller may
    ''' keep the reference or ignore it.
    ''' </summary>
    Private Shared Function AddColumn(ByVal table As Global.System.Data.DataTable, ByVal name As String, ByVal type As Global.System.Type) As Global.System.Data.DataColumn
        Dim column As New Global.System.Data.DataColumn(name, type, Nothing, Global.System.Data.MappingType.Element)
        table.Columns.Add(column)
        Return column
    End Function
End Class
