' Row-change delegates, event-argument classes, the dtEntrada row, and the dtCFOP and dtEmpresa
' tables' setup are what the typed data set's tables and rows work through. A row change raises a
' table event whose handler takes the matching delegate's signature and receives an immutable pair
' of the typed row and its DataRowAction. Each table is built by its parameterless constructor:
' the table name is set first, then InitClass runs inside a BeginInit/EndInit bracket. The column
' accessors return cached DataColumn fields. Clone copies a table and then calls InitVars, so the
' copy's fields point at its own columns; InitVars matches the column names with their exact case.
Option Strict Off
Option Explicit On

''' <summary>
''' The pieces of the typed data set that its table and row classes call and that its other files
''' lack: the row-change delegates and event arguments, the dtEntrada row, and the
''' dtCFOP and dtEmpresa tables' constructors, column accessors, row events and copies.
''' </summary>
Partial Public Class dsEntradas
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Signature for handlers of dtEmpresa row changes; e carries the typed dtEmpresaRow and its
    ''' action.
    ''' </summary>
    Public Delegate Sub dtEmpresaRowChangeEventHandler(ByVal sender As Object, ByVal e As dtEmpresaRowChangeEvent)

    ''' <summary>
    ''' Signature for handlers of dtParametros row changes.
    ''' </summary>
    Public Delegate Sub dtParametrosRowChangeEventHandler(ByVal sender As Object, ByVal e As dtParametrosRowChangeEvent)

    ''' <summary>
    ''' Signature shared by dtCFOPRowChanging, dtCFOPRowChanged, dtCFOPRowDeleting and
    ''' dtCFOPRowDeleted.
    ''' </summary>
    Public Delegate Sub dtCFOPRowChangeEventHandler(ByVal sender As Object, ByVal e As dtCFOPRowChangeEvent)

    ''' <summary>
    ''' Signature for handlers of dtEntrada row changes; e.Row is already a dtEntradaRow.
    ''' </summary>
    Public Delegate Sub dtEntradaRowChangeEventHandler(ByVal sender As Object, ByVal e As dtEntradaRowChangeEvent)

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class dtEntradaRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Typed reference to the owning table, cached at construction so it need not be cast from
        ''' Me.Table again.
        ''' </summary>
        Private tabledtEntrada As dtEntradaDataTable

        ''' <summary>
        ''' DataTable passes the DataRowBuilder when it creates a row, so new rows are obtained
        ''' through the table; Friend keeps other assemblies from calling this.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' CType throws InvalidCastException if the row's table is not a dtEntradaDataTable, so
            ' a dtEntradaRow cannot exist without one.
            Me.tabledtEntrada = CType(Me.Table, dtEntradaDataTable)
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class dtEmpresaRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Set only by the constructor and exposed read-only, so every handler of one event sees
        ''' the same row and action.
        ''' </summary>
        Private eventRow As dtEmpresaRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Example: deleting a dtEmpresa row gives an argument whose Action is
        ''' DataRowAction.Delete.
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

        ''' <summary>
        ''' A DataRowAction such as Add, Change, Delete, Commit or Rollback; handlers branch on it
        ''' to tell an insert from an edit.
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
    Public Class dtParametrosRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtParametrosRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Immutable row/action pair for dtParametros events, same pattern as the dtEmpresa
        ''' argument.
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
    Public Class dtCFOPRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Row and action of one dtCFOP change; neither can be replaced after construction.
        ''' </summary>
        Private eventRow As dtCFOPRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Built once per change and passed to every subscribed dtCFOPRowChangeEventHandler.
        ''' </summary>
        Public Sub New(ByVal row As dtCFOPRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtCFOPRow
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
    Public Class dtEntradaRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtEntradaRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Immutable row/action pair for dtEntrada events; Row is the typed dtEntradaRow.
        ''' </summary>
        Public Sub New(ByVal row As dtEntradaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtEntradaRow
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
    '''The dtCFOP table's constructor, column accessors, row events, copy and column binding.
    '''</summary>
    Partial Public Class dtCFOPDataTable
        ''' <summary>
        ''' The parameterless constructor is the one path that names the table and builds its
        ''' columns; Clone reaches it through CreateInstance.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' The name is set before InitClass, so it is in place while the columns are added.
            Me.TableName = "dtCFOP"
            ' BeginInit defers constraint and expression work until EndInit, so the columns added
            ' by InitClass are set up as one batch.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Each accessor returns a cached field instead of a Columns lookup, so callers get the
        ''' same DataColumn on every read until InitVars rebinds the fields.
        ''' </summary>
        Public ReadOnly Property CSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST
            End Get
        End Property

        Public ReadOnly Property CFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCFOP
            End Get
        End Property

        Public ReadOnly Property AICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAICMS
            End Get
        End Property

        Public ReadOnly Property BCICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBCICMS
            End Get
        End Property

        Public ReadOnly Property VICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVICMS
            End Get
        End Property

        Public ReadOnly Property VTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVTOT
            End Get
        End Property

        Public ReadOnly Property VUNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVUN
            End Get
        End Property

        Public ReadOnly Property QUANTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQUANT
            End Get
        End Property

        Public ReadOnly Property DMovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDMov
            End Get
        End Property

        Public ReadOnly Property DocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoc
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

        ''' <summary>
        ''' Column "CProd". The leading underscore is needed because VB identifiers ignore case, so
        ''' CProdColumn would clash with CprodColumn, which serves the separate column "Cprod".
        ''' </summary>
        Public ReadOnly Property _CProdColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnCProd
            End Get
        End Property

        Public ReadOnly Property RefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRef
            End Get
        End Property

        Public ReadOnly Property LocalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocal
            End Get
        End Property

        Public ReadOnly Property NProdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNProd
            End Get
        End Property

        Public ReadOnly Property vUn1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnvUn1
            End Get
        End Property

        ''' <summary>
        ''' Column "vTot", kept apart from VTOTColumn ("VTOT") only by the underscore, since VB
        ''' would treat vTotColumn and VTOTColumn as one name.
        ''' </summary>
        Public ReadOnly Property _vTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnvTot
            End Get
        End Property

        ''' <summary>
        ''' Column "Quant"; the underscore keeps it from clashing with QUANTColumn, which serves
        ''' "QUANT".
        ''' </summary>
        Public ReadOnly Property _QuantColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnQuant
            End Get
        End Property

        Public ReadOnly Property NCMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNCM
            End Get
        End Property

        Public ReadOnly Property CSTPISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSTPIS
            End Get
        End Property

        Public ReadOnly Property CSTCOFINSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSTCOFINS
            End Get
        End Property

        ''' <summary>
        ''' Column "Cprod", distinct from "CProd" behind _CProdColumn; a caller who picks the wrong
        ''' accessor reads the other column with no error.
        ''' </summary>
        Public ReadOnly Property CprodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCprod
            End Get
        End Property

        Public ReadOnly Property DEmisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEmis
            End Get
        End Property

        Public ReadOnly Property CCLiforColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCCLifor
            End Get
        End Property

        Public ReadOnly Property NCliforColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNClifor
            End Get
        End Property

        Public ReadOnly Property NCFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNCFOP
            End Get
        End Property

        Public ReadOnly Property CProd2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCProd2
            End Get
        End Property

        Public ReadOnly Property Quant2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuant2
            End Get
        End Property

        ''' <summary>
        ''' Raised with a dtCFOPRowChangeEvent before a change is applied; Changed, Deleting and
        ''' Deleted follow the same argument pattern.
        ''' </summary>
        Public Event dtCFOPRowChanging As dtCFOPRowChangeEventHandler

        Public Event dtCFOPRowChanged As dtCFOPRowChangeEventHandler

        Public Event dtCFOPRowDeleting As dtCFOPRowChangeEventHandler

        Public Event dtCFOPRowDeleted As dtCFOPRowChangeEventHandler

        ''' <summary>
        ''' Clone copies the table's structure without its rows; the copy's column fields must then
        ''' be pointed at the copy's own columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' MyBase.Clone gets its new instance from CreateInstance, so the result is a
            ' dtCFOPDataTable and this CType holds.
            Dim cln As dtCFOPDataTable = CType(MyBase.Clone, dtCFOPDataTable)
            ' Without this call the copy's accessors would still hold the columns of the table it
            ' was cloned from.
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' DataTable uses this when it needs a fresh instance of the table, such as during Clone;
        ''' it returns a fully built dtCFOPDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtCFOPDataTable()
        End Function

        ''' <summary>
        ''' Fills every column field by looking up its name in Columns; a name that is not present
        ''' leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            ' Names are matched with their exact case, which keeps pairs such as CST and CSTPIS
            ' apart and also separates CProd from Cprod.
            Me.columnCST = MyBase.Columns("CST")
            Me.columnCFOP = MyBase.Columns("CFOP")
            Me.columnAICMS = MyBase.Columns("AICMS")
            Me.columnBCICMS = MyBase.Columns("BCICMS")
            Me.columnVICMS = MyBase.Columns("VICMS")
            Me.columnVTOT = MyBase.Columns("VTOT")
            Me.columnVUN = MyBase.Columns("VUN")
            Me.columnQUANT = MyBase.Columns("QUANT")
            Me.columnDMov = MyBase.Columns("DMov")
            Me.columnDoc = MyBase.Columns("Doc")
            Me.columnCGru = MyBase.Columns("CGru")
            Me.columnNGru = MyBase.Columns("NGru")
            Me.columnCSub = MyBase.Columns("CSub")
            Me.columnNSub = MyBase.Columns("NSub")
            Me.columnCSec = MyBase.Columns("CSec")
            Me.columnNSec = MyBase.Columns("NSec")
            ' "CProd" goes to _columnCProd, and "Cprod" further down goes to columnCprod. Swapping
            ' the two strings would silently swap what _CProdColumn and CprodColumn return.
            Me._columnCProd = MyBase.Columns("CProd")
            Me.columnRef = MyBase.Columns("Ref")
            Me.columnLocal = MyBase.Columns("Local")
            Me.columnNProd = MyBase.Columns("NProd")
            Me.columnvUn1 = MyBase.Columns("vUn1")
            ' "vTot" goes to _columnvTot, while "VTOT" above goes to columnVTOT; likewise "Quant"
            ' and "QUANT" on the next lines.
            Me._columnvTot = MyBase.Columns("vTot")
            Me._columnQuant = MyBase.Columns("Quant")
            Me.columnNCM = MyBase.Columns("NCM")
            Me.columnCSTPIS = MyBase.Columns("CSTPIS")
            Me.columnCSTCOFINS = MyBase.Columns("CSTCOFINS")
            Me.columnCprod = MyBase.Columns("Cprod")
            Me.columnDEmis = MyBase.Columns("DEmis")
            Me.columnCCLifor = MyBase.Columns("CCLifor")
            Me.columnNClifor = MyBase.Columns("NClifor")
            Me.columnNCFOP = MyBase.Columns("NCFOP")
            ' CProd2 and Quant2 are plain columns of their own, not aliases of CProd or Quant.
            Me.columnCProd2 = MyBase.Columns("CProd2")
            Me.columnQuant2 = MyBase.Columns("Quant2")
        End Sub
    End Class

    '''<summary>
    '''The dtEmpresa table's constructor, column accessors, row events and copy.
    '''</summary>
    Partial Public Class dtEmpresaDataTable
        ''' <summary>
        ''' The parameterless constructor names the table "dtEmpresa" and builds its columns through
        ''' InitClass inside the same BeginInit/EndInit bracket as dtCFOP.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "dtEmpresa"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' As with dtCFOP, each accessor returns a cached column field rather than indexing Columns
        ''' by name.
        ''' </summary>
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
        ''' Raised with a dtEmpresaRowChangeEvent carrying the typed row and the DataRowAction.
        ''' </summary>
        Public Event dtEmpresaRowChanging As dtEmpresaRowChangeEventHandler

        Public Event dtEmpresaRowChanged As dtEmpresaRowChangeEventHandler

        Public Event dtEmpresaRowDeleting As dtEmpresaRowChangeEventHandler

        Public Event dtEmpresaRowDeleted As dtEmpresaRowChangeEventHandler

        ''' <summary>
        ''' Copies the structure without rows, then rebinds the copy's column fields to the copy's
        ''' own columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtEmpresaDataTable = CType(MyBase.Clone, dtEmpresaDataTable)
            ' Without this call, accessors on the copy such as CGCColumn would still return
            ' columns of the original table.
            cln.InitVars()
            Return cln
        End Function
    End Class

End Class
