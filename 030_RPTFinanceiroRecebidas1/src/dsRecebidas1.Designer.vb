Option Strict Off
Option Explicit On

'''<summary>
'''The typed DataSet of the received-accounts reports: the logged-in company (dtEmpresa), one row
'''per payment (dtRecebidas1), the print options (dtParametros) and the totals by month (dtGrafico).
'''The columns are the ones frmParametro, frmPrinterRC1 and the financial screens fill and read.
'''</summary>
Partial Public Class dsRecebidas1
    Inherits Global.System.Data.DataSet

    Private tabledtEmpresa As dtEmpresaDataTable
    Private tabledtRecebidas1 As dtRecebidas1DataTable
    Private tabledtParametros As dtParametrosDataTable
    Private tabledtGrafico As dtGraficoDataTable
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub

    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("dtEmpresa")) Is Nothing) Then
                MyBase.Tables.Add(New dtEmpresaDataTable(ds.Tables("dtEmpresa")))
            End If
            If (Not (ds.Tables("dtRecebidas1")) Is Nothing) Then
                MyBase.Tables.Add(New dtRecebidas1DataTable(ds.Tables("dtRecebidas1")))
            End If
            If (Not (ds.Tables("dtParametros")) Is Nothing) Then
                MyBase.Tables.Add(New dtParametrosDataTable(ds.Tables("dtParametros")))
            End If
            If (Not (ds.Tables("dtGrafico")) Is Nothing) Then
                MyBase.Tables.Add(New dtGraficoDataTable(ds.Tables("dtGrafico")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtEmpresa() As dtEmpresaDataTable
        Get
            Return Me.tabledtEmpresa
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtRecebidas1() As dtRecebidas1DataTable
        Get
            Return Me.tabledtRecebidas1
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtParametros() As dtParametrosDataTable
        Get
            Return Me.tabledtParametros
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtGrafico() As dtGraficoDataTable
        Get
            Return Me.tabledtGrafico
        End Get
    End Property

    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsRecebidas1 = CType(MyBase.Clone,dsRecebidas1)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function

    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("dtEmpresa")) Is Nothing) Then
                MyBase.Tables.Add(New dtEmpresaDataTable(ds.Tables("dtEmpresa")))
            End If
            If (Not (ds.Tables("dtRecebidas1")) Is Nothing) Then
                MyBase.Tables.Add(New dtRecebidas1DataTable(ds.Tables("dtRecebidas1")))
            End If
            If (Not (ds.Tables("dtParametros")) Is Nothing) Then
                MyBase.Tables.Add(New dtParametrosDataTable(ds.Tables("dtParametros")))
            End If
            If (Not (ds.Tables("dtGrafico")) Is Nothing) Then
                MyBase.Tables.Add(New dtGraficoDataTable(ds.Tables("dtGrafico")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub

    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub

    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabledtEmpresa = CType(MyBase.Tables("dtEmpresa"),dtEmpresaDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtEmpresa) Is Nothing) Then
                Me.tabledtEmpresa.InitVars
            End If
        End If
        Me.tabledtRecebidas1 = CType(MyBase.Tables("dtRecebidas1"),dtRecebidas1DataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtRecebidas1) Is Nothing) Then
                Me.tabledtRecebidas1.InitVars
            End If
        End If
        Me.tabledtParametros = CType(MyBase.Tables("dtParametros"),dtParametrosDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtParametros) Is Nothing) Then
                Me.tabledtParametros.InitVars
            End If
        End If
        Me.tabledtGrafico = CType(MyBase.Tables("dtGrafico"),dtGraficoDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtGrafico) Is Nothing) Then
                Me.tabledtGrafico.InitVars
            End If
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "dsRecebidas1"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsRecebidas1.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtEmpresa = New dtEmpresaDataTable
        MyBase.Tables.Add(Me.tabledtEmpresa)
        Me.tabledtRecebidas1 = New dtRecebidas1DataTable
        MyBase.Tables.Add(Me.tabledtRecebidas1)
        Me.tabledtParametros = New dtParametrosDataTable
        MyBase.Tables.Add(Me.tabledtParametros)
        Me.tabledtGrafico = New dtGraficoDataTable
        MyBase.Tables.Add(Me.tabledtGrafico)
    End Sub

    Private Function ShouldSerializedtEmpresa() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtRecebidas1() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtParametros() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtGrafico() As Boolean
        Return false
    End Function

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub

    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsRecebidas1 = New dsRecebidas1
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        xs.Add(ds.GetSchemaSerializable)
        Return type
    End Function

    Public Delegate Sub dtEmpresaRowChangeEventHandler(ByVal sender As Object, ByVal e As dtEmpresaRowChangeEvent)

    Public Delegate Sub dtRecebidas1RowChangeEventHandler(ByVal sender As Object, ByVal e As dtRecebidas1RowChangeEvent)

    Public Delegate Sub dtParametrosRowChangeEventHandler(ByVal sender As Object, ByVal e As dtParametrosRowChangeEvent)

    Public Delegate Sub dtGraficoRowChangeEventHandler(ByVal sender As Object, ByVal e As dtGraficoRowChangeEvent)

    Partial Public Class dtEmpresaDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtEmpresaRow)

        Private columnNEmpr As Global.System.Data.DataColumn
        Private columnFant As Global.System.Data.DataColumn
        Private columnEnd As Global.System.Data.DataColumn
        Private columnBair As Global.System.Data.DataColumn
        Private columnCid As Global.System.Data.DataColumn
        Private columnUF As Global.System.Data.DataColumn
        Private columnCep As Global.System.Data.DataColumn
        Private columnFone As Global.System.Data.DataColumn
        Private columnEmail As Global.System.Data.DataColumn
        Private columnCGC As Global.System.Data.DataColumn
        Private columnIE As Global.System.Data.DataColumn
        Public Event dtEmpresaRowChanging As dtEmpresaRowChangeEventHandler
        Public Event dtEmpresaRowChanged As dtEmpresaRowChangeEventHandler
        Public Event dtEmpresaRowDeleting As dtEmpresaRowChangeEventHandler
        Public Event dtEmpresaRowDeleted As dtEmpresaRowChangeEventHandler

        Public Sub New()
            MyBase.New
            Me.TableName = "dtEmpresa"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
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

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As dtEmpresaRow
            Get
                Return CType(Me.Rows(index),dtEmpresaRow)
            End Get
        End Property

        Public Overloads Sub AdddtEmpresaRow(ByVal row As dtEmpresaRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AdddtEmpresaRow(ByVal NEmpr As String, ByVal Fant As String, ByVal _End As String, ByVal Bair As String, ByVal Cid As String, ByVal UF As String, ByVal Cep As String, ByVal Fone As String, ByVal Email As String, ByVal CGC As String, ByVal IE As String) As dtEmpresaRow
            Dim rowdtEmpresaRow As dtEmpresaRow = CType(Me.NewRow,dtEmpresaRow)
            Dim columnValuesArray() As Object = New Object() {NEmpr, Fant, _End, Bair, Cid, UF, Cep, Fone, Email, CGC, IE}
            rowdtEmpresaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtEmpresaRow)
            Return rowdtEmpresaRow
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtEmpresaDataTable = CType(MyBase.Clone,dtEmpresaDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtEmpresaDataTable()
        End Function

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

        Private Sub InitClass()
            Me.columnNEmpr = New Global.System.Data.DataColumn("NEmpr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNEmpr)
            Me.columnFant = New Global.System.Data.DataColumn("Fant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFant)
            Me.columnEnd = New Global.System.Data.DataColumn("End", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnd)
            Me.columnBair = New Global.System.Data.DataColumn("Bair", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBair)
            Me.columnCid = New Global.System.Data.DataColumn("Cid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCid)
            Me.columnUF = New Global.System.Data.DataColumn("UF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUF)
            Me.columnCep = New Global.System.Data.DataColumn("Cep", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCep)
            Me.columnFone = New Global.System.Data.DataColumn("Fone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFone)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnCGC = New Global.System.Data.DataColumn("CGC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCGC)
            Me.columnIE = New Global.System.Data.DataColumn("IE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIE)
        End Sub

        Public Function NewdtEmpresaRow() As dtEmpresaRow
            Return CType(Me.NewRow,dtEmpresaRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtEmpresaRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtEmpresaRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtEmpresaRowChanged(Me, New dtEmpresaRowChangeEvent(CType(e.Row,dtEmpresaRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtEmpresaRowChanging(Me, New dtEmpresaRowChangeEvent(CType(e.Row,dtEmpresaRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtEmpresaRowDeleted(Me, New dtEmpresaRowChangeEvent(CType(e.Row,dtEmpresaRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtEmpresaRowDeleting(Me, New dtEmpresaRowChangeEvent(CType(e.Row,dtEmpresaRow), e.Action))
        End Sub

        Public Sub RemovedtEmpresaRow(ByVal row As dtEmpresaRow)
            Me.Rows.Remove(row)
        End Sub

        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsRecebidas1 = New dsRecebidas1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtEmpresaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            xs.Add(ds.GetSchemaSerializable)
            Return type
        End Function
    End Class

    Partial Public Class dtEmpresaRow
        Inherits Global.System.Data.DataRow

        Private tabledtEmpresa As dtEmpresaDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtEmpresa = CType(Me.Table,dtEmpresaDataTable)
        End Sub

        Public Property NEmpr() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.NEmprColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NEmpr' in table 'dtEmpresa' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.NEmprColumn) = value
            End Set
        End Property

        Public Property Fant() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.FantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fant' in table 'dtEmpresa' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.FantColumn) = value
            End Set
        End Property

        Public Property _End() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.EndColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'End' in table 'dtEmpresa' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.EndColumn) = value
            End Set
        End Property

        Public Property Bair() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.BairColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bair' in table 'dtEmpresa' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.BairColumn) = value
            End Set
        End Property

        Public Property Cid() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.CidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cid' in table 'dtEmpresa' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.CidColumn) = value
            End Set
        End Property

        Public Property UF() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF' in table 'dtEmpresa' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.UFColumn) = value
            End Set
        End Property

        Public Property Cep() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.CepColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cep' in table 'dtEmpresa' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.CepColumn) = value
            End Set
        End Property

        Public Property Fone() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.FoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fone' in table 'dtEmpresa' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.FoneColumn) = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'dtEmpresa' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.EmailColumn) = value
            End Set
        End Property

        Public Property CGC() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.CGCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CGC' in table 'dtEmpresa' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.CGCColumn) = value
            End Set
        End Property

        Public Property IE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.IEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IE' in table 'dtEmpresa' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.IEColumn) = value
            End Set
        End Property

        Public Function IsNEmprNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.NEmprColumn)
        End Function

        Public Sub SetNEmprNull()
            Me(Me.tabledtEmpresa.NEmprColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFantNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.FantColumn)
        End Function

        Public Sub SetFantNull()
            Me(Me.tabledtEmpresa.FantColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEndNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.EndColumn)
        End Function

        Public Sub SetEndNull()
            Me(Me.tabledtEmpresa.EndColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBairNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.BairColumn)
        End Function

        Public Sub SetBairNull()
            Me(Me.tabledtEmpresa.BairColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCidNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.CidColumn)
        End Function

        Public Sub SetCidNull()
            Me(Me.tabledtEmpresa.CidColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.UFColumn)
        End Function

        Public Sub SetUFNull()
            Me(Me.tabledtEmpresa.UFColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCepNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.CepColumn)
        End Function

        Public Sub SetCepNull()
            Me(Me.tabledtEmpresa.CepColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFoneNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.FoneColumn)
        End Function

        Public Sub SetFoneNull()
            Me(Me.tabledtEmpresa.FoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tabledtEmpresa.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCGCNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.CGCColumn)
        End Function

        Public Sub SetCGCNull()
            Me(Me.tabledtEmpresa.CGCColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIENull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.IEColumn)
        End Function

        Public Sub SetIENull()
            Me(Me.tabledtEmpresa.IEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtEmpresaRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtEmpresaRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtEmpresaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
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

    Partial Public Class dtRecebidas1DataTable
        Inherits Global.System.Data.TypedTableBase(Of dtRecebidas1Row)

        Private columnCClifor As Global.System.Data.DataColumn
        Private columnNClifor As Global.System.Data.DataColumn
        Private columnCPFCNPJ As Global.System.Data.DataColumn
        Private columnOrigem1 As Global.System.Data.DataColumn
        Private columnDoc As Global.System.Data.DataColumn
        Private columnCCOnta As Global.System.Data.DataColumn
        Private columnNConta As Global.System.Data.DataColumn
        Private columnDEmis As Global.System.Data.DataColumn
        Private columnDVenc As Global.System.Data.DataColumn
        Private columnDMov As Global.System.Data.DataColumn
        Private columnmesAno As Global.System.Data.DataColumn
        Private columnAtraso As Global.System.Data.DataColumn
        Private columnValor As Global.System.Data.DataColumn
        Private columnRecebido As Global.System.Data.DataColumn
        Private columnJuro As Global.System.Data.DataColumn
        Private columnDesc As Global.System.Data.DataColumn
        Private columnCBCo As Global.System.Data.DataColumn
        Private columnNBCo As Global.System.Data.DataColumn
        Private columnCCor As Global.System.Data.DataColumn
        Public Event dtRecebidas1RowChanging As dtRecebidas1RowChangeEventHandler
        Public Event dtRecebidas1RowChanged As dtRecebidas1RowChangeEventHandler
        Public Event dtRecebidas1RowDeleting As dtRecebidas1RowChangeEventHandler
        Public Event dtRecebidas1RowDeleted As dtRecebidas1RowChangeEventHandler

        Public Sub New()
            MyBase.New
            Me.TableName = "dtRecebidas1"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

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

        Public ReadOnly Property CPFCNPJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPFCNPJ
            End Get
        End Property

        Public ReadOnly Property Origem1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrigem1
            End Get
        End Property

        Public ReadOnly Property DocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoc
            End Get
        End Property

        Public ReadOnly Property CCOntaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCCOnta
            End Get
        End Property

        Public ReadOnly Property NContaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNConta
            End Get
        End Property

        Public ReadOnly Property DEmisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEmis
            End Get
        End Property

        Public ReadOnly Property DVencColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDVenc
            End Get
        End Property

        Public ReadOnly Property DMovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDMov
            End Get
        End Property

        Public ReadOnly Property mesAnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmesAno
            End Get
        End Property

        Public ReadOnly Property AtrasoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtraso
            End Get
        End Property

        Public ReadOnly Property ValorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValor
            End Get
        End Property

        Public ReadOnly Property RecebidoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecebido
            End Get
        End Property

        Public ReadOnly Property JuroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJuro
            End Get
        End Property

        Public ReadOnly Property DescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDesc
            End Get
        End Property

        Public ReadOnly Property CBCoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCBCo
            End Get
        End Property

        Public ReadOnly Property NBCoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNBCo
            End Get
        End Property

        Public ReadOnly Property CCorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCCor
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As dtRecebidas1Row
            Get
                Return CType(Me.Rows(index),dtRecebidas1Row)
            End Get
        End Property

        Public Overloads Sub AdddtRecebidas1Row(ByVal row As dtRecebidas1Row)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AdddtRecebidas1Row(ByVal CClifor As String, ByVal NClifor As String, ByVal CPFCNPJ As String, ByVal Origem1 As String, ByVal Doc As String, ByVal CCOnta As String, ByVal NConta As String, ByVal DEmis As String, ByVal DVenc As String, ByVal DMov As String, ByVal mesAno As String, ByVal Atraso As String, ByVal Valor As String, ByVal Recebido As String, ByVal Juro As String, ByVal Desc As String, ByVal CBCo As String, ByVal NBCo As String, ByVal CCor As String) As dtRecebidas1Row
            Dim rowdtRecebidas1Row As dtRecebidas1Row = CType(Me.NewRow,dtRecebidas1Row)
            Dim columnValuesArray() As Object = New Object() {CClifor, NClifor, CPFCNPJ, Origem1, Doc, CCOnta, NConta, DEmis, DVenc, DMov, mesAno, Atraso, Valor, Recebido, Juro, Desc, CBCo, NBCo, CCor}
            rowdtRecebidas1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtRecebidas1Row)
            Return rowdtRecebidas1Row
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtRecebidas1DataTable = CType(MyBase.Clone,dtRecebidas1DataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtRecebidas1DataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCClifor = MyBase.Columns("CClifor")
            Me.columnNClifor = MyBase.Columns("NClifor")
            Me.columnCPFCNPJ = MyBase.Columns("CPFCNPJ")
            Me.columnOrigem1 = MyBase.Columns("Origem1")
            Me.columnDoc = MyBase.Columns("Doc")
            Me.columnCCOnta = MyBase.Columns("CCOnta")
            Me.columnNConta = MyBase.Columns("NConta")
            Me.columnDEmis = MyBase.Columns("DEmis")
            Me.columnDVenc = MyBase.Columns("DVenc")
            Me.columnDMov = MyBase.Columns("DMov")
            Me.columnmesAno = MyBase.Columns("mesAno")
            Me.columnAtraso = MyBase.Columns("Atraso")
            Me.columnValor = MyBase.Columns("Valor")
            Me.columnRecebido = MyBase.Columns("Recebido")
            Me.columnJuro = MyBase.Columns("Juro")
            Me.columnDesc = MyBase.Columns("Desc")
            Me.columnCBCo = MyBase.Columns("CBCo")
            Me.columnNBCo = MyBase.Columns("NBCo")
            Me.columnCCor = MyBase.Columns("CCor")
        End Sub

        Private Sub InitClass()
            Me.columnCClifor = New Global.System.Data.DataColumn("CClifor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCClifor)
            Me.columnNClifor = New Global.System.Data.DataColumn("NClifor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNClifor)
            Me.columnCPFCNPJ = New Global.System.Data.DataColumn("CPFCNPJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPFCNPJ)
            Me.columnOrigem1 = New Global.System.Data.DataColumn("Origem1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrigem1)
            Me.columnDoc = New Global.System.Data.DataColumn("Doc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoc)
            Me.columnCCOnta = New Global.System.Data.DataColumn("CCOnta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCCOnta)
            Me.columnNConta = New Global.System.Data.DataColumn("NConta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNConta)
            Me.columnDEmis = New Global.System.Data.DataColumn("DEmis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEmis)
            Me.columnDVenc = New Global.System.Data.DataColumn("DVenc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDVenc)
            Me.columnDMov = New Global.System.Data.DataColumn("DMov", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDMov)
            Me.columnmesAno = New Global.System.Data.DataColumn("mesAno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmesAno)
            Me.columnAtraso = New Global.System.Data.DataColumn("Atraso", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAtraso)
            Me.columnValor = New Global.System.Data.DataColumn("Valor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValor)
            Me.columnRecebido = New Global.System.Data.DataColumn("Recebido", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecebido)
            Me.columnJuro = New Global.System.Data.DataColumn("Juro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJuro)
            Me.columnDesc = New Global.System.Data.DataColumn("Desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesc)
            Me.columnCBCo = New Global.System.Data.DataColumn("CBCo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCBCo)
            Me.columnNBCo = New Global.System.Data.DataColumn("NBCo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNBCo)
            Me.columnCCor = New Global.System.Data.DataColumn("CCor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCCor)
        End Sub

        Public Function NewdtRecebidas1Row() As dtRecebidas1Row
            Return CType(Me.NewRow,dtRecebidas1Row)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtRecebidas1Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtRecebidas1Row)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtRecebidas1RowChanged(Me, New dtRecebidas1RowChangeEvent(CType(e.Row,dtRecebidas1Row), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtRecebidas1RowChanging(Me, New dtRecebidas1RowChangeEvent(CType(e.Row,dtRecebidas1Row), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtRecebidas1RowDeleted(Me, New dtRecebidas1RowChangeEvent(CType(e.Row,dtRecebidas1Row), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtRecebidas1RowDeleting(Me, New dtRecebidas1RowChangeEvent(CType(e.Row,dtRecebidas1Row), e.Action))
        End Sub

        Public Sub RemovedtRecebidas1Row(ByVal row As dtRecebidas1Row)
            Me.Rows.Remove(row)
        End Sub

        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsRecebidas1 = New dsRecebidas1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtRecebidas1DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            xs.Add(ds.GetSchemaSerializable)
            Return type
        End Function
    End Class

    Partial Public Class dtRecebidas1Row
        Inherits Global.System.Data.DataRow

        Private tabledtRecebidas1 As dtRecebidas1DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtRecebidas1 = CType(Me.Table,dtRecebidas1DataTable)
        End Sub

        Public Property CClifor() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.CCliforColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CClifor' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.CCliforColumn) = value
            End Set
        End Property

        Public Property NClifor() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.NCliforColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NClifor' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.NCliforColumn) = value
            End Set
        End Property

        Public Property CPFCNPJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.CPFCNPJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPFCNPJ' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.CPFCNPJColumn) = value
            End Set
        End Property

        Public Property Origem1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.Origem1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Origem1' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.Origem1Column) = value
            End Set
        End Property

        Public Property Doc() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.DocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Doc' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.DocColumn) = value
            End Set
        End Property

        Public Property CCOnta() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.CCOntaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CCOnta' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.CCOntaColumn) = value
            End Set
        End Property

        Public Property NConta() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.NContaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NConta' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.NContaColumn) = value
            End Set
        End Property

        Public Property DEmis() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.DEmisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEmis' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.DEmisColumn) = value
            End Set
        End Property

        Public Property DVenc() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.DVencColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DVenc' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.DVencColumn) = value
            End Set
        End Property

        Public Property DMov() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.DMovColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DMov' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.DMovColumn) = value
            End Set
        End Property

        Public Property mesAno() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.mesAnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mesAno' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.mesAnoColumn) = value
            End Set
        End Property

        Public Property Atraso() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.AtrasoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Atraso' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.AtrasoColumn) = value
            End Set
        End Property

        Public Property Valor() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.ValorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Valor' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.ValorColumn) = value
            End Set
        End Property

        Public Property Recebido() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.RecebidoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Recebido' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.RecebidoColumn) = value
            End Set
        End Property

        Public Property Juro() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.JuroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Juro' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.JuroColumn) = value
            End Set
        End Property

        Public Property Desc() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.DescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Desc' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.DescColumn) = value
            End Set
        End Property

        Public Property CBCo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.CBCoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CBCo' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.CBCoColumn) = value
            End Set
        End Property

        Public Property NBCo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.NBCoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NBCo' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.NBCoColumn) = value
            End Set
        End Property

        Public Property CCor() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecebidas1.CCorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CCor' in table 'dtRecebidas1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecebidas1.CCorColumn) = value
            End Set
        End Property

        Public Function IsCCliforNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.CCliforColumn)
        End Function

        Public Sub SetCCliforNull()
            Me(Me.tabledtRecebidas1.CCliforColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNCliforNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.NCliforColumn)
        End Function

        Public Sub SetNCliforNull()
            Me(Me.tabledtRecebidas1.NCliforColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCPFCNPJNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.CPFCNPJColumn)
        End Function

        Public Sub SetCPFCNPJNull()
            Me(Me.tabledtRecebidas1.CPFCNPJColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrigem1Null() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.Origem1Column)
        End Function

        Public Sub SetOrigem1Null()
            Me(Me.tabledtRecebidas1.Origem1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.DocColumn)
        End Function

        Public Sub SetDocNull()
            Me(Me.tabledtRecebidas1.DocColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCCOntaNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.CCOntaColumn)
        End Function

        Public Sub SetCCOntaNull()
            Me(Me.tabledtRecebidas1.CCOntaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNContaNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.NContaColumn)
        End Function

        Public Sub SetNContaNull()
            Me(Me.tabledtRecebidas1.NContaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDEmisNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.DEmisColumn)
        End Function

        Public Sub SetDEmisNull()
            Me(Me.tabledtRecebidas1.DEmisColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDVencNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.DVencColumn)
        End Function

        Public Sub SetDVencNull()
            Me(Me.tabledtRecebidas1.DVencColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDMovNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.DMovColumn)
        End Function

        Public Sub SetDMovNull()
            Me(Me.tabledtRecebidas1.DMovColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsmesAnoNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.mesAnoColumn)
        End Function

        Public Sub SetmesAnoNull()
            Me(Me.tabledtRecebidas1.mesAnoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAtrasoNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.AtrasoColumn)
        End Function

        Public Sub SetAtrasoNull()
            Me(Me.tabledtRecebidas1.AtrasoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsValorNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.ValorColumn)
        End Function

        Public Sub SetValorNull()
            Me(Me.tabledtRecebidas1.ValorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRecebidoNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.RecebidoColumn)
        End Function

        Public Sub SetRecebidoNull()
            Me(Me.tabledtRecebidas1.RecebidoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsJuroNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.JuroColumn)
        End Function

        Public Sub SetJuroNull()
            Me(Me.tabledtRecebidas1.JuroColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.DescColumn)
        End Function

        Public Sub SetDescNull()
            Me(Me.tabledtRecebidas1.DescColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCBCoNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.CBCoColumn)
        End Function

        Public Sub SetCBCoNull()
            Me(Me.tabledtRecebidas1.CBCoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNBCoNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.NBCoColumn)
        End Function

        Public Sub SetNBCoNull()
            Me(Me.tabledtRecebidas1.NBCoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCCorNull() As Boolean
            Return Me.IsNull(Me.tabledtRecebidas1.CCorColumn)
        End Function

        Public Sub SetCCorNull()
            Me(Me.tabledtRecebidas1.CCorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtRecebidas1RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtRecebidas1Row
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtRecebidas1Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtRecebidas1Row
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

    Partial Public Class dtParametrosDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtParametrosRow)

        Private columndtIni As Global.System.Data.DataColumn
        Private columndtfim As Global.System.Data.DataColumn
        Private columnchkcli As Global.System.Data.DataColumn
        Private columnchkcon As Global.System.Data.DataColumn
        Private columnchkmov As Global.System.Data.DataColumn
        Private columnchkven As Global.System.Data.DataColumn
        Private columngrafico As Global.System.Data.DataColumn
        Public Event dtParametrosRowChanging As dtParametrosRowChangeEventHandler
        Public Event dtParametrosRowChanged As dtParametrosRowChangeEventHandler
        Public Event dtParametrosRowDeleting As dtParametrosRowChangeEventHandler
        Public Event dtParametrosRowDeleted As dtParametrosRowChangeEventHandler

        Public Sub New()
            MyBase.New
            Me.TableName = "dtParametros"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property dtIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndtIni
            End Get
        End Property

        Public ReadOnly Property dtfimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndtfim
            End Get
        End Property

        Public ReadOnly Property chkcliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchkcli
            End Get
        End Property

        Public ReadOnly Property chkconColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchkcon
            End Get
        End Property

        Public ReadOnly Property chkmovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchkmov
            End Get
        End Property

        Public ReadOnly Property chkvenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchkven
            End Get
        End Property

        Public ReadOnly Property graficoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngrafico
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As dtParametrosRow
            Get
                Return CType(Me.Rows(index),dtParametrosRow)
            End Get
        End Property

        Public Overloads Sub AdddtParametrosRow(ByVal row As dtParametrosRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AdddtParametrosRow(ByVal dtIni As String, ByVal dtfim As String, ByVal chkcli As Boolean, ByVal chkcon As Boolean, ByVal chkmov As Boolean, ByVal chkven As Boolean, ByVal grafico As Boolean) As dtParametrosRow
            Dim rowdtParametrosRow As dtParametrosRow = CType(Me.NewRow,dtParametrosRow)
            Dim columnValuesArray() As Object = New Object() {dtIni, dtfim, chkcli, chkcon, chkmov, chkven, grafico}
            rowdtParametrosRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtParametrosRow)
            Return rowdtParametrosRow
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtParametrosDataTable = CType(MyBase.Clone,dtParametrosDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtParametrosDataTable()
        End Function

        Friend Sub InitVars()
            Me.columndtIni = MyBase.Columns("dtIni")
            Me.columndtfim = MyBase.Columns("dtfim")
            Me.columnchkcli = MyBase.Columns("chkcli")
            Me.columnchkcon = MyBase.Columns("chkcon")
            Me.columnchkmov = MyBase.Columns("chkmov")
            Me.columnchkven = MyBase.Columns("chkven")
            Me.columngrafico = MyBase.Columns("grafico")
        End Sub

        Private Sub InitClass()
            Me.columndtIni = New Global.System.Data.DataColumn("dtIni", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndtIni)
            Me.columndtfim = New Global.System.Data.DataColumn("dtfim", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndtfim)
            Me.columnchkcli = New Global.System.Data.DataColumn("chkcli", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchkcli)
            Me.columnchkcon = New Global.System.Data.DataColumn("chkcon", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchkcon)
            Me.columnchkmov = New Global.System.Data.DataColumn("chkmov", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchkmov)
            Me.columnchkven = New Global.System.Data.DataColumn("chkven", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchkven)
            Me.columngrafico = New Global.System.Data.DataColumn("grafico", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngrafico)
        End Sub

        Public Function NewdtParametrosRow() As dtParametrosRow
            Return CType(Me.NewRow,dtParametrosRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtParametrosRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtParametrosRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtParametrosRowChanged(Me, New dtParametrosRowChangeEvent(CType(e.Row,dtParametrosRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtParametrosRowChanging(Me, New dtParametrosRowChangeEvent(CType(e.Row,dtParametrosRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtParametrosRowDeleted(Me, New dtParametrosRowChangeEvent(CType(e.Row,dtParametrosRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtParametrosRowDeleting(Me, New dtParametrosRowChangeEvent(CType(e.Row,dtParametrosRow), e.Action))
        End Sub

        Public Sub RemovedtParametrosRow(ByVal row As dtParametrosRow)
            Me.Rows.Remove(row)
        End Sub

        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsRecebidas1 = New dsRecebidas1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtParametrosDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            xs.Add(ds.GetSchemaSerializable)
            Return type
        End Function
    End Class

    Partial Public Class dtParametrosRow
        Inherits Global.System.Data.DataRow

        Private tabledtParametros As dtParametrosDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtParametros = CType(Me.Table,dtParametrosDataTable)
        End Sub

        Public Property dtIni() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtParametros.dtIniColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dtIni' in table 'dtParametros' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtParametros.dtIniColumn) = value
            End Set
        End Property

        Public Property dtfim() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtParametros.dtfimColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dtfim' in table 'dtParametros' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtParametros.dtfimColumn) = value
            End Set
        End Property

        Public Property chkcli() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtParametros.chkcliColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chkcli' in table 'dtParametros' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtParametros.chkcliColumn) = value
            End Set
        End Property

        Public Property chkcon() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtParametros.chkconColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chkcon' in table 'dtParametros' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtParametros.chkconColumn) = value
            End Set
        End Property

        Public Property chkmov() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtParametros.chkmovColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chkmov' in table 'dtParametros' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtParametros.chkmovColumn) = value
            End Set
        End Property

        Public Property chkven() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtParametros.chkvenColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chkven' in table 'dtParametros' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtParametros.chkvenColumn) = value
            End Set
        End Property

        Public Property grafico() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtParametros.graficoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'grafico' in table 'dtParametros' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtParametros.graficoColumn) = value
            End Set
        End Property

        Public Function IsdtIniNull() As Boolean
            Return Me.IsNull(Me.tabledtParametros.dtIniColumn)
        End Function

        Public Sub SetdtIniNull()
            Me(Me.tabledtParametros.dtIniColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsdtfimNull() As Boolean
            Return Me.IsNull(Me.tabledtParametros.dtfimColumn)
        End Function

        Public Sub SetdtfimNull()
            Me(Me.tabledtParametros.dtfimColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IschkcliNull() As Boolean
            Return Me.IsNull(Me.tabledtParametros.chkcliColumn)
        End Function

        Public Sub SetchkcliNull()
            Me(Me.tabledtParametros.chkcliColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IschkconNull() As Boolean
            Return Me.IsNull(Me.tabledtParametros.chkconColumn)
        End Function

        Public Sub SetchkconNull()
            Me(Me.tabledtParametros.chkconColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IschkmovNull() As Boolean
            Return Me.IsNull(Me.tabledtParametros.chkmovColumn)
        End Function

        Public Sub SetchkmovNull()
            Me(Me.tabledtParametros.chkmovColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IschkvenNull() As Boolean
            Return Me.IsNull(Me.tabledtParametros.chkvenColumn)
        End Function

        Public Sub SetchkvenNull()
            Me(Me.tabledtParametros.chkvenColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsgraficoNull() As Boolean
            Return Me.IsNull(Me.tabledtParametros.graficoColumn)
        End Function

        Public Sub SetgraficoNull()
            Me(Me.tabledtParametros.graficoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtParametrosRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtParametrosRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtParametrosRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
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

    Partial Public Class dtGraficoDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtGraficoRow)

        Private columnmes As Global.System.Data.DataColumn
        Private columnvalor As Global.System.Data.DataColumn
        Public Event dtGraficoRowChanging As dtGraficoRowChangeEventHandler
        Public Event dtGraficoRowChanged As dtGraficoRowChangeEventHandler
        Public Event dtGraficoRowDeleting As dtGraficoRowChangeEventHandler
        Public Event dtGraficoRowDeleted As dtGraficoRowChangeEventHandler

        Public Sub New()
            MyBase.New
            Me.TableName = "dtGrafico"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property mesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmes
            End Get
        End Property

        Public ReadOnly Property valorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As dtGraficoRow
            Get
                Return CType(Me.Rows(index),dtGraficoRow)
            End Get
        End Property

        Public Overloads Sub AdddtGraficoRow(ByVal row As dtGraficoRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AdddtGraficoRow(ByVal mes As String, ByVal valor As String) As dtGraficoRow
            Dim rowdtGraficoRow As dtGraficoRow = CType(Me.NewRow,dtGraficoRow)
            Dim columnValuesArray() As Object = New Object() {mes, valor}
            rowdtGraficoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtGraficoRow)
            Return rowdtGraficoRow
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtGraficoDataTable = CType(MyBase.Clone,dtGraficoDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtGraficoDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnmes = MyBase.Columns("mes")
            Me.columnvalor = MyBase.Columns("valor")
        End Sub

        Private Sub InitClass()
            Me.columnmes = New Global.System.Data.DataColumn("mes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmes)
            Me.columnvalor = New Global.System.Data.DataColumn("valor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor)
        End Sub

        Public Function NewdtGraficoRow() As dtGraficoRow
            Return CType(Me.NewRow,dtGraficoRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtGraficoRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtGraficoRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtGraficoRowChanged(Me, New dtGraficoRowChangeEvent(CType(e.Row,dtGraficoRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtGraficoRowChanging(Me, New dtGraficoRowChangeEvent(CType(e.Row,dtGraficoRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtGraficoRowDeleted(Me, New dtGraficoRowChangeEvent(CType(e.Row,dtGraficoRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtGraficoRowDeleting(Me, New dtGraficoRowChangeEvent(CType(e.Row,dtGraficoRow), e.Action))
        End Sub

        Public Sub RemovedtGraficoRow(ByVal row As dtGraficoRow)
            Me.Rows.Remove(row)
        End Sub

        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsRecebidas1 = New dsRecebidas1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtGraficoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            xs.Add(ds.GetSchemaSerializable)
            Return type
        End Function
    End Class

    Partial Public Class dtGraficoRow
        Inherits Global.System.Data.DataRow

        Private tabledtGrafico As dtGraficoDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtGrafico = CType(Me.Table,dtGraficoDataTable)
        End Sub

        Public Property mes() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtGrafico.mesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mes' in table 'dtGrafico' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtGrafico.mesColumn) = value
            End Set
        End Property

        Public Property valor() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtGrafico.valorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor' in table 'dtGrafico' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtGrafico.valorColumn) = value
            End Set
        End Property

        Public Function IsmesNull() As Boolean
            Return Me.IsNull(Me.tabledtGrafico.mesColumn)
        End Function

        Public Sub SetmesNull()
            Me(Me.tabledtGrafico.mesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsvalorNull() As Boolean
            Return Me.IsNull(Me.tabledtGrafico.valorColumn)
        End Function

        Public Sub SetvalorNull()
            Me(Me.tabledtGrafico.valorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtGraficoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtGraficoRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtGraficoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtGraficoRow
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

End Class
