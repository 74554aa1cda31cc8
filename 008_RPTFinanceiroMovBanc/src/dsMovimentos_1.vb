'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsMovimentos_1"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsMovimentos_1
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Typed reference to the table named "dtEmpresa" in MyBase.Tables. InitClass sets it on normal
    ''' construction. InitVars re-reads it by name after deserialization, cloning or a table
    ''' removal, so it is Nothing whenever no table of that name is present.
    ''' </summary>
    Private tabledtEmpresa As dtEmpresaDataTable
    
    ''' <summary>
    ''' Same pattern for the "dtParametros" table. If that table is removed from Tables,
    ''' SchemaChanged calls InitVars and this field becomes Nothing, so the dtParametros property
    ''' then returns Nothing instead of a stale table.
    ''' </summary>
    Private tabledtParametros As dtParametrosDataTable
    
    ''' <summary>
    ''' Same pattern for the "dtDados1" table. It is the one read through the dtDados1 property, and
    ''' it is refreshed by name in the same way as the other two table fields.
    ''' </summary>
    Private tabledtDados1 As dtDados1DataTable
    
    ''' <summary>
    ''' Backing store for the SchemaSerializationMode override. It starts as IncludeSchema and
    ''' InitClass assigns the same value again, so a new instance carries its schema along with its
    ''' data when serialized unless a caller changes it. Clone copies it by hand because the value
    ''' lives in this private field.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Public constructor: creates the three typed tables inside a BeginInit/EndInit pair so the
    ''' schema is set up as one initialization. It then subscribes SchemaChanged to both the table
    ''' and the relation collection. The handlers are attached after InitClass, so the three
    ''' Tables.Add calls made there never reach SchemaChanged; only later changes do.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' One handler instance serves both collections. SchemaChanged ignores the sender and
        ' reacts only to removals, so sharing it is enough.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Deserialization constructor. The base is called with its schema-construction flag set to
    ''' False, so the schema is rebuilt here from the payload. There are two cases: a binary
    ''' payload, or an XML payload with or without an embedded schema. Rows are then loaded by
    ''' GetSerializationData, and the collection handlers are attached last.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' Binary branch. InitVars(False) only re-points the three typed fields at tables found by
        ' name. It skips the per-table InitVars because each typed table's own deserialization
        ' constructor already binds its column fields. The early Return means none of the XML
        ' schema steps or GetSerializationData run on this path.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The XML path needs an "XmlSchema" entry holding the schema as text. If the entry is
        ' missing, SerializationInfo.GetValue throws a SerializationException before anything is
        ' built.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' IncludeSchema: the schema is first parsed into a scratch, untyped DataSet. That way the
        ' three known table names can be wrapped in their typed classes, and anything else in the
        ' schema still arrives through the Merge below.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' Each wrap uses the table copy constructor, which copies table-level settings but no
            ' columns. A table missing from the schema is skipped, so its typed field ends up
            ' Nothing after InitVars.
            If (Not (ds.Tables("dtEmpresa")) Is Nothing) Then
                MyBase.Tables.Add(New dtEmpresaDataTable(ds.Tables("dtEmpresa")))
            End If
            If (Not (ds.Tables("dtParametros")) Is Nothing) Then
                MyBase.Tables.Add(New dtParametrosDataTable(ds.Tables("dtParametros")))
            End If
            If (Not (ds.Tables("dtDados1")) Is Nothing) Then
                MyBase.Tables.Add(New dtDados1DataTable(ds.Tables("dtDados1")))
            End If
            ' Dataset-level settings come from the parsed schema because InitClass is not run on
            ' this path. Without these copies the instance would keep the base defaults instead of
            ' the payload's name, prefix, namespace, locale and case rules.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            ' EnforceConstraints is copied too, so any unique or key constraints carried in the
            ' schema are enforced or not exactly as they were in the serialized set.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with preserveChanges False and MissingSchemaAction.Add copies the columns,
            ' constraints and any extra tables from the scratch set. This is what fills the typed
            ' tables added above, which were still column-less, with their schema.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' The default InitVars passes True, so each typed table also rebinds its column
            ' fields. Those fields are still Nothing at this point, because the copy constructor
            ' does not run InitClass.
            Me.InitVars
        Else
            ' Any mode other than IncludeSchema takes this branch: the schema text is read
            ' straight into this instance, with no scratch set and no typed wrappers built by
            ' hand.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is read from info only after the schema exists on either branch, since the rows
        ' are loaded into the columns just created.
        Me.GetSerializationData(info, context)
        ' As in the public constructor, the handlers come last, so the table additions made while
        ' rebuilding the schema do not trigger SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached typed field rather than looking the table up each time, so it reflects
    ''' the state as of the last InitClass or InitVars. Browsable(False) hides it from property
    ''' grids, while DesignerSerializationVisibility.Content lets designers see it as content.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtEmpresa() As dtEmpresaDataTable
        Get
            Return Me.tabledtEmpresa
        End Get
    End Property
    
    ''' <summary>
    ''' Cached typed accessor for dtParametros. Like dtEmpresa, it can return Nothing after that
    ''' table is removed or when a deserialized payload lacked it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtParametros() As dtParametrosDataTable
        Get
            Return Me.tabledtParametros
        End Get
    End Property
    
    ''' <summary>
    ''' Cached typed accessor for dtDados1. Code that reads rows should check it for Nothing if the
    ''' set may have come from a payload or had tables removed.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtDados1() As dtDados1DataTable
        Get
            Return Me.tabledtDados1
        End Get
    End Property
    
    ''' <summary>
    ''' Overrides the base property so the value is kept in _schemaSerializationMode. Setting
    ''' ExcludeSchema makes a serialized copy carry data without its schema; the deserialization
    ''' constructor and ReadXmlSerializable then take their Else branches and read into the schema
    ''' the receiver already has.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base Tables only to mark it Hidden for designer serialization. It returns the
    ''' same collection, so adding or removing tables through it still raises the CollectionChanged
    ''' event that SchemaChanged listens to.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Shadows the base Relations, again only to hide it from designer serialization. InitClass
    ''' defines no relations, so the collection starts empty.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Hook the base DataSet can call to rebuild the typed schema. It repeats the constructor's
    ''' BeginInit/InitClass/EndInit sequence but attaches no collection handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone copies the schema but no rows. InitVars then re-reads the typed fields by
    ''' name from the clone's own Tables, so they point at the clone's tables rather than at this
    ''' instance's. The serialization mode is copied explicitly because the base knows nothing of
    ''' the private field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsMovimentos_1 = CType(MyBase.Clone,dsMovimentos_1)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False tells component-model serializers not to persist the Tables collection
    ''' itself. The typed properties and InitClass already define the schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Likewise keeps designers from persisting the Relations collection; there are no relations to
    ''' write in any case.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' XML read path used when the set is read back through IXmlSerializable. The reader is checked
    ''' to see whether the payload embeds its own schema. If it does, the set is rebuilt from
    ''' scratch; otherwise the data is read into the existing typed schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset removes the tables created by InitClass. Without it, adding a second table
            ' named "dtEmpresa" below would throw a DuplicateNameException.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' The scratch set reads both schema and data from the reader. The rows therefore
            ' travel with the Merge at 187, not through a separate load step as in the
            ' deserialization constructor.
            ds.ReadXml(reader)
            ' Known tables are wrapped in their typed classes before the merge, so the typed
            ' fields and row classes apply to them. Unknown tables are still added by Merge as
            ' plain tables.
            If (Not (ds.Tables("dtEmpresa")) Is Nothing) Then
                MyBase.Tables.Add(New dtEmpresaDataTable(ds.Tables("dtEmpresa")))
            End If
            If (Not (ds.Tables("dtParametros")) Is Nothing) Then
                MyBase.Tables.Add(New dtParametrosDataTable(ds.Tables("dtParametros")))
            End If
            If (Not (ds.Tables("dtDados1")) Is Nothing) Then
                MyBase.Tables.Add(New dtDados1DataTable(ds.Tables("dtDados1")))
            End If
            ' Dataset settings are taken from the payload, replacing whatever InitClass had set
            ' before Reset.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge adds the columns, constraints and rows from the scratch set into the typed
            ' wrappers. MissingSchemaAction.Add lets it create whatever the wrappers lack.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' No embedded schema: the data is read into the schema already defined by InitClass.
            ' InitVars then rebinds the typed fields in case reading changed the tables.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the set's schema as an XmlSchema object by writing it to memory and parsing it
    ''' back. GetTypedDataSetSchema and each GetTypedTableSchema call it to compare with, or add to,
    ''' a schema set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The writer leaves the stream positioned at its end. Rewinding to 0 is what lets
        ' XmlSchema.Read see the bytes; without it the reader would start at the end and find no
        ' content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Convenience overload that passes True, so both the dataset's table fields and each table's
    ''' column fields are refreshed. Clone, SchemaChanged and the schema-rebuild paths use it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Re-reads each table by name from MyBase.Tables. When initTable is True, it also asks each
    ''' table that is present to rebind its columns. If a table with one of these names exists but
    ''' is a plain DataTable rather than the typed class, the CType throws an InvalidCastException.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' If the lookup finds nothing, the field becomes Nothing and the guarded InitVars below is
        ' skipped. That is why a missing table does not throw here.
        Me.tabledtEmpresa = CType(MyBase.Tables("dtEmpresa"),dtEmpresaDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtEmpresa) Is Nothing) Then
                Me.tabledtEmpresa.InitVars
            End If
        End If
        ' Same lookup-and-rebind step for dtParametros. The three blocks are independent, so one
        ' missing table does not stop the others from being bound.
        Me.tabledtParametros = CType(MyBase.Tables("dtParametros"),dtParametrosDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtParametros) Is Nothing) Then
                Me.tabledtParametros.InitVars
            End If
        End If
        ' Same step for dtDados1, the last of the three tables added by InitClass.
        Me.tabledtDados1 = CType(MyBase.Tables("dtDados1"),dtDados1DataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtDados1) Is Nothing) Then
                Me.tabledtDados1.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Defines the dataset-level settings and adds three empty typed tables in the fixed order
    ''' dtEmpresa, dtParametros, dtDados1. Each table's own constructor defines its columns. No
    ''' relations or constraints link the tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsMovimentos_1"
        Me.Prefix = ""
        ' This namespace is also copied into the xs:any particle of GetTypedDataSetSchema and into
        ' the fixed "namespace" attribute of each GetTypedTableSchema. Changing it changes the XML
        ' schema those methods emit.
        Me.Namespace = "http://tempuri.org/dsMovimentos_1.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Each typed table is created, then added to the base collection, then cached. The field
        ' and the collection entry are the same object until a removal or rebuild triggers
        ' InitVars.
        Me.tabledtEmpresa = New dtEmpresaDataTable()
        MyBase.Tables.Add(Me.tabledtEmpresa)
        Me.tabledtParametros = New dtParametrosDataTable()
        MyBase.Tables.Add(Me.tabledtParametros)
        Me.tabledtDados1 = New dtDados1DataTable()
        MyBase.Tables.Add(Me.tabledtDados1)
    End Sub
    
    ''' <summary>
    ''' Found by name by the component model as the ShouldSerialize method for the dtEmpresa
    ''' property. Returning False keeps designers from writing that table's contents into code.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtEmpresa() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Component-model ShouldSerialize method for the dtParametros property. False keeps its
    ''' contents out of designer serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtParametros() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Component-model ShouldSerialize method for the dtDados1 property, with the same False result
    ''' as the other two.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtDados1() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reacts only to removals. For example, Tables.Remove("dtDados1") raises Remove, InitVars
    ''' finds no "dtDados1", and the dtDados1 property returns Nothing from then on. Additions are
    ''' ignored here, so a table added later is not picked up by the typed properties until InitVars
    ''' runs again.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named in the class's XmlSchemaProvider attribute. It returns a complex type
    ''' whose content is any element in the set's namespace. It also makes sure the set's full
    ''' schema is present in xs, adding it only when no byte-identical schema for the same target
    ''' namespace is already there.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance is built just to read its namespace and serialized schema; its
        ' tables hold no rows.
        Dim ds As dsMovimentos_1 = New dsMovimentos_1()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Only when xs already has schemas for this target namespace is a comparison needed.
        ' Otherwise the schema is added directly at 321.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The set's own schema is serialized once into s1. Each candidate is written into
                ' s2, which is emptied with SetLength(0) before every write so no bytes from an
                ' earlier candidate remain.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Only candidates whose byte length matches are compared. A different length
                    ' means the schemas differ, and the byte loop is skipped.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Reads one byte from each stream until s1 is exhausted or a pair differs.
                        ' If s1 and s2 are 100 bytes long and differ at the 41st byte, the loop
                        ' stops with s1.Position at 41, because ReadByte has already advanced past
                        ' the mismatch.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 means every byte matched. The identical schema is
                        ' already in xs, so the type is returned without adding a duplicate.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Both memory streams are closed on every exit, including the early Return inside
                ' the loop and any exception thrown while writing a schema.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when the namespace was absent or no candidate matched byte for byte. The freshly
        ' written schema is then added to xs.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Handler signature for the four dtEmpresa row events. It carries a dtEmpresaRowChangeEvent,
    ''' so handlers get a typed row and the action without casting.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dtEmpresaRowChangeEventHandler(ByVal sender As Object, ByVal e As dtEmpresaRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for the dtParametros row events, carrying the typed
    ''' dtParametrosRowChangeEvent.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dtParametrosRowChangeEventHandler(ByVal sender As Object, ByVal e As dtParametrosRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for the dtDados1 row events, carrying the typed dtDados1RowChangeEvent.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dtDados1RowChangeEventHandler(ByVal sender As Object, ByVal e As dtDados1RowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class dtEmpresaDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtEmpresaRow)
        
        ''' <summary>
        ''' Column fields are cached by InitClass when the table builds its own columns, and by
        ''' InitVars when the columns come from elsewhere (a merge, a clone or deserialization). The
        ''' typed row properties read through these fields, so they must be re-bound whenever the
        ''' Columns collection is rebuilt.
        ''' </summary>
        Private columnNEmpr As Global.System.Data.DataColumn
        
        Private columnFant As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Column "End" is exposed through EndColumn and the row property _End. InitClass records
        ''' those names in the column's extended properties.
        ''' </summary>
        Private columnEnd As Global.System.Data.DataColumn
        
        Private columnBair As Global.System.Data.DataColumn
        
        Private columnCid As Global.System.Data.DataColumn
        
        Private columnUF As Global.System.Data.DataColumn
        
        Private columnCep As Global.System.Data.DataColumn
        
        Private columnFone As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds column "CGC", read by dtEmpresaRow.CGC. Like every column here it is a String with
        ''' no default value.
        ''' </summary>
        Private columnCGC As Global.System.Data.DataColumn
        
        Private columnIE As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Sets TableName before InitClass, because the dataset's InitVars and the schema paths
        ''' find this table by the name "dtEmpresa". The 11 String columns are added inside
        ''' BeginInit/EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtEmpresa"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copy constructor used when wrapping a table parsed from XML. It copies table-level
        ''' settings only; no columns or rows. It reads table.DataSet, so the source table must
        ''' belong to a DataSet or a NullReferenceException follows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source table overrides
            ' its dataset's value. A table that inherited them from its dataset therefore keeps
            ' inheriting from the dataset it is added to.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared through ToString, i.e. by culture name. Two CultureInfo objects
            ' for the same culture count as equal, and nothing is copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor. The base restores the table from info, and InitVars then
        ''' binds the cached column fields to the restored columns, since InitClass is not run here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached DataColumn for "NEmpr". It can be used as an indexer key or in Select
        ''' and expression code without a name lookup.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NEmprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNEmpr
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "Fant". It is Nothing if InitVars ran against a schema that lacked this
        ''' column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFant
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "End". The typed row exposes it as _End, and Is_EndNull and Set_EndNull
        ''' use the same field.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnd
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "Bair", read and written by dtEmpresaRow.Bair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBair
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "Cid", the fifth column in ItemArray order (index 4).
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCid
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "UF", at index 5 in the values array of AdddtEmpresaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUF
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "Cep", at index 6.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCep
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "Fone", at index 7.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFone
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "Email", at index 8.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "CGC", at index 9.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CGCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCGC
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "IE", the last column at index 10. That makes 11 values in all for
        ''' AdddtEmpresaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIE
            End Get
        End Property
        
        ''' <summary>
        ''' Same figure as Rows.Count. Rows already deleted but not yet accepted are still counted,
        ''' because they stay in the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Positional typed access. Valid indexes are 0 to Count - 1; other values throw
        ''' IndexOutOfRangeException from the Rows collection. The cast succeeds because
        ''' NewRowFromBuilder creates only dtEmpresaRow instances.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtEmpresaRow
            Get
                Return CType(Me.Rows(index),dtEmpresaRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterpart of RowChanging, raised from OnRowChanging after the base event.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtEmpresaRowChanging As dtEmpresaRowChangeEventHandler
        
        ''' <summary>
        ''' Typed counterpart of RowChanged, raised from OnRowChanged.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtEmpresaRowChanged As dtEmpresaRowChangeEventHandler
        
        ''' <summary>
        ''' Typed counterpart of RowDeleting, raised before a row's deletion takes effect.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtEmpresaRowDeleting As dtEmpresaRowChangeEventHandler
        
        ''' <summary>
        ''' Typed counterpart of RowDeleted, raised after the deletion.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtEmpresaRowDeleted As dtEmpresaRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row made by NewdtEmpresaRow. The row must come from this table and not already be
        ''' in it; Rows.Add rejects other cases with an exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtEmpresaRow(ByVal row As dtEmpresaRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds and adds a row in one call. Values are matched to columns by position, not by
        ''' name, in the order InitClass adds them. For example, the fourth argument lands in "Bair"
        ''' and _End in "End". Adding a column would shift those positions.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtEmpresaRow(ByVal NEmpr As String, ByVal Fant As String, ByVal _End As String, ByVal Bair As String, ByVal Cid As String, ByVal UF As String, ByVal Cep As String, ByVal Fone As String, ByVal Email As String, ByVal CGC As String, ByVal IE As String) As dtEmpresaRow
            Dim rowdtEmpresaRow As dtEmpresaRow = CType(Me.NewRow,dtEmpresaRow)
            Dim columnValuesArray() As Object = New Object() {NEmpr, Fant, _End, Bair, Cid, UF, Cep, Fone, Email, CGC, IE}
            ' ItemArray assigns all 11 values at once, before the row is attached. So the Changing
            ' and Changed events from Rows.Add see the complete row.
            rowdtEmpresaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtEmpresaRow)
            Return rowdtEmpresaRow
        End Function
        
        ''' <summary>
        ''' The base Clone copies the table's schema without rows, creating the copy through
        ''' CreateInstance. InitVars then points the clone's column fields at its own columns
        ''' instead of leaving them unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtEmpresaDataTable = CType(MyBase.Clone,dtEmpresaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets the base create copies of the typed class rather than a plain DataTable. Clone
        ''' depends on this for its CType to succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtEmpresaDataTable()
        End Function
        
        ''' <summary>
        ''' Looks up each column by name. A name that is absent leaves its field Nothing, and any
        ''' row property using that field will then fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        ''' Adds the 11 columns as String elements with no default, in the order that fixes
        ''' ItemArray positions. All columns allow DBNull, which is what the row's IsXNull and
        ''' SetXNull helpers rely on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNEmpr = New Global.System.Data.DataColumn("NEmpr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNEmpr)
            Me.columnFant = New Global.System.Data.DataColumn("Fant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFant)
            Me.columnEnd = New Global.System.Data.DataColumn("End", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            ' The extended properties keep the names used for this column: EndColumn in the table,
            ' columnEnd for the field, and "End" as the column name. They travel with the column
            ' wherever extended properties are kept.
            Me.columnEnd.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "EndColumn")
            Me.columnEnd.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnEnd")
            Me.columnEnd.ExtendedProperties.Add("Generator_UserColumnName", "End")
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
        
        ''' <summary>
        ''' Creates a detached typed row with this table's columns. Fill it, then pass it to
        ''' AdddtEmpresaRow; until then it is not part of Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtEmpresaRow() As dtEmpresaRow
            Return CType(Me.NewRow,dtEmpresaRow)
        End Function
        
        ''' <summary>
        ''' Hook the base uses whenever it materializes a row. It is why every row in this table is
        ''' a dtEmpresaRow and why the casts in Item and the event overrides hold.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtEmpresaRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the typed row class to the base, which uses it when it needs arrays of rows of
        ''' the right type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtEmpresaRow)
        End Function
        
        ''' <summary>
        ''' Base behaviour runs first, so untyped RowChanged subscribers are notified before typed
        ''' ones. Checking the hidden event field first avoids allocating an event object when no
        ''' one has subscribed to the typed event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtEmpresaRowChangedEvent) Is Nothing) Then
                RaiseEvent dtEmpresaRowChanged(Me, New dtEmpresaRowChangeEvent(CType(e.Row,dtEmpresaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same ordering for RowChanging. An exception thrown by a typed handler here propagates
        ''' out of the operation that triggered the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtEmpresaRowChangingEvent) Is Nothing) Then
                RaiseEvent dtEmpresaRowChanging(Me, New dtEmpresaRowChangeEvent(CType(e.Row,dtEmpresaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after a row is deleted. The row passed along is still the same dtEmpresaRow
        ''' object, now in the Deleted state.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtEmpresaRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtEmpresaRowDeleted(Me, New dtEmpresaRowChangeEvent(CType(e.Row,dtEmpresaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a deletion. Handlers see the row while its values are still readable
        ''' through the typed properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtEmpresaRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtEmpresaRowDeleting(Me, New dtEmpresaRowChangeEvent(CType(e.Row,dtEmpresaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove deletes the row and accepts the change at once, so the row leaves the table
        ''' entirely and is not kept as a Deleted row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtEmpresaRow(ByVal row As dtEmpresaRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider named in this table's XmlSchemaProvider attribute. It returns a type
        ''' made of an optional, repeatable schema section followed by a required diffgram section.
        ''' Fixed attributes name the dataset namespace and this table's class. It registers the
        ''' whole dataset schema in xs with the same duplicate check as GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsMovimentos_1 = New dsMovimentos_1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard accepts any number of elements from the XML Schema namespace
            ' (MinOccurs 0, MaxOccurs Decimal.MaxValue) with lax validation, which leaves room for
            ' an inline schema.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The second wildcard needs at least one element from the DataSet diffgram namespace.
            ' The table's data is expected in diffgram form after the optional schema.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            ' The fixed "namespace" attribute takes the dataset's Namespace value from the
            ' throwaway instance built at 657.
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            ' The fixed "tableTypeName" attribute names this table class. Each table class emits
            ' its own name here.
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtEmpresaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same byte-for-byte check as the dataset-level provider. When an equal schema for the
            ' namespace is already in xs, the type is returned without adding a second copy.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Unequal lengths rule out a match without reading any bytes.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop ends either at the end of s1 (full match) or just past the
                            ' first differing byte.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Adds the dataset schema when nothing in xs matched. All three table providers and
            ' the dataset provider add the same schema, so the first of them called against a
            ' given set registers it.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class dtParametrosDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtParametrosRow)
        
        ''' <summary>
        ''' Holds column "dtIni" of type Date. dtParametrosRow.dtIni reads it, and
        ''' AdddtParametrosRow fills it from its first argument.
        ''' </summary>
        Private columndtIni As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds column "dtFim" of type Date, at index 1 in ItemArray order.
        ''' </summary>
        Private columndtFim As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds column "modelo" of type Integer, at index 2. InitClass gives it a caption that
        ''' differs from its column name.
        ''' </summary>
        Private columnmodelo As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Sets TableName to "dtParametros" before building the three columns, so the dataset's
        ''' name-based lookups find this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtParametros"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copy constructor for wrapping a parsed table. As with the other tables, it copies only
        ''' settings that differ from the source's dataset and adds no columns; Merge supplies them
        ''' afterwards.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Copying only differing values keeps a table that inherits case rules from its
            ' dataset inheriting them after the wrap.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Culture names are compared as strings, so an explicit Locale equal to the dataset's
            ' is not copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor. The base restores columns and rows, then InitVars binds the
        ''' three cached column fields.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Cached column "dtIni". Use it with DataRow.IsNull or as an indexer key when a typed
        ''' property would throw on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dtIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndtIni
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "dtFim", the second of the two Date columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dtFimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndtFim
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "modelo", the only Integer column in this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property modeloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmodelo
            End Get
        End Property
        
        ''' <summary>
        ''' Row count of this table, including rows marked Deleted but not yet accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed positional access. An index of Count or higher throws IndexOutOfRangeException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtParametrosRow
            Get
                Return CType(Me.Rows(index),dtParametrosRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised before a dtParametros row change is committed, after the base RowChanging.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtParametrosRowChanging As dtParametrosRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after a dtParametros row change, following the base RowChanged.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtParametrosRowChanged As dtParametrosRowChangeEventHandler
        
        ''' <summary>
        ''' Raised before a dtParametros row is deleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtParametrosRowDeleting As dtParametrosRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after a dtParametros row is deleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtParametrosRowDeleted As dtParametrosRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a prepared dtParametrosRow. A row from another table, or one already added, is
        ''' rejected by Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtParametrosRow(ByVal row As dtParametrosRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Values go in by position: dtIni at 0, dtFim at 1, modelo at 2. Because the parameters
        ''' are Date and Integer, this overload cannot store DBNull; use NewdtParametrosRow and the
        ''' SetXNull methods for that.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtParametrosRow(ByVal dtIni As Date, ByVal dtFim As Date, ByVal modelo As Integer) As dtParametrosRow
            Dim rowdtParametrosRow As dtParametrosRow = CType(Me.NewRow,dtParametrosRow)
            Dim columnValuesArray() As Object = New Object() {dtIni, dtFim, modelo}
            ' All three values are assigned together, so the row is complete when Rows.Add raises
            ' its change events.
            rowdtParametrosRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtParametrosRow)
            Return rowdtParametrosRow
        End Function
        
        ''' <summary>
        ''' The cloned table gets its own column fields through InitVars. Without that, they would
        ''' be unset on the copy.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtParametrosDataTable = CType(MyBase.Clone,dtParametrosDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Keeps copies made by the base typed as dtParametrosDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtParametrosDataTable()
        End Function
        
        ''' <summary>
        ''' Binds the cached fields to the columns named "dtIni", "dtFim" and "modelo". A missing
        ''' name leaves its field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columndtIni = MyBase.Columns("dtIni")
            Me.columndtFim = MyBase.Columns("dtFim")
            Me.columnmodelo = MyBase.Columns("modelo")
        End Sub
        
        ''' <summary>
        ''' Creates two Date columns and one Integer column in the order that sets ItemArray
        ''' positions. No defaults or AllowDBNull changes are made, so each column accepts DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columndtIni = New Global.System.Data.DataColumn("dtIni", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndtIni)
            Me.columndtFim = New Global.System.Data.DataColumn("dtFim", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndtFim)
            Me.columnmodelo = New Global.System.Data.DataColumn("modelo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmodelo)
            ' The caption is set after the column is added. It affects display text only, not
            ' lookups by ColumnName, so InitVars and the row properties still use "modelo".
            Me.columnmodelo.Caption = "chkmt"
        End Sub
        
        ''' <summary>
        ''' Creates a detached dtParametrosRow whose columns all start as DBNull until assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtParametrosRow() As dtParametrosRow
            Return CType(Me.NewRow,dtParametrosRow)
        End Function
        
        ''' <summary>
        ''' Base row factory hook. It guarantees every row of this table is a dtParametrosRow, which
        ''' the casts in Item and the event overrides depend on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtParametrosRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports dtParametrosRow as the row type to the base.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtParametrosRow)
        End Function
        
        ''' <summary>
        ''' Forwards RowChanged to typed subscribers after the base raises it. The event object is
        ''' built only when a typed handler exists.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtParametrosRowChangedEvent) Is Nothing) Then
                RaiseEvent dtParametrosRowChanged(Me, New dtParametrosRowChangeEvent(CType(e.Row,dtParametrosRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards RowChanging, again after the base event. Typed handlers therefore run after
        ''' untyped ones.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtParametrosRowChangingEvent) Is Nothing) Then
                RaiseEvent dtParametrosRowChanging(Me, New dtParametrosRowChangeEvent(CType(e.Row,dtParametrosRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards RowDeleted with the row cast to dtParametrosRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtParametrosRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtParametrosRowDeleted(Me, New dtParametrosRowChangeEvent(CType(e.Row,dtParametrosRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards RowDeleting while the row's values are still readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtParametrosRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtParametrosRowDeleting(Me, New dtParametrosRowChangeEvent(CType(e.Row,dtParametrosRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row outright through Rows.Remove rather than marking it Deleted. It will not
        ''' appear among deleted rows in GetChanges.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtParametrosRow(ByVal row As dtParametrosRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Table-level schema provider for dtParametrosDataTable. It has the same structure as the
        ''' dtEmpresa version, with "dtParametrosDataTable" as the fixed tableTypeName.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsMovimentos_1 = New dsMovimentos_1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Optional, unbounded wildcard from the XML Schema namespace with lax validation, for
            ' an inline schema.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Required wildcard from the DataSet diffgram namespace, holding the table data.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed namespace attribute comes from a new dsMovimentos_1, so it follows
            ' whatever InitClass sets as Namespace.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtParametrosDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The schema is added only when no schema under the same target namespace in xs
            ' matches it byte for byte.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Candidates of a different byte length are skipped without comparison.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Advances both streams together. Stopping with s1.Position short of
                            ' s1.Length means a byte differed.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' No match was found, so the set's schema is added to xs before the type is returned.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class dtDados1DataTable
        Inherits Global.System.Data.TypedTableBase(Of dtDados1Row)
        
        ''' <summary>
        ''' Holds the Integer column "ID", at index 0 in ItemArray order. dtDados1Row.ID reads it.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds String column "Origem", at index 1.
        ''' </summary>
        Private columnOrigem As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds Integer column "CBco", at index 2.
        ''' </summary>
        Private columnCBco As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds String column "NBco", at index 3.
        ''' </summary>
        Private columnNBco As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds String column "DOC", at index 4.
        ''' </summary>
        Private columnDOC As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds String column "Agencia", at index 5.
        ''' </summary>
        Private columnAgencia As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds String column "CCor", at index 6.
        ''' </summary>
        Private columnCCor As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds Date column "DMov", the first of four Date columns, at index 7.
        ''' </summary>
        Private columnDMov As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds Date column "DEmis", at index 8.
        ''' </summary>
        Private columnDEmis As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds Date column "DVenc", at index 9.
        ''' </summary>
        Private columnDVenc As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds Date column "DComp", at index 10.
        ''' </summary>
        Private columnDComp As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds String column "Natu", at index 11.
        ''' </summary>
        Private columnNatu As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds Double column "Valor", at index 12 (the thirteenth value passed to
        ''' AdddtDados1Row).
        ''' </summary>
        Private columnValor As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds Integer column "COrigem", at index 13.
        ''' </summary>
        Private columnCOrigem As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds String column "NOrigem", at index 14.
        ''' </summary>
        Private columnNOrigem As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds Integer column "CDestino", at index 15.
        ''' </summary>
        Private columnCDestino As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds String column "NDestino", at index 16.
        ''' </summary>
        Private columnNDestino As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds String column "OBS", at index 17.
        ''' </summary>
        Private columnOBS As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds Double column "Debito", at index 18. Its caption is set to "Valor" in InitClass.
        ''' </summary>
        Private columnDebito As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds Double column "Credito", the last of the 20 columns at index 19. It is also
        ''' captioned "Valor".
        ''' </summary>
        Private columnCredito As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Names the table "dtDados1" before building its 20 columns inside BeginInit/EndInit, so
        ''' the dataset's InitVars can find it by that name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtDados1"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copy constructor for wrapping a parsed dtDados1 table. It copies table-level settings
        ''' only. The source must belong to a DataSet, because its DataSet is read for the
        ''' comparisons.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Each setting is copied only when the source differs from its own dataset. Settings
            ' the table inherited are left to be inherited again.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locale is compared by culture name, so an equal culture under a different
            ' CultureInfo object is not copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor. After the base restores the table, InitVars binds all 20
        ''' cached column fields.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Cached column "ID". Pass it to IsNull or use it as an indexer key to reach the raw
        ''' value, which may be DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "Origem".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OrigemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrigem
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "CBco", an Integer column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CBcoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCBco
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "NBco".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NBcoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNBco
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "DOC".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOC
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "Agencia".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AgenciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencia
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "CCor".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CCorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCCor
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "DMov", of type Date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DMovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDMov
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "DEmis", of type Date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEmisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEmis
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "DVenc", of type Date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DVencColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDVenc
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "DComp", of type Date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDComp
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "Natu".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NatuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNatu
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "Valor". Its ColumnName is what Debito and Credito use as their caption.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ValorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValor
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "COrigem", an Integer column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COrigemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOrigem
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "NOrigem".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NOrigemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOrigem
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "CDestino", an Integer column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CDestinoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDestino
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "NDestino".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NDestinoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNDestino
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "OBS".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OBSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBS
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "Debito". Its ColumnName stays "Debito" even though its Caption reads
        ''' "Valor".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDebito
            End Get
        End Property
        
        ''' <summary>
        ''' Cached column "Credito", whose Caption is also "Valor".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CreditoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCredito
            End Get
        End Property
        
        ''' <summary>
        ''' Row count of dtDados1, including rows marked Deleted but not yet accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed positional access into dtDados1. The index must be below Count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtDados1Row
            Get
                Return CType(Me.Rows(index),dtDados1Row)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised before a dtDados1 row change, after the base RowChanging.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtDados1RowChanging As dtDados1RowChangeEventHandler
        
        ''' <summary>
        ''' Raised after a dtDados1 row change.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtDados1RowChanged As dtDados1RowChangeEventHandler
        
        ''' <summary>
        ''' Raised before a dtDados1 row is deleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtDados1RowDeleting As dtDados1RowChangeEventHandler
        
        ''' <summary>
        ''' Raised after a dtDados1 row is deleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtDados1RowDeleted As dtDados1RowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row created by NewdtDados1Row. The row must not already belong to a table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtDados1Row(ByVal row As dtDados1Row)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The 20 arguments map to columns by position. For example, Valor goes to index 12, Debito
        ''' to 18 and Credito to 19. Because the parameters are Integer, Date and Double, none of
        ''' the non-String columns can be left as DBNull through this overload.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtDados1Row(ByVal ID As Integer, ByVal Origem As String, ByVal CBco As Integer, ByVal NBco As String, ByVal DOC As String, ByVal Agencia As String, ByVal CCor As String, ByVal DMov As Date, ByVal DEmis As Date, ByVal DVenc As Date, ByVal DComp As Date, ByVal Natu As String, ByVal Valor As Double, ByVal COrigem As Integer, ByVal NOrigem As String, ByVal CDestino As Integer, ByVal NDestino As String, ByVal OBS As String, ByVal Debito As Double, ByVal Credito As Double) As dtDados1Row
            Dim rowdtDados1Row As dtDados1Row = CType(Me.NewRow,dtDados1Row)
            Dim columnValuesArray() As Object = New Object() {ID, Origem, CBco, NBco, DOC, Agencia, CCor, DMov, DEmis, DVenc, DComp, Natu, Valor, COrigem, NOrigem, CDestino, NDestino, OBS, Debito, Credito}
            ' The whole array is assigned before Rows.Add. A value that cannot be stored in its
            ' column's type causes an exception before the row is ever added.
            rowdtDados1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtDados1Row)
            Return rowdtDados1Row
        End Function
        
        ''' <summary>
        ''' Copies the schema without rows and rebinds the clone's 20 column fields through
        ''' InitVars.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtDados1DataTable = CType(MyBase.Clone,dtDados1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Makes the base create copies as dtDados1DataTable, which the cast in Clone requires.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtDados1DataTable()
        End Function
        
        ''' <summary>
        ''' Binds all 20 cached fields by column name. Renaming a column in InitClass without
        ''' changing its name here would leave that field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnOrigem = MyBase.Columns("Origem")
            Me.columnCBco = MyBase.Columns("CBco")
            Me.columnNBco = MyBase.Columns("NBco")
            Me.columnDOC = MyBase.Columns("DOC")
            Me.columnAgencia = MyBase.Columns("Agencia")
            Me.columnCCor = MyBase.Columns("CCor")
            Me.columnDMov = MyBase.Columns("DMov")
            Me.columnDEmis = MyBase.Columns("DEmis")
            Me.columnDVenc = MyBase.Columns("DVenc")
            Me.columnDComp = MyBase.Columns("DComp")
            Me.columnNatu = MyBase.Columns("Natu")
            Me.columnValor = MyBase.Columns("Valor")
            Me.columnCOrigem = MyBase.Columns("COrigem")
            Me.columnNOrigem = MyBase.Columns("NOrigem")
            Me.columnCDestino = MyBase.Columns("CDestino")
            Me.columnNDestino = MyBase.Columns("NDestino")
            Me.columnOBS = MyBase.Columns("OBS")
            Me.columnDebito = MyBase.Columns("Debito")
            Me.columnCredito = MyBase.Columns("Credito")
        End Sub
        
        ''' <summary>
        ''' Adds 20 columns in ItemArray order: ID, Origem, CBco, NBco, DOC, Agencia, CCor, DMov,
        ''' DEmis, DVenc, DComp, Natu, Valor, COrigem, NOrigem, CDestino, NDestino, OBS, Debito,
        ''' Credito. None sets a default or forbids DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnOrigem = New Global.System.Data.DataColumn("Origem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrigem)
            Me.columnCBco = New Global.System.Data.DataColumn("CBco", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCBco)
            Me.columnNBco = New Global.System.Data.DataColumn("NBco", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNBco)
            Me.columnDOC = New Global.System.Data.DataColumn("DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOC)
            Me.columnAgencia = New Global.System.Data.DataColumn("Agencia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencia)
            Me.columnCCor = New Global.System.Data.DataColumn("CCor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCCor)
            Me.columnDMov = New Global.System.Data.DataColumn("DMov", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDMov)
            Me.columnDEmis = New Global.System.Data.DataColumn("DEmis", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEmis)
            Me.columnDVenc = New Global.System.Data.DataColumn("DVenc", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDVenc)
            Me.columnDComp = New Global.System.Data.DataColumn("DComp", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDComp)
            Me.columnNatu = New Global.System.Data.DataColumn("Natu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNatu)
            Me.columnValor = New Global.System.Data.DataColumn("Valor", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValor)
            Me.columnCOrigem = New Global.System.Data.DataColumn("COrigem", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOrigem)
            Me.columnNOrigem = New Global.System.Data.DataColumn("NOrigem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOrigem)
            Me.columnCDestino = New Global.System.Data.DataColumn("CDestino", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDestino)
            Me.columnNDestino = New Global.System.Data.DataColumn("NDestino", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNDestino)
            Me.columnOBS = New Global.System.Data.DataColumn("OBS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBS)
            Me.columnDebito = New Global.System.Data.DataColumn("Debito", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDebito)
            Me.columnCredito = New Global.System.Data.DataColumn("Credito", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCredito)
            ' The captions are set after both columns are added. Display code that uses Caption
            ' shows "Valor" for Debito, Credito and the Valor column itself, while lookups by name
            ' are unaffected.
            Me.columnDebito.Caption = "Valor"
            Me.columnCredito.Caption = "Valor"
        End Sub
        
        ''' <summary>
        ''' Creates a detached dtDados1Row with every column DBNull. Typed getters on it throw until
        ''' values are assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtDados1Row() As dtDados1Row
            Return CType(Me.NewRow,dtDados1Row)
        End Function
        
        ''' <summary>
        ''' Row factory hook that makes every row of this table a dtDados1Row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtDados1Row(builder)
        End Function
        
        ''' <summary>
        ''' Reports dtDados1Row as the row type to the base.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtDados1Row)
        End Function
        
        ''' <summary>
        ''' Typed RowChanged follows the base event. The event argument is built only if a typed
        ''' handler is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtDados1RowChangedEvent) Is Nothing) Then
                RaiseEvent dtDados1RowChanged(Me, New dtDados1RowChangeEvent(CType(e.Row,dtDados1Row), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Typed RowChanging follows the base event with the row cast to dtDados1Row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtDados1RowChangingEvent) Is Nothing) Then
                RaiseEvent dtDados1RowChanging(Me, New dtDados1RowChangeEvent(CType(e.Row,dtDados1Row), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Typed RowDeleted, raised after the base has handled the deletion.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtDados1RowDeletedEvent) Is Nothing) Then
                RaiseEvent dtDados1RowDeleted(Me, New dtDados1RowChangeEvent(CType(e.Row,dtDados1Row), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Typed RowDeleting, raised while the row is still readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtDados1RowDeletingEvent) Is Nothing) Then
                RaiseEvent dtDados1RowDeleting(Me, New dtDados1RowChangeEvent(CType(e.Row,dtDados1Row), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row through Rows.Remove, which takes it out of the table at once rather than
        ''' leaving a Deleted row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtDados1Row(ByVal row As dtDados1Row)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Table-level schema provider for dtDados1DataTable. It follows the same pattern as the
        ''' other two tables, with "dtDados1DataTable" as the fixed tableTypeName.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsMovimentos_1 = New dsMovimentos_1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Optional, repeatable wildcard from the XML Schema namespace for an inline schema,
            ' validated laxly.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Required wildcard from the DataSet diffgram namespace for the row data.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The namespace attribute is fixed to the dataset's Namespace, read from a new
            ' instance.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtDados1DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The schema in xs is compared byte for byte before anything is added, as in the other
            ' providers.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Only equal-length serialized schemas are compared.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Stops at the first differing byte, or at the end of s1 when all
                            ' bytes match.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Adds the dataset schema when no equal schema was found for the namespace.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class dtEmpresaRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the owning table, captured once in the constructor. The typed
        ''' properties reach their cached DataColumn fields through it.
        ''' </summary>
        Private tabledtEmpresa As dtEmpresaDataTable
        
        ''' <summary>
        ''' Friend constructor, so rows are made only through the table's NewRow, by way of
        ''' NewRowFromBuilder. The cast succeeds because that factory is the only caller.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtEmpresa = CType(Me.Table,dtEmpresaDataTable)
        End Sub
        
        ''' <summary>
        ''' Reads the value through the cached column. DBNull cannot be cast to String, so CType
        ''' raises InvalidCastException, which is rethrown as a StrongTypingException with the
        ''' original as its inner exception. Call IsNEmprNull first when the value may be missing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NEmpr() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.NEmprColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'NEmpr' na tabela 'dtEmpresa' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.NEmprColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same DBNull rule as NEmpr: reading a missing "Fant" throws StrongTypingException, and
        ''' assigning stores the String as given.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fant() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.FantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Fant' na tabela 'dtEmpresa' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.FantColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Exposed as _End with a leading underscore, while the column itself is named "End". The
        ''' getter throws StrongTypingException on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _End() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.EndColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'End' na tabela 'dtEmpresa' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.EndColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to "Bair"; throws StrongTypingException when the stored value is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Bair() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.BairColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Bair' na tabela 'dtEmpresa' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.BairColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to "Cid", with the same DBNull rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cid() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.CidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Cid' na tabela 'dtEmpresa' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.CidColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to "UF". Check IsUFNull before reading if the value may be absent.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UF() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'UF' na tabela 'dtEmpresa' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.UFColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to "Cep", which is stored as a String.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cep() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.CepColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Cep' na tabela 'dtEmpresa' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.CepColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to "Fone", stored as a String.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fone() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.FoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Fone' na tabela 'dtEmpresa' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.FoneColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to "Email". Reading DBNull raises StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Email' na tabela 'dtEmpresa' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.EmailColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to "CGC", stored as a String.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CGC() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.CGCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CGC' na tabela 'dtEmpresa' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.CGCColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed access to "IE", the last column of dtEmpresa.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmpresa.IEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'IE' na tabela 'dtEmpresa' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmpresa.IEColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when "NEmpr" holds DBNull. Use it as a guard before the NEmpr getter, which throws
        ''' in that case.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNEmprNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.NEmprColumn)
        End Function
        
        ''' <summary>
        ''' Clears "NEmpr" by storing DBNull. The NEmpr getter then throws until a new value is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNEmprNull()
            Me(Me.tabledtEmpresa.NEmprColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the Fant getter: True when the value is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFantNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.FantColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "Fant".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFantNull()
            Me(Me.tabledtEmpresa.FantColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for column "End", named after the _End property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_EndNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.EndColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in column "End".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_EndNull()
            Me(Me.tabledtEmpresa.EndColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for "Bair".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBairNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.BairColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "Bair".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBairNull()
            Me(Me.tabledtEmpresa.BairColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for "Cid".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCidNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.CidColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "Cid".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCidNull()
            Me(Me.tabledtEmpresa.CidColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for "UF".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.UFColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "UF".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUFNull()
            Me(Me.tabledtEmpresa.UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for "Cep".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCepNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.CepColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "Cep".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCepNull()
            Me(Me.tabledtEmpresa.CepColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for "Fone".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFoneNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.FoneColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "Fone".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFoneNull()
            Me(Me.tabledtEmpresa.FoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for "Email".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.EmailColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "Email".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEmailNull()
            Me(Me.tabledtEmpresa.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for "CGC".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCGCNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.CGCColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "CGC".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCGCNull()
            Me(Me.tabledtEmpresa.CGCColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for "IE".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIENull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.IEColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "IE", the last of the 11 null helpers pairs on this row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIENull()
            Me(Me.tabledtEmpresa.IEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class dtParametrosRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning dtParametrosDataTable, captured at construction for access to its cached column
        ''' fields.
        ''' </summary>
        Private tabledtParametros As dtParametrosDataTable
        
        ''' <summary>
        ''' Only the table's row factory calls this Friend constructor, so the cast of Me.Table to
        ''' dtParametrosDataTable holds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtParametros = CType(Me.Table,dtParametrosDataTable)
        End Sub
        
        ''' <summary>
        ''' Returns the stored Date. A DBNull value cannot be converted to Date, so it surfaces as
        ''' StrongTypingException; check IsdtIniNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dtIni() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtParametros.dtIniColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'dtIni' na tabela 'dtParametros' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtParametros.dtIniColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns "dtFim" as a Date. Like dtIni, it throws StrongTypingException when the column
        ''' holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dtFim() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtParametros.dtFimColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'dtFim' na tabela 'dtParametros' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtParametros.dtFimColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns "modelo" as an Integer. DBNull cannot become an Integer, so the getter throws
        ''' StrongTypingException rather than returning 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property modelo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtParametros.modeloColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'modelo' na tabela 'dtParametros' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtParametros.modeloColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when "dtIni" is DBNull. This is the only way to test for a missing value without
        ''' catching StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdtIniNull() As Boolean
            Return Me.IsNull(Me.tabledtParametros.dtIniColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "dtIni". The Date property cannot express this because it only accepts
        ''' Date values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdtIniNull()
            Me(Me.tabledtParametros.dtIniColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "dtFim" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdtFimNull() As Boolean
            Return Me.IsNull(Me.tabledtParametros.dtFimColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "dtFim".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdtFimNull()
            Me(Me.tabledtParametros.dtFimColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "modelo" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmodeloNull() As Boolean
            Return Me.IsNull(Me.tabledtParametros.modeloColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "modelo", which the Integer setter cannot do.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmodeloNull()
            Me(Me.tabledtParametros.modeloColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class dtDados1Row
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning dtDados1DataTable, cached once so each of the 20 properties reaches its column
        ''' without a name lookup.
        ''' </summary>
        Private tabledtDados1 As dtDados1DataTable
        
        ''' <summary>
        ''' Friend constructor reached only through NewRowFromBuilder, which makes the cast of
        ''' Me.Table safe.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtDados1 = CType(Me.Table,dtDados1DataTable)
        End Sub
        
        ''' <summary>
        ''' Integer "ID". Reading DBNull throws StrongTypingException instead of returning 0;
        ''' IsIDNull tests for it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'ID' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String "Origem"; throws StrongTypingException when DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Origem() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.OrigemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Origem' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.OrigemColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer "CBco". A DBNull value throws rather than converting to 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CBco() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.CBcoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CBco' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.CBcoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String "NBco", under the same DBNull rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NBco() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.NBcoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'NBco' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.NBcoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String "DOC", under the same DBNull rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'DOC' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.DOCColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String "Agencia", under the same DBNull rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Agencia() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.AgenciaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Agencia' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.AgenciaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String "CCor", under the same DBNull rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CCor() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.CCorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CCor' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.CCorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date "DMov". A missing date throws StrongTypingException instead of yielding a default
        ''' Date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DMov() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.DMovColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'DMov' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.DMovColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date "DEmis", which throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DEmis() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.DEmisColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'DEmis' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.DEmisColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date "DVenc", which throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DVenc() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.DVencColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'DVenc' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.DVencColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date "DComp", which throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DComp() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.DCompColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'DComp' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.DCompColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String "Natu", under the same DBNull rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Natu() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.NatuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Natu' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.NatuColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double "Valor". DBNull cannot be converted to Double, so IsValorNull should guard reads
        ''' of rows where it may be unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Valor() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.ValorColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Valor' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.ValorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer "COrigem", which throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COrigem() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.COrigemColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'COrigem' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.COrigemColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String "NOrigem", under the same DBNull rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NOrigem() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.NOrigemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'NOrigem' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.NOrigemColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer "CDestino", which throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CDestino() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.CDestinoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CDestino' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.CDestinoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String "NDestino", under the same DBNull rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NDestino() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.NDestinoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'NDestino' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.NDestinoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String "OBS", under the same DBNull rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OBS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.OBSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'OBS' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.OBSColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double "Debito". Its getter reads the Debito column even though that column's caption is
        ''' "Valor".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Debito() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.DebitoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Debito' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.DebitoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double "Credito", which reads its own column, not "Valor", despite the shared caption.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Credito() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtDados1.CreditoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Credito' na tabela 'dtDados1' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDados1.CreditoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when "ID" is DBNull; guards the ID getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.IDColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "ID", which the Integer setter cannot express.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDNull()
            Me(Me.tabledtDados1.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "Origem" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOrigemNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.OrigemColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "Origem".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOrigemNull()
            Me(Me.tabledtDados1.OrigemColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "CBco" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCBcoNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.CBcoColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "CBco".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCBcoNull()
            Me(Me.tabledtDados1.CBcoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "NBco" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNBcoNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.NBcoColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "NBco".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNBcoNull()
            Me(Me.tabledtDados1.NBcoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "DOC" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDOCNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.DOCColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "DOC".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDOCNull()
            Me(Me.tabledtDados1.DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "Agencia" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAgenciaNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.AgenciaColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "Agencia".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAgenciaNull()
            Me(Me.tabledtDados1.AgenciaColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "CCor" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCCorNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.CCorColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "CCor".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCCorNull()
            Me(Me.tabledtDados1.CCorColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "DMov" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDMovNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.DMovColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "DMov", which the Date setter cannot express.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDMovNull()
            Me(Me.tabledtDados1.DMovColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "DEmis" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDEmisNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.DEmisColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "DEmis".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDEmisNull()
            Me(Me.tabledtDados1.DEmisColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "DVenc" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDVencNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.DVencColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "DVenc".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDVencNull()
            Me(Me.tabledtDados1.DVencColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "DComp" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDCompNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.DCompColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "DComp".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDCompNull()
            Me(Me.tabledtDados1.DCompColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "Natu" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNatuNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.NatuColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "Natu".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNatuNull()
            Me(Me.tabledtDados1.NatuColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "Valor" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsValorNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.ValorColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "Valor", which the Double setter cannot express.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetValorNull()
            Me(Me.tabledtDados1.ValorColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "COrigem" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCOrigemNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.COrigemColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "COrigem".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCOrigemNull()
            Me(Me.tabledtDados1.COrigemColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "NOrigem" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNOrigemNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.NOrigemColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "NOrigem".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNOrigemNull()
            Me(Me.tabledtDados1.NOrigemColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "CDestino" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCDestinoNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.CDestinoColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "CDestino".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCDestinoNull()
            Me(Me.tabledtDados1.CDestinoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "NDestino" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNDestinoNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.NDestinoColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "NDestino".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNDestinoNull()
            Me(Me.tabledtDados1.NDestinoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "OBS" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOBSNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.OBSColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "OBS".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOBSNull()
            Me(Me.tabledtDados1.OBSColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "Debito" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDebitoNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.DebitoColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "Debito".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDebitoNull()
            Me(Me.tabledtDados1.DebitoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when "Credito" is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCreditoNull() As Boolean
            Return Me.IsNull(Me.tabledtDados1.CreditoColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in "Credito", the last of the 20 helper pairs on this row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCreditoNull()
            Me(Me.tabledtDados1.CreditoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dtEmpresaRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The typed row the event concerns, as passed by the table's OnRow overrides from the base
        ''' event arguments.
        ''' </summary>
        Private eventRow As dtEmpresaRow
        
        ''' <summary>
        ''' The DataRowAction taken from the base event, such as Add, Change or Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Both values are set only here and exposed read-only, so handlers cannot swap the row or
        ''' action seen by later handlers of the same event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dtEmpresaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' The affected dtEmpresaRow. In Deleted events its current values may no longer be
        ''' readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dtEmpresaRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The action reported by the base event for this change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dtParametrosRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The dtParametrosRow the event concerns.
        ''' </summary>
        Private eventRow As dtParametrosRow
        
        ''' <summary>
        ''' The DataRowAction copied from the base event arguments.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures row and action once; both are read-only afterwards.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dtParametrosRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' The affected dtParametrosRow, already typed so handlers need no cast.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dtParametrosRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The row action for this dtParametros event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dtDados1RowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The dtDados1Row the event concerns.
        ''' </summary>
        Private eventRow As dtDados1Row
        
        ''' <summary>
        ''' The DataRowAction copied from the base event arguments.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures row and action for the dtDados1 events; neither can be changed after
        ''' construction.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dtDados1Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' The affected dtDados1Row, already typed for handlers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dtDados1Row
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The row action for this dtDados1 event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
