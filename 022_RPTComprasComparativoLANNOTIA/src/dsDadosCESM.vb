' Row-change delegates, event-argument classes, the Dfe row and the dtResultado table's setup fit
' together here: a row-change event of dtResultado hands its handlers a dtResultadoRowChangeEvent
' through dtResultadoRowChangeEventHandler. That argument pairs the typed row with the
' DataRowAction that touched it. The dtResultado table must be built through its parameterless
' constructor, which names the table and then builds its columns inside a BeginInit/EndInit
' bracket. Only after that do the column accessors return live DataColumn objects. The Dfe row
' gets its typed table reference once, when the table creates the row.
Option Strict Off
Option Explicit On

''' <summary>
''' The pieces of the typed data set that its table and row classes call and that its other files
''' lack: the row-change delegates and event arguments, the Dfe row, and the dtResultado
''' table's constructor, column accessors and row events.
''' </summary>
Partial Public Class dsDadosCESM
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Signature shared by dtResultadoRowChanging, dtResultadoRowChanged and
    ''' dtResultadoRowDeleting; sender is the raising object and e holds the typed row and the
    ''' action.
    ''' </summary>
    Public Delegate Sub dtResultadoRowChangeEventHandler(ByVal sender As Object, ByVal e As dtResultadoRowChangeEvent)

    ''' <summary>
    ''' Signature for handlers of dtEmpresa row changes; e gives the typed dtEmpresaRow, so handlers
    ''' need no cast from DataRow.
    ''' </summary>
    Public Delegate Sub dtEmpresaRowChangeEventHandler(ByVal sender As Object, ByVal e As dtEmpresaRowChangeEvent)

    ''' <summary>
    ''' Signature for handlers of dtParametros row changes, taking the typed argument class below.
    ''' </summary>
    Public Delegate Sub dtParametrosRowChangeEventHandler(ByVal sender As Object, ByVal e As dtParametrosRowChangeEvent)

    ''' <summary>
    ''' Signature for handlers of Dfe row changes; e.Row is a DfeRow.
    ''' </summary>
    Public Delegate Sub DfeRowChangeEventHandler(ByVal sender As Object, ByVal e As DfeRowChangeEvent)

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DfeRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Typed reference to the owning table, filled once in the constructor so it need not be
        ''' cast from Me.Table again.
        ''' </summary>
        Private tableDfe As DfeDataTable

        ''' <summary>
        ''' DataTable supplies the DataRowBuilder when it makes a row, so rows are obtained through
        ''' the table; Friend keeps other assemblies from calling this directly.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' CType throws InvalidCastException if the builder belongs to a table that is not a
            ' DfeDataTable.
            Me.tableDfe = CType(Me.Table, DfeDataTable)
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class dtResultadoRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Row and action are set only in the constructor and exposed read-only, so every handler
        ''' of one event sees the same pair.
        ''' </summary>
        Private eventRow As dtResultadoRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Example: adding a new row to the table gives an argument whose Action is
        ''' DataRowAction.Add.
        ''' </summary>
        Public Sub New(ByVal row As dtResultadoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtResultadoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' One of the DataRowAction values, such as Add, Change or Delete; handlers can branch on
        ''' it to treat inserts and edits differently.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class dtEmpresaRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtEmpresaRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Same pattern as the dtResultado argument: an immutable row/action pair for dtEmpresa
        ''' events.
        ''' </summary>
        Public Sub New(ByVal row As dtEmpresaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtEmpresaRow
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
    '''Row event argument class
    '''</summary>
    Public Class dtParametrosRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtParametrosRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Immutable row/action pair handed to dtParametros handlers.
        ''' </summary>
        Public Sub New(ByVal row As dtParametrosRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtParametrosRow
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
    '''Row event argument class
    '''</summary>
    Public Class DfeRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DfeRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Immutable row/action pair handed to Dfe handlers; Row is the typed DfeRow.
        ''' </summary>
        Public Sub New(ByVal row As DfeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DfeRow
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
    '''The dtResultado table's constructor, column accessors and row events.
    '''</summary>
    Partial Public Class dtResultadoDataTable
        ''' <summary>
        ''' The parameterless constructor is the one path that gives the table its name and columns.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' The name is set before InitClass, so it is already in place while the columns are
            ' created.
            Me.TableName = "dtResultado"
            ' BeginInit defers constraint and expression work until EndInit, so columns added by
            ' InitClass are set up as one batch.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Each accessor returns a cached column field instead of indexing Columns by name; callers
        ''' get the same DataColumn object on every read.
        ''' </summary>
        Public ReadOnly Property CProdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCProd
            End Get
        End Property

        Public ReadOnly Property NProdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNProd
            End Get
        End Property

        Public ReadOnly Property CGruColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCGru
            End Get
        End Property

        Public ReadOnly Property NGruColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNGru
            End Get
        End Property

        Public ReadOnly Property CSubColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSub
            End Get
        End Property

        Public ReadOnly Property NSubColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNSub
            End Get
        End Property

        Public ReadOnly Property CSecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSec
            End Get
        End Property

        Public ReadOnly Property NSecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNSec
            End Get
        End Property

        Public ReadOnly Property FisicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFisico
            End Get
        End Property

        Public ReadOnly Property FiscalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFiscal
            End Get
        End Property

        Public ReadOnly Property DiferencaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiferenca
            End Get
        End Property

        Public ReadOnly Property EntradaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntrada
            End Get
        End Property

        Public ReadOnly Property SaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSaida
            End Get
        End Property

        Public ReadOnly Property FabricaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFabrica
            End Get
        End Property

        Public ReadOnly Property CCliforColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCClifor
            End Get
        End Property

        Public ReadOnly Property NCliforColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNClifor
            End Get
        End Property

        Public ReadOnly Property RefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRef
            End Get
        End Property

        Public ReadOnly Property OriginalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOriginal
            End Get
        End Property

        ''' <summary>
        ''' Raised with a dtResultadoRowChangeEvent; a handler that needs both the old and the new
        ''' state should use the Changing event, since Changed comes after the value is applied.
        ''' </summary>
        Public Event dtResultadoRowChanging As dtResultadoRowChangeEventHandler

        Public Event dtResultadoRowChanged As dtResultadoRowChangeEventHandler

        Public Event dtResultadoRowDeleting As dtResultadoRowChangeEventHandler
    End Class

End Class
