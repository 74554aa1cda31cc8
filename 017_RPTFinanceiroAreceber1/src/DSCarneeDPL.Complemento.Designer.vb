Option Strict Off
Option Explicit On

'''<summary>
'''The rest of the typed DataSet DSCarneeDPL: the generated members that its other Designer files
'''lack (the data set itself, rows, events, and the table members missing there).
'''</summary>
Partial Public Class DSCarneeDPL
    Private tabledtEmpresa As dtEmpresaDataTable
    Private tabledtParametros As dtParametrosDataTable
    Private tabledtDPL As dtDPLDataTable
    Private tabledtCarne As dtCarneDataTable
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
            If (Not (ds.Tables("dtParametros")) Is Nothing) Then
                MyBase.Tables.Add(New dtParametrosDataTable(ds.Tables("dtParametros")))
            End If
            If (Not (ds.Tables("dtDPL")) Is Nothing) Then
                MyBase.Tables.Add(New dtDPLDataTable(ds.Tables("dtDPL")))
            End If
            If (Not (ds.Tables("dtCarne")) Is Nothing) Then
                MyBase.Tables.Add(New dtCarneDataTable(ds.Tables("dtCarne")))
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
    Public ReadOnly Property dtParametros() As dtParametrosDataTable
        Get
            Return Me.tabledtParametros
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtDPL() As dtDPLDataTable
        Get
            Return Me.tabledtDPL
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtCarne() As dtCarneDataTable
        Get
            Return Me.tabledtCarne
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
        Dim cln As DSCarneeDPL = CType(MyBase.Clone,DSCarneeDPL)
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
            If (Not (ds.Tables("dtParametros")) Is Nothing) Then
                MyBase.Tables.Add(New dtParametrosDataTable(ds.Tables("dtParametros")))
            End If
            If (Not (ds.Tables("dtDPL")) Is Nothing) Then
                MyBase.Tables.Add(New dtDPLDataTable(ds.Tables("dtDPL")))
            End If
            If (Not (ds.Tables("dtCarne")) Is Nothing) Then
                MyBase.Tables.Add(New dtCarneDataTable(ds.Tables("dtCarne")))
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
        Me.tabledtParametros = CType(MyBase.Tables("dtParametros"),dtParametrosDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtParametros) Is Nothing) Then
                Me.tabledtParametros.InitVars
            End If
        End If
        Me.tabledtDPL = CType(MyBase.Tables("dtDPL"),dtDPLDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtDPL) Is Nothing) Then
                Me.tabledtDPL.InitVars
            End If
        End If
        Me.tabledtCarne = CType(MyBase.Tables("dtCarne"),dtCarneDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtCarne) Is Nothing) Then
                Me.tabledtCarne.InitVars
            End If
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "DSCarneeDPL"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DSCarneeDPL.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtEmpresa = New dtEmpresaDataTable
        MyBase.Tables.Add(Me.tabledtEmpresa)
        Me.tabledtParametros = New dtParametrosDataTable
        MyBase.Tables.Add(Me.tabledtParametros)
        Me.tabledtDPL = New dtDPLDataTable
        MyBase.Tables.Add(Me.tabledtDPL)
        Me.tabledtCarne = New dtCarneDataTable
        MyBase.Tables.Add(Me.tabledtCarne)
    End Sub

    Private Function ShouldSerializedtEmpresa() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtParametros() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtDPL() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtCarne() As Boolean
        Return false
    End Function

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub

    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DSCarneeDPL = New DSCarneeDPL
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

    Public Delegate Sub dtParametrosRowChangeEventHandler(ByVal sender As Object, ByVal e As dtParametrosRowChangeEvent)

    Public Delegate Sub dtDPLRowChangeEventHandler(ByVal sender As Object, ByVal e As dtDPLRowChangeEvent)

    Public Delegate Sub dtCarneRowChangeEventHandler(ByVal sender As Object, ByVal e As dtCarneRowChangeEvent)

    Partial Public Class dtEmpresaDataTable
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

    Partial Public Class dtDPLRow

        Public Sub SetCIDADENull()
            Me(Me.tabledtDPL.CIDADEColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCEPNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.CEPColumn)
        End Function

        Public Sub SetCEPNull()
            Me(Me.tabledtDPL.CEPColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPessoaNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.PessoaColumn)
        End Function

        Public Sub SetPessoaNull()
            Me(Me.tabledtDPL.PessoaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCPFNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.CPFColumn)
        End Function

        Public Sub SetCPFNull()
            Me(Me.tabledtDPL.CPFColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRGNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.RGColumn)
        End Function

        Public Sub SetRGNull()
            Me(Me.tabledtDPL.RGColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCGCNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.CGCColumn)
        End Function

        Public Sub SetCGCNull()
            Me(Me.tabledtDPL.CGCColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIENull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.IEColumn)
        End Function

        Public Sub SetIENull()
            Me(Me.tabledtDPL.IEColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMesAnoNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.MesAnoColumn)
        End Function

        Public Sub SetMesAnoNull()
            Me(Me.tabledtDPL.MesAnoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsParcelaNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.ParcelaColumn)
        End Function

        Public Sub SetParcelaNull()
            Me(Me.tabledtDPL.ParcelaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDEmisNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.DEmisColumn)
        End Function

        Public Sub SetDEmisNull()
            Me(Me.tabledtDPL.DEmisColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.TotalColumn)
        End Function

        Public Sub SetTotalNull()
            Me(Me.tabledtDPL.TotalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.DocColumn)
        End Function

        Public Sub SetDocNull()
            Me(Me.tabledtDPL.DocColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDVencNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.DVencColumn)
        End Function

        Public Sub SetDVencNull()
            Me(Me.tabledtDPL.DVencColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsValorNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.ValorColumn)
        End Function

        Public Sub SetValorNull()
            Me(Me.tabledtDPL.ValorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsJuroDiaNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.JuroDiaColumn)
        End Function

        Public Sub SetJuroDiaNull()
            Me(Me.tabledtDPL.JuroDiaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsExtensoNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.ExtensoColumn)
        End Function

        Public Sub SetExtensoNull()
            Me(Me.tabledtDPL.ExtensoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEndCobNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.EndCobColumn)
        End Function

        Public Sub SetEndCobNull()
            Me(Me.tabledtDPL.EndCobColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBairCobNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.BairCobColumn)
        End Function

        Public Sub SetBairCobNull()
            Me(Me.tabledtDPL.BairCobColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUFCobNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.UFCobColumn)
        End Function

        Public Sub SetUFCobNull()
            Me(Me.tabledtDPL.UFCobColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCepCobNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.CepCobColumn)
        End Function

        Public Sub SetCepCobNull()
            Me(Me.tabledtDPL.CepCobColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsObsNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.ObsColumn)
        End Function

        Public Sub SetObsNull()
            Me(Me.tabledtDPL.ObsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmitLogoNull() As Boolean
            Return Me.IsNull(Me.tabledtDPL.EmitLogoColumn)
        End Function

        Public Sub SetEmitLogoNull()
            Me(Me.tabledtDPL.EmitLogoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtDPLRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtDPLRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtDPLRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtDPLRow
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

    Partial Public Class dtCarneRow
        Inherits Global.System.Data.DataRow

        Private tabledtCarne As dtCarneDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtCarne = CType(Me.Table,dtCarneDataTable)
        End Sub

        Public Property CClifor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtCarne.CCliforColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CClifor' in table 'dtCarne' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCarne.CCliforColumn) = value
            End Set
        End Property

        Public Property NClifor() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCarne.NCliforColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NClifor' in table 'dtCarne' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCarne.NCliforColumn) = value
            End Set
        End Property

        Public Property DVenc() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtCarne.DVencColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DVenc' in table 'dtCarne' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCarne.DVencColumn) = value
            End Set
        End Property

        Public Property Doc() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCarne.DocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Doc' in table 'dtCarne' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCarne.DocColumn) = value
            End Set
        End Property

        Public Property Valor() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtCarne.ValorColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Valor' in table 'dtCarne' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCarne.ValorColumn) = value
            End Set
        End Property

        Public Function IsCCliforNull() As Boolean
            Return Me.IsNull(Me.tabledtCarne.CCliforColumn)
        End Function

        Public Sub SetCCliforNull()
            Me(Me.tabledtCarne.CCliforColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNCliforNull() As Boolean
            Return Me.IsNull(Me.tabledtCarne.NCliforColumn)
        End Function

        Public Sub SetNCliforNull()
            Me(Me.tabledtCarne.NCliforColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDVencNull() As Boolean
            Return Me.IsNull(Me.tabledtCarne.DVencColumn)
        End Function

        Public Sub SetDVencNull()
            Me(Me.tabledtCarne.DVencColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocNull() As Boolean
            Return Me.IsNull(Me.tabledtCarne.DocColumn)
        End Function

        Public Sub SetDocNull()
            Me(Me.tabledtCarne.DocColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsValorNull() As Boolean
            Return Me.IsNull(Me.tabledtCarne.ValorColumn)
        End Function

        Public Sub SetValorNull()
            Me(Me.tabledtCarne.ValorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtCarneRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtCarneRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtCarneRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtCarneRow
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
