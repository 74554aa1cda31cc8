Option Strict Off
Option Explicit On

'''<summary>
'''The rest of the typed DataSet dsDadosFinAr2: the generated members that dsDadosFinAr2.Designer.vb
'''lacks, and the tables the receivables screens add to the report besides dtAreceber_1 and
'''dtPrevisao: the logged-in company (dtEmpresa, filled as on the other report screens) and the
'''client tables dtEndereco, dtEmailCli, dtFoneCli and dtClientes, which every caller hands over
'''empty; they hold the client's code and the data their names call for.
'''</summary>
Partial Public Class dsDadosFinAr2
    Private tabledtAreceber_1 As dtAreceber_1DataTable
    Private tabledtPrevisao As dtPrevisaoDataTable
    Private tabledtEmpresa As dtEmpresaDataTable
    Private tabledtEndereco As dtEnderecoDataTable
    Private tabledtEmailCli As dtEmailCliDataTable
    Private tabledtFoneCli As dtFoneCliDataTable
    Private tabledtClientes As dtClientesDataTable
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
            If (Not (ds.Tables("dtAreceber_1")) Is Nothing) Then
                MyBase.Tables.Add(New dtAreceber_1DataTable(ds.Tables("dtAreceber_1")))
            End If
            If (Not (ds.Tables("dtPrevisao")) Is Nothing) Then
                MyBase.Tables.Add(New dtPrevisaoDataTable(ds.Tables("dtPrevisao")))
            End If
            If (Not (ds.Tables("dtEmpresa")) Is Nothing) Then
                MyBase.Tables.Add(New dtEmpresaDataTable(ds.Tables("dtEmpresa")))
            End If
            If (Not (ds.Tables("dtEndereco")) Is Nothing) Then
                MyBase.Tables.Add(New dtEnderecoDataTable(ds.Tables("dtEndereco")))
            End If
            If (Not (ds.Tables("dtEmailCli")) Is Nothing) Then
                MyBase.Tables.Add(New dtEmailCliDataTable(ds.Tables("dtEmailCli")))
            End If
            If (Not (ds.Tables("dtFoneCli")) Is Nothing) Then
                MyBase.Tables.Add(New dtFoneCliDataTable(ds.Tables("dtFoneCli")))
            End If
            If (Not (ds.Tables("dtClientes")) Is Nothing) Then
                MyBase.Tables.Add(New dtClientesDataTable(ds.Tables("dtClientes")))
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
    Public ReadOnly Property dtAreceber_1() As dtAreceber_1DataTable
        Get
            Return Me.tabledtAreceber_1
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtPrevisao() As dtPrevisaoDataTable
        Get
            Return Me.tabledtPrevisao
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtEmpresa() As dtEmpresaDataTable
        Get
            Return Me.tabledtEmpresa
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtEndereco() As dtEnderecoDataTable
        Get
            Return Me.tabledtEndereco
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtEmailCli() As dtEmailCliDataTable
        Get
            Return Me.tabledtEmailCli
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtFoneCli() As dtFoneCliDataTable
        Get
            Return Me.tabledtFoneCli
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtClientes() As dtClientesDataTable
        Get
            Return Me.tabledtClientes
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
        Dim cln As dsDadosFinAr2 = CType(MyBase.Clone,dsDadosFinAr2)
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
            If (Not (ds.Tables("dtAreceber_1")) Is Nothing) Then
                MyBase.Tables.Add(New dtAreceber_1DataTable(ds.Tables("dtAreceber_1")))
            End If
            If (Not (ds.Tables("dtPrevisao")) Is Nothing) Then
                MyBase.Tables.Add(New dtPrevisaoDataTable(ds.Tables("dtPrevisao")))
            End If
            If (Not (ds.Tables("dtEmpresa")) Is Nothing) Then
                MyBase.Tables.Add(New dtEmpresaDataTable(ds.Tables("dtEmpresa")))
            End If
            If (Not (ds.Tables("dtEndereco")) Is Nothing) Then
                MyBase.Tables.Add(New dtEnderecoDataTable(ds.Tables("dtEndereco")))
            End If
            If (Not (ds.Tables("dtEmailCli")) Is Nothing) Then
                MyBase.Tables.Add(New dtEmailCliDataTable(ds.Tables("dtEmailCli")))
            End If
            If (Not (ds.Tables("dtFoneCli")) Is Nothing) Then
                MyBase.Tables.Add(New dtFoneCliDataTable(ds.Tables("dtFoneCli")))
            End If
            If (Not (ds.Tables("dtClientes")) Is Nothing) Then
                MyBase.Tables.Add(New dtClientesDataTable(ds.Tables("dtClientes")))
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
        Me.tabledtAreceber_1 = CType(MyBase.Tables("dtAreceber_1"),dtAreceber_1DataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtAreceber_1) Is Nothing) Then
                Me.tabledtAreceber_1.InitVars
            End If
        End If
        Me.tabledtPrevisao = CType(MyBase.Tables("dtPrevisao"),dtPrevisaoDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtPrevisao) Is Nothing) Then
                Me.tabledtPrevisao.InitVars
            End If
        End If
        Me.tabledtEmpresa = CType(MyBase.Tables("dtEmpresa"),dtEmpresaDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtEmpresa) Is Nothing) Then
                Me.tabledtEmpresa.InitVars
            End If
        End If
        Me.tabledtEndereco = CType(MyBase.Tables("dtEndereco"),dtEnderecoDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtEndereco) Is Nothing) Then
                Me.tabledtEndereco.InitVars
            End If
        End If
        Me.tabledtEmailCli = CType(MyBase.Tables("dtEmailCli"),dtEmailCliDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtEmailCli) Is Nothing) Then
                Me.tabledtEmailCli.InitVars
            End If
        End If
        Me.tabledtFoneCli = CType(MyBase.Tables("dtFoneCli"),dtFoneCliDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtFoneCli) Is Nothing) Then
                Me.tabledtFoneCli.InitVars
            End If
        End If
        Me.tabledtClientes = CType(MyBase.Tables("dtClientes"),dtClientesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtClientes) Is Nothing) Then
                Me.tabledtClientes.InitVars
            End If
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "dsDadosFinAr2"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsDadosFinAr2.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtAreceber_1 = New dtAreceber_1DataTable
        MyBase.Tables.Add(Me.tabledtAreceber_1)
        Me.tabledtPrevisao = New dtPrevisaoDataTable
        MyBase.Tables.Add(Me.tabledtPrevisao)
        Me.tabledtEmpresa = New dtEmpresaDataTable
        MyBase.Tables.Add(Me.tabledtEmpresa)
        Me.tabledtEndereco = New dtEnderecoDataTable
        MyBase.Tables.Add(Me.tabledtEndereco)
        Me.tabledtEmailCli = New dtEmailCliDataTable
        MyBase.Tables.Add(Me.tabledtEmailCli)
        Me.tabledtFoneCli = New dtFoneCliDataTable
        MyBase.Tables.Add(Me.tabledtFoneCli)
        Me.tabledtClientes = New dtClientesDataTable
        MyBase.Tables.Add(Me.tabledtClientes)
    End Sub

    Private Function ShouldSerializedtAreceber_1() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtPrevisao() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtEmpresa() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtEndereco() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtEmailCli() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtFoneCli() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtClientes() As Boolean
        Return false
    End Function

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub

    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsDadosFinAr2 = New dsDadosFinAr2
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        xs.Add(ds.GetSchemaSerializable)
        Return type
    End Function

    Public Delegate Sub dtAreceber_1RowChangeEventHandler(ByVal sender As Object, ByVal e As dtAreceber_1RowChangeEvent)

    Public Delegate Sub dtPrevisaoRowChangeEventHandler(ByVal sender As Object, ByVal e As dtPrevisaoRowChangeEvent)

    Public Delegate Sub dtEmpresaRowChangeEventHandler(ByVal sender As Object, ByVal e As dtEmpresaRowChangeEvent)

    Public Delegate Sub dtEnderecoRowChangeEventHandler(ByVal sender As Object, ByVal e As dtEnderecoRowChangeEvent)

    Public Delegate Sub dtEmailCliRowChangeEventHandler(ByVal sender As Object, ByVal e As dtEmailCliRowChangeEvent)

    Public Delegate Sub dtFoneCliRowChangeEventHandler(ByVal sender As Object, ByVal e As dtFoneCliRowChangeEvent)

    Public Delegate Sub dtClientesRowChangeEventHandler(ByVal sender As Object, ByVal e As dtClientesRowChangeEvent)

    Partial Public Class dtAreceber_1DataTable
        Public Event dtAreceber_1RowChanging As dtAreceber_1RowChangeEventHandler
        Public Event dtAreceber_1RowChanged As dtAreceber_1RowChangeEventHandler

        Public Sub New()
            MyBase.New
            Me.TableName = "dtAreceber_1"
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

        Public ReadOnly Property SaldoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSaldo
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

        Public ReadOnly Property AtrasoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtraso
            End Get
        End Property

        Public ReadOnly Property JuroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJuro
            End Get
        End Property

        Public ReadOnly Property DPrevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPrev
            End Get
        End Property

        Public ReadOnly Property DocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoc
            End Get
        End Property

        Public ReadOnly Property NNumeroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNNumero
            End Get
        End Property

        Public ReadOnly Property CorrigidoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCorrigido
            End Get
        End Property

        Public ReadOnly Property NCliforColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNClifor
            End Get
        End Property

        Public ReadOnly Property FantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFant
            End Get
        End Property

        Public ReadOnly Property CPFCNPJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPFCNPJ
            End Get
        End Property

        Public ReadOnly Property _CCLiforColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnCCLifor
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

        Public ReadOnly Property ObsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnObs
            End Get
        End Property

        Public ReadOnly Property CepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCep
            End Get
        End Property

        Public ReadOnly Property fone1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfone1
            End Get
        End Property

        Public ReadOnly Property fone2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfone2
            End Get
        End Property

        Public ReadOnly Property fone3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfone3
            End Get
        End Property

        Public ReadOnly Property CContaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCConta
            End Get
        End Property

        Public ReadOnly Property NContaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNConta
            End Get
        End Property

        Public ReadOnly Property CVendColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVend
            End Get
        End Property

        Public ReadOnly Property NVendColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNVend
            End Get
        End Property

        Public ReadOnly Property TolJuroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTolJuro
            End Get
        End Property

        Public ReadOnly Property TDocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDoc
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As dtAreceber_1Row
            Get
                Return CType(Me.Rows(index),dtAreceber_1Row)
            End Get
        End Property
    End Class

    Partial Public Class dtAreceber_1Row
        Inherits Global.System.Data.DataRow

        Private tabledtAreceber_1 As dtAreceber_1DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtAreceber_1 = CType(Me.Table,dtAreceber_1DataTable)
        End Sub

        Public Property CClifor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.CCliforColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CClifor' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.CCliforColumn) = value
            End Set
        End Property

        Public Property Valor() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.ValorColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Valor' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.ValorColumn) = value
            End Set
        End Property

        Public Property Recebido() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.RecebidoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Recebido' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.RecebidoColumn) = value
            End Set
        End Property

        Public Property Saldo() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.SaldoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Saldo' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.SaldoColumn) = value
            End Set
        End Property

        Public Property DEmis() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.DEmisColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEmis' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.DEmisColumn) = value
            End Set
        End Property

        Public Property DVenc() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.DVencColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DVenc' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.DVencColumn) = value
            End Set
        End Property

        Public Property Atraso() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.AtrasoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Atraso' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.AtrasoColumn) = value
            End Set
        End Property

        Public Property Juro() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.JuroColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Juro' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.JuroColumn) = value
            End Set
        End Property

        Public Property DPrev() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.DPrevColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPrev' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.DPrevColumn) = value
            End Set
        End Property

        Public Property Doc() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.DocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Doc' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.DocColumn) = value
            End Set
        End Property

        Public Property NNumero() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.NNumeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NNumero' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.NNumeroColumn) = value
            End Set
        End Property

        Public Property Corrigido() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.CorrigidoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Corrigido' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.CorrigidoColumn) = value
            End Set
        End Property

        Public Property NClifor() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.NCliforColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NClifor' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.NCliforColumn) = value
            End Set
        End Property

        Public Property Fant() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.FantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fant' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.FantColumn) = value
            End Set
        End Property

        Public Property CPFCNPJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.CPFCNPJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPFCNPJ' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.CPFCNPJColumn) = value
            End Set
        End Property

        Public Property _CCLifor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1._CCLiforColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CCLifor' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1._CCLiforColumn) = value
            End Set
        End Property

        Public Property _End() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.EndColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'End' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.EndColumn) = value
            End Set
        End Property

        Public Property Bair() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.BairColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bair' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.BairColumn) = value
            End Set
        End Property

        Public Property Cid() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.CidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cid' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.CidColumn) = value
            End Set
        End Property

        Public Property UF() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.UFColumn) = value
            End Set
        End Property

        Public Property Obs() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.ObsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Obs' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.ObsColumn) = value
            End Set
        End Property

        Public Property Cep() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.CepColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cep' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.CepColumn) = value
            End Set
        End Property

        Public Property fone1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.fone1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fone1' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.fone1Column) = value
            End Set
        End Property

        Public Property fone2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.fone2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fone2' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.fone2Column) = value
            End Set
        End Property

        Public Property fone3() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.fone3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fone3' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.fone3Column) = value
            End Set
        End Property

        Public Property CConta() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.CContaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CConta' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.CContaColumn) = value
            End Set
        End Property

        Public Property NConta() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.NContaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NConta' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.NContaColumn) = value
            End Set
        End Property

        Public Property CVend() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.CVendColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CVend' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.CVendColumn) = value
            End Set
        End Property

        Public Property NVend() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.NVendColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NVend' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.NVendColumn) = value
            End Set
        End Property

        Public Property TolJuro() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.TolJuroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TolJuro' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.TolJuroColumn) = value
            End Set
        End Property

        Public Property TDoc() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtAreceber_1.TDocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDoc' in table 'dtAreceber_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtAreceber_1.TDocColumn) = value
            End Set
        End Property

        Public Function IsCCliforNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.CCliforColumn)
        End Function

        Public Sub SetCCliforNull()
            Me(Me.tabledtAreceber_1.CCliforColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsValorNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.ValorColumn)
        End Function

        Public Sub SetValorNull()
            Me(Me.tabledtAreceber_1.ValorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRecebidoNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.RecebidoColumn)
        End Function

        Public Sub SetRecebidoNull()
            Me(Me.tabledtAreceber_1.RecebidoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSaldoNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.SaldoColumn)
        End Function

        Public Sub SetSaldoNull()
            Me(Me.tabledtAreceber_1.SaldoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDEmisNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.DEmisColumn)
        End Function

        Public Sub SetDEmisNull()
            Me(Me.tabledtAreceber_1.DEmisColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDVencNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.DVencColumn)
        End Function

        Public Sub SetDVencNull()
            Me(Me.tabledtAreceber_1.DVencColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAtrasoNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.AtrasoColumn)
        End Function

        Public Sub SetAtrasoNull()
            Me(Me.tabledtAreceber_1.AtrasoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsJuroNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.JuroColumn)
        End Function

        Public Sub SetJuroNull()
            Me(Me.tabledtAreceber_1.JuroColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDPrevNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.DPrevColumn)
        End Function

        Public Sub SetDPrevNull()
            Me(Me.tabledtAreceber_1.DPrevColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDocNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.DocColumn)
        End Function

        Public Sub SetDocNull()
            Me(Me.tabledtAreceber_1.DocColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNNumeroNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.NNumeroColumn)
        End Function

        Public Sub SetNNumeroNull()
            Me(Me.tabledtAreceber_1.NNumeroColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCorrigidoNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.CorrigidoColumn)
        End Function

        Public Sub SetCorrigidoNull()
            Me(Me.tabledtAreceber_1.CorrigidoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNCliforNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.NCliforColumn)
        End Function

        Public Sub SetNCliforNull()
            Me(Me.tabledtAreceber_1.NCliforColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFantNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.FantColumn)
        End Function

        Public Sub SetFantNull()
            Me(Me.tabledtAreceber_1.FantColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCPFCNPJNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.CPFCNPJColumn)
        End Function

        Public Sub SetCPFCNPJNull()
            Me(Me.tabledtAreceber_1.CPFCNPJColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function Is_CCLiforNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1._CCLiforColumn)
        End Function

        Public Sub Set_CCLiforNull()
            Me(Me.tabledtAreceber_1._CCLiforColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function Is_EndNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.EndColumn)
        End Function

        Public Sub Set_EndNull()
            Me(Me.tabledtAreceber_1.EndColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBairNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.BairColumn)
        End Function

        Public Sub SetBairNull()
            Me(Me.tabledtAreceber_1.BairColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCidNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.CidColumn)
        End Function

        Public Sub SetCidNull()
            Me(Me.tabledtAreceber_1.CidColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.UFColumn)
        End Function

        Public Sub SetUFNull()
            Me(Me.tabledtAreceber_1.UFColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsObsNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.ObsColumn)
        End Function

        Public Sub SetObsNull()
            Me(Me.tabledtAreceber_1.ObsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCepNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.CepColumn)
        End Function

        Public Sub SetCepNull()
            Me(Me.tabledtAreceber_1.CepColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function Isfone1Null() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.fone1Column)
        End Function

        Public Sub Setfone1Null()
            Me(Me.tabledtAreceber_1.fone1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function Isfone2Null() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.fone2Column)
        End Function

        Public Sub Setfone2Null()
            Me(Me.tabledtAreceber_1.fone2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function Isfone3Null() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.fone3Column)
        End Function

        Public Sub Setfone3Null()
            Me(Me.tabledtAreceber_1.fone3Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCContaNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.CContaColumn)
        End Function

        Public Sub SetCContaNull()
            Me(Me.tabledtAreceber_1.CContaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNContaNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.NContaColumn)
        End Function

        Public Sub SetNContaNull()
            Me(Me.tabledtAreceber_1.NContaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCVendNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.CVendColumn)
        End Function

        Public Sub SetCVendNull()
            Me(Me.tabledtAreceber_1.CVendColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNVendNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.NVendColumn)
        End Function

        Public Sub SetNVendNull()
            Me(Me.tabledtAreceber_1.NVendColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTolJuroNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.TolJuroColumn)
        End Function

        Public Sub SetTolJuroNull()
            Me(Me.tabledtAreceber_1.TolJuroColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTDocNull() As Boolean
            Return Me.IsNull(Me.tabledtAreceber_1.TDocColumn)
        End Function

        Public Sub SetTDocNull()
            Me(Me.tabledtAreceber_1.TDocColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtAreceber_1RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtAreceber_1Row
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtAreceber_1Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtAreceber_1Row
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

    Partial Public Class dtPrevisaoDataTable
        Public Event dtPrevisaoRowDeleting As dtPrevisaoRowChangeEventHandler
        Public Event dtPrevisaoRowDeleted As dtPrevisaoRowChangeEventHandler

        Public Overloads Sub AdddtPrevisaoRow(ByVal row As dtPrevisaoRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AdddtPrevisaoRow(ByVal Doc As String, ByVal DataHora As String, ByVal Previsao As String, ByVal Informacoes As String, ByVal Usuario As String) As dtPrevisaoRow
            Dim rowdtPrevisaoRow As dtPrevisaoRow = CType(Me.NewRow,dtPrevisaoRow)
            Dim columnValuesArray() As Object = New Object() {Doc, DataHora, Previsao, Informacoes, Usuario}
            rowdtPrevisaoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtPrevisaoRow)
            Return rowdtPrevisaoRow
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtPrevisaoDataTable = CType(MyBase.Clone,dtPrevisaoDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtPrevisaoDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDoc = MyBase.Columns("Doc")
            Me.columnDataHora = MyBase.Columns("DataHora")
            Me.columnPrevisao = MyBase.Columns("Previsao")
            Me.columnInformacoes = MyBase.Columns("Informacoes")
            Me.columnUsuario = MyBase.Columns("Usuario")
        End Sub

        Private Sub InitClass()
            Me.columnDoc = New Global.System.Data.DataColumn("Doc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoc)
            Me.columnDataHora = New Global.System.Data.DataColumn("DataHora", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataHora)
            Me.columnPrevisao = New Global.System.Data.DataColumn("Previsao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrevisao)
            Me.columnInformacoes = New Global.System.Data.DataColumn("Informacoes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInformacoes)
            Me.columnUsuario = New Global.System.Data.DataColumn("Usuario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsuario)
        End Sub

        Public Function NewdtPrevisaoRow() As dtPrevisaoRow
            Return CType(Me.NewRow,dtPrevisaoRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtPrevisaoRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtPrevisaoRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtPrevisaoRowChanged(Me, New dtPrevisaoRowChangeEvent(CType(e.Row,dtPrevisaoRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtPrevisaoRowChanging(Me, New dtPrevisaoRowChangeEvent(CType(e.Row,dtPrevisaoRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtPrevisaoRowDeleted(Me, New dtPrevisaoRowChangeEvent(CType(e.Row,dtPrevisaoRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtPrevisaoRowDeleting(Me, New dtPrevisaoRowChangeEvent(CType(e.Row,dtPrevisaoRow), e.Action))
        End Sub

        Public Sub RemovedtPrevisaoRow(ByVal row As dtPrevisaoRow)
            Me.Rows.Remove(row)
        End Sub

        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsDadosFinAr2 = New dsDadosFinAr2()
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
            attribute2.FixedValue = "dtPrevisaoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            xs.Add(ds.GetSchemaSerializable)
            Return type
        End Function
    End Class

    Partial Public Class dtPrevisaoRow
        Inherits Global.System.Data.DataRow

        Private tabledtPrevisao As dtPrevisaoDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtPrevisao = CType(Me.Table,dtPrevisaoDataTable)
        End Sub

        Public Property Doc() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrevisao.DocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Doc' in table 'dtPrevisao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrevisao.DocColumn) = value
            End Set
        End Property

        Public Property DataHora() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrevisao.DataHoraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataHora' in table 'dtPrevisao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrevisao.DataHoraColumn) = value
            End Set
        End Property

        Public Property Previsao() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrevisao.PrevisaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Previsao' in table 'dtPrevisao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrevisao.PrevisaoColumn) = value
            End Set
        End Property

        Public Property Informacoes() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrevisao.InformacoesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Informacoes' in table 'dtPrevisao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrevisao.InformacoesColumn) = value
            End Set
        End Property

        Public Property Usuario() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrevisao.UsuarioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Usuario' in table 'dtPrevisao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrevisao.UsuarioColumn) = value
            End Set
        End Property

        Public Function IsDocNull() As Boolean
            Return Me.IsNull(Me.tabledtPrevisao.DocColumn)
        End Function

        Public Sub SetDocNull()
            Me(Me.tabledtPrevisao.DocColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDataHoraNull() As Boolean
            Return Me.IsNull(Me.tabledtPrevisao.DataHoraColumn)
        End Function

        Public Sub SetDataHoraNull()
            Me(Me.tabledtPrevisao.DataHoraColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrevisaoNull() As Boolean
            Return Me.IsNull(Me.tabledtPrevisao.PrevisaoColumn)
        End Function

        Public Sub SetPrevisaoNull()
            Me(Me.tabledtPrevisao.PrevisaoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsInformacoesNull() As Boolean
            Return Me.IsNull(Me.tabledtPrevisao.InformacoesColumn)
        End Function

        Public Sub SetInformacoesNull()
            Me(Me.tabledtPrevisao.InformacoesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUsuarioNull() As Boolean
            Return Me.IsNull(Me.tabledtPrevisao.UsuarioColumn)
        End Function

        Public Sub SetUsuarioNull()
            Me(Me.tabledtPrevisao.UsuarioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtPrevisaoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtPrevisaoRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtPrevisaoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtPrevisaoRow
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
            Dim ds As dsDadosFinAr2 = New dsDadosFinAr2()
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

        Public Function Is_EndNull() As Boolean
            Return Me.IsNull(Me.tabledtEmpresa.EndColumn)
        End Function

        Public Sub Set_EndNull()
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

    Partial Public Class dtEnderecoDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtEnderecoRow)

        Private columnCClifor As Global.System.Data.DataColumn
        Private columnEnd As Global.System.Data.DataColumn
        Private columnBair As Global.System.Data.DataColumn
        Private columnCid As Global.System.Data.DataColumn
        Private columnUF As Global.System.Data.DataColumn
        Private columnCep As Global.System.Data.DataColumn
        Public Event dtEnderecoRowChanging As dtEnderecoRowChangeEventHandler
        Public Event dtEnderecoRowChanged As dtEnderecoRowChangeEventHandler
        Public Event dtEnderecoRowDeleting As dtEnderecoRowChangeEventHandler
        Public Event dtEnderecoRowDeleted As dtEnderecoRowChangeEventHandler

        Public Sub New()
            MyBase.New
            Me.TableName = "dtEndereco"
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

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As dtEnderecoRow
            Get
                Return CType(Me.Rows(index),dtEnderecoRow)
            End Get
        End Property

        Public Overloads Sub AdddtEnderecoRow(ByVal row As dtEnderecoRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AdddtEnderecoRow(ByVal CClifor As Integer, ByVal _End As String, ByVal Bair As String, ByVal Cid As String, ByVal UF As String, ByVal Cep As String) As dtEnderecoRow
            Dim rowdtEnderecoRow As dtEnderecoRow = CType(Me.NewRow,dtEnderecoRow)
            Dim columnValuesArray() As Object = New Object() {CClifor, _End, Bair, Cid, UF, Cep}
            rowdtEnderecoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtEnderecoRow)
            Return rowdtEnderecoRow
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtEnderecoDataTable = CType(MyBase.Clone,dtEnderecoDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtEnderecoDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCClifor = MyBase.Columns("CClifor")
            Me.columnEnd = MyBase.Columns("End")
            Me.columnBair = MyBase.Columns("Bair")
            Me.columnCid = MyBase.Columns("Cid")
            Me.columnUF = MyBase.Columns("UF")
            Me.columnCep = MyBase.Columns("Cep")
        End Sub

        Private Sub InitClass()
            Me.columnCClifor = New Global.System.Data.DataColumn("CClifor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCClifor)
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
        End Sub

        Public Function NewdtEnderecoRow() As dtEnderecoRow
            Return CType(Me.NewRow,dtEnderecoRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtEnderecoRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtEnderecoRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtEnderecoRowChanged(Me, New dtEnderecoRowChangeEvent(CType(e.Row,dtEnderecoRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtEnderecoRowChanging(Me, New dtEnderecoRowChangeEvent(CType(e.Row,dtEnderecoRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtEnderecoRowDeleted(Me, New dtEnderecoRowChangeEvent(CType(e.Row,dtEnderecoRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtEnderecoRowDeleting(Me, New dtEnderecoRowChangeEvent(CType(e.Row,dtEnderecoRow), e.Action))
        End Sub

        Public Sub RemovedtEnderecoRow(ByVal row As dtEnderecoRow)
            Me.Rows.Remove(row)
        End Sub

        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsDadosFinAr2 = New dsDadosFinAr2()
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
            attribute2.FixedValue = "dtEnderecoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            xs.Add(ds.GetSchemaSerializable)
            Return type
        End Function
    End Class

    Partial Public Class dtEnderecoRow
        Inherits Global.System.Data.DataRow

        Private tabledtEndereco As dtEnderecoDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtEndereco = CType(Me.Table,dtEnderecoDataTable)
        End Sub

        Public Property CClifor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtEndereco.CCliforColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CClifor' in table 'dtEndereco' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEndereco.CCliforColumn) = value
            End Set
        End Property

        Public Property _End() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEndereco.EndColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'End' in table 'dtEndereco' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEndereco.EndColumn) = value
            End Set
        End Property

        Public Property Bair() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEndereco.BairColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bair' in table 'dtEndereco' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEndereco.BairColumn) = value
            End Set
        End Property

        Public Property Cid() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEndereco.CidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cid' in table 'dtEndereco' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEndereco.CidColumn) = value
            End Set
        End Property

        Public Property UF() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEndereco.UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF' in table 'dtEndereco' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEndereco.UFColumn) = value
            End Set
        End Property

        Public Property Cep() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEndereco.CepColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cep' in table 'dtEndereco' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEndereco.CepColumn) = value
            End Set
        End Property

        Public Function IsCCliforNull() As Boolean
            Return Me.IsNull(Me.tabledtEndereco.CCliforColumn)
        End Function

        Public Sub SetCCliforNull()
            Me(Me.tabledtEndereco.CCliforColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function Is_EndNull() As Boolean
            Return Me.IsNull(Me.tabledtEndereco.EndColumn)
        End Function

        Public Sub Set_EndNull()
            Me(Me.tabledtEndereco.EndColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBairNull() As Boolean
            Return Me.IsNull(Me.tabledtEndereco.BairColumn)
        End Function

        Public Sub SetBairNull()
            Me(Me.tabledtEndereco.BairColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCidNull() As Boolean
            Return Me.IsNull(Me.tabledtEndereco.CidColumn)
        End Function

        Public Sub SetCidNull()
            Me(Me.tabledtEndereco.CidColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tabledtEndereco.UFColumn)
        End Function

        Public Sub SetUFNull()
            Me(Me.tabledtEndereco.UFColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCepNull() As Boolean
            Return Me.IsNull(Me.tabledtEndereco.CepColumn)
        End Function

        Public Sub SetCepNull()
            Me(Me.tabledtEndereco.CepColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtEnderecoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtEnderecoRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtEnderecoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtEnderecoRow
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

    Partial Public Class dtEmailCliDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtEmailCliRow)

        Private columnCClifor As Global.System.Data.DataColumn
        Private columnEmail As Global.System.Data.DataColumn
        Public Event dtEmailCliRowChanging As dtEmailCliRowChangeEventHandler
        Public Event dtEmailCliRowChanged As dtEmailCliRowChangeEventHandler
        Public Event dtEmailCliRowDeleting As dtEmailCliRowChangeEventHandler
        Public Event dtEmailCliRowDeleted As dtEmailCliRowChangeEventHandler

        Public Sub New()
            MyBase.New
            Me.TableName = "dtEmailCli"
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

        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As dtEmailCliRow
            Get
                Return CType(Me.Rows(index),dtEmailCliRow)
            End Get
        End Property

        Public Overloads Sub AdddtEmailCliRow(ByVal row As dtEmailCliRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AdddtEmailCliRow(ByVal CClifor As Integer, ByVal Email As String) As dtEmailCliRow
            Dim rowdtEmailCliRow As dtEmailCliRow = CType(Me.NewRow,dtEmailCliRow)
            Dim columnValuesArray() As Object = New Object() {CClifor, Email}
            rowdtEmailCliRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtEmailCliRow)
            Return rowdtEmailCliRow
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtEmailCliDataTable = CType(MyBase.Clone,dtEmailCliDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtEmailCliDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCClifor = MyBase.Columns("CClifor")
            Me.columnEmail = MyBase.Columns("Email")
        End Sub

        Private Sub InitClass()
            Me.columnCClifor = New Global.System.Data.DataColumn("CClifor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCClifor)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
        End Sub

        Public Function NewdtEmailCliRow() As dtEmailCliRow
            Return CType(Me.NewRow,dtEmailCliRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtEmailCliRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtEmailCliRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtEmailCliRowChanged(Me, New dtEmailCliRowChangeEvent(CType(e.Row,dtEmailCliRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtEmailCliRowChanging(Me, New dtEmailCliRowChangeEvent(CType(e.Row,dtEmailCliRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtEmailCliRowDeleted(Me, New dtEmailCliRowChangeEvent(CType(e.Row,dtEmailCliRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtEmailCliRowDeleting(Me, New dtEmailCliRowChangeEvent(CType(e.Row,dtEmailCliRow), e.Action))
        End Sub

        Public Sub RemovedtEmailCliRow(ByVal row As dtEmailCliRow)
            Me.Rows.Remove(row)
        End Sub

        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsDadosFinAr2 = New dsDadosFinAr2()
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
            attribute2.FixedValue = "dtEmailCliDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            xs.Add(ds.GetSchemaSerializable)
            Return type
        End Function
    End Class

    Partial Public Class dtEmailCliRow
        Inherits Global.System.Data.DataRow

        Private tabledtEmailCli As dtEmailCliDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtEmailCli = CType(Me.Table,dtEmailCliDataTable)
        End Sub

        Public Property CClifor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtEmailCli.CCliforColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CClifor' in table 'dtEmailCli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmailCli.CCliforColumn) = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEmailCli.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'dtEmailCli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEmailCli.EmailColumn) = value
            End Set
        End Property

        Public Function IsCCliforNull() As Boolean
            Return Me.IsNull(Me.tabledtEmailCli.CCliforColumn)
        End Function

        Public Sub SetCCliforNull()
            Me(Me.tabledtEmailCli.CCliforColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tabledtEmailCli.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tabledtEmailCli.EmailColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtEmailCliRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtEmailCliRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtEmailCliRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtEmailCliRow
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

    Partial Public Class dtFoneCliDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtFoneCliRow)

        Private columnCClifor As Global.System.Data.DataColumn
        Private columnFone As Global.System.Data.DataColumn
        Public Event dtFoneCliRowChanging As dtFoneCliRowChangeEventHandler
        Public Event dtFoneCliRowChanged As dtFoneCliRowChangeEventHandler
        Public Event dtFoneCliRowDeleting As dtFoneCliRowChangeEventHandler
        Public Event dtFoneCliRowDeleted As dtFoneCliRowChangeEventHandler

        Public Sub New()
            MyBase.New
            Me.TableName = "dtFoneCli"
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

        Public ReadOnly Property FoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFone
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As dtFoneCliRow
            Get
                Return CType(Me.Rows(index),dtFoneCliRow)
            End Get
        End Property

        Public Overloads Sub AdddtFoneCliRow(ByVal row As dtFoneCliRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AdddtFoneCliRow(ByVal CClifor As Integer, ByVal Fone As String) As dtFoneCliRow
            Dim rowdtFoneCliRow As dtFoneCliRow = CType(Me.NewRow,dtFoneCliRow)
            Dim columnValuesArray() As Object = New Object() {CClifor, Fone}
            rowdtFoneCliRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtFoneCliRow)
            Return rowdtFoneCliRow
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtFoneCliDataTable = CType(MyBase.Clone,dtFoneCliDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtFoneCliDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCClifor = MyBase.Columns("CClifor")
            Me.columnFone = MyBase.Columns("Fone")
        End Sub

        Private Sub InitClass()
            Me.columnCClifor = New Global.System.Data.DataColumn("CClifor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCClifor)
            Me.columnFone = New Global.System.Data.DataColumn("Fone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFone)
        End Sub

        Public Function NewdtFoneCliRow() As dtFoneCliRow
            Return CType(Me.NewRow,dtFoneCliRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtFoneCliRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtFoneCliRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtFoneCliRowChanged(Me, New dtFoneCliRowChangeEvent(CType(e.Row,dtFoneCliRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtFoneCliRowChanging(Me, New dtFoneCliRowChangeEvent(CType(e.Row,dtFoneCliRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtFoneCliRowDeleted(Me, New dtFoneCliRowChangeEvent(CType(e.Row,dtFoneCliRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtFoneCliRowDeleting(Me, New dtFoneCliRowChangeEvent(CType(e.Row,dtFoneCliRow), e.Action))
        End Sub

        Public Sub RemovedtFoneCliRow(ByVal row As dtFoneCliRow)
            Me.Rows.Remove(row)
        End Sub

        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsDadosFinAr2 = New dsDadosFinAr2()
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
            attribute2.FixedValue = "dtFoneCliDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            xs.Add(ds.GetSchemaSerializable)
            Return type
        End Function
    End Class

    Partial Public Class dtFoneCliRow
        Inherits Global.System.Data.DataRow

        Private tabledtFoneCli As dtFoneCliDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtFoneCli = CType(Me.Table,dtFoneCliDataTable)
        End Sub

        Public Property CClifor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtFoneCli.CCliforColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CClifor' in table 'dtFoneCli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFoneCli.CCliforColumn) = value
            End Set
        End Property

        Public Property Fone() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFoneCli.FoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fone' in table 'dtFoneCli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFoneCli.FoneColumn) = value
            End Set
        End Property

        Public Function IsCCliforNull() As Boolean
            Return Me.IsNull(Me.tabledtFoneCli.CCliforColumn)
        End Function

        Public Sub SetCCliforNull()
            Me(Me.tabledtFoneCli.CCliforColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFoneNull() As Boolean
            Return Me.IsNull(Me.tabledtFoneCli.FoneColumn)
        End Function

        Public Sub SetFoneNull()
            Me(Me.tabledtFoneCli.FoneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtFoneCliRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtFoneCliRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtFoneCliRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtFoneCliRow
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

    Partial Public Class dtClientesDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtClientesRow)

        Private columnCClifor As Global.System.Data.DataColumn
        Private columnNClifor As Global.System.Data.DataColumn
        Private columnFant As Global.System.Data.DataColumn
        Private columnCPFCNPJ As Global.System.Data.DataColumn
        Public Event dtClientesRowChanging As dtClientesRowChangeEventHandler
        Public Event dtClientesRowChanged As dtClientesRowChangeEventHandler
        Public Event dtClientesRowDeleting As dtClientesRowChangeEventHandler
        Public Event dtClientesRowDeleted As dtClientesRowChangeEventHandler

        Public Sub New()
            MyBase.New
            Me.TableName = "dtClientes"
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

        Public ReadOnly Property FantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFant
            End Get
        End Property

        Public ReadOnly Property CPFCNPJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPFCNPJ
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As dtClientesRow
            Get
                Return CType(Me.Rows(index),dtClientesRow)
            End Get
        End Property

        Public Overloads Sub AdddtClientesRow(ByVal row As dtClientesRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AdddtClientesRow(ByVal CClifor As Integer, ByVal NClifor As String, ByVal Fant As String, ByVal CPFCNPJ As String) As dtClientesRow
            Dim rowdtClientesRow As dtClientesRow = CType(Me.NewRow,dtClientesRow)
            Dim columnValuesArray() As Object = New Object() {CClifor, NClifor, Fant, CPFCNPJ}
            rowdtClientesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtClientesRow)
            Return rowdtClientesRow
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtClientesDataTable = CType(MyBase.Clone,dtClientesDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtClientesDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCClifor = MyBase.Columns("CClifor")
            Me.columnNClifor = MyBase.Columns("NClifor")
            Me.columnFant = MyBase.Columns("Fant")
            Me.columnCPFCNPJ = MyBase.Columns("CPFCNPJ")
        End Sub

        Private Sub InitClass()
            Me.columnCClifor = New Global.System.Data.DataColumn("CClifor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCClifor)
            Me.columnNClifor = New Global.System.Data.DataColumn("NClifor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNClifor)
            Me.columnFant = New Global.System.Data.DataColumn("Fant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFant)
            Me.columnCPFCNPJ = New Global.System.Data.DataColumn("CPFCNPJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPFCNPJ)
        End Sub

        Public Function NewdtClientesRow() As dtClientesRow
            Return CType(Me.NewRow,dtClientesRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtClientesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtClientesRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtClientesRowChanged(Me, New dtClientesRowChangeEvent(CType(e.Row,dtClientesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtClientesRowChanging(Me, New dtClientesRowChangeEvent(CType(e.Row,dtClientesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtClientesRowDeleted(Me, New dtClientesRowChangeEvent(CType(e.Row,dtClientesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtClientesRowDeleting(Me, New dtClientesRowChangeEvent(CType(e.Row,dtClientesRow), e.Action))
        End Sub

        Public Sub RemovedtClientesRow(ByVal row As dtClientesRow)
            Me.Rows.Remove(row)
        End Sub

        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsDadosFinAr2 = New dsDadosFinAr2()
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
            attribute2.FixedValue = "dtClientesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            xs.Add(ds.GetSchemaSerializable)
            Return type
        End Function
    End Class

    Partial Public Class dtClientesRow
        Inherits Global.System.Data.DataRow

        Private tabledtClientes As dtClientesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtClientes = CType(Me.Table,dtClientesDataTable)
        End Sub

        Public Property CClifor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtClientes.CCliforColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CClifor' in table 'dtClientes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtClientes.CCliforColumn) = value
            End Set
        End Property

        Public Property NClifor() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtClientes.NCliforColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NClifor' in table 'dtClientes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtClientes.NCliforColumn) = value
            End Set
        End Property

        Public Property Fant() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtClientes.FantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fant' in table 'dtClientes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtClientes.FantColumn) = value
            End Set
        End Property

        Public Property CPFCNPJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtClientes.CPFCNPJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPFCNPJ' in table 'dtClientes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtClientes.CPFCNPJColumn) = value
            End Set
        End Property

        Public Function IsCCliforNull() As Boolean
            Return Me.IsNull(Me.tabledtClientes.CCliforColumn)
        End Function

        Public Sub SetCCliforNull()
            Me(Me.tabledtClientes.CCliforColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNCliforNull() As Boolean
            Return Me.IsNull(Me.tabledtClientes.NCliforColumn)
        End Function

        Public Sub SetNCliforNull()
            Me(Me.tabledtClientes.NCliforColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFantNull() As Boolean
            Return Me.IsNull(Me.tabledtClientes.FantColumn)
        End Function

        Public Sub SetFantNull()
            Me(Me.tabledtClientes.FantColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCPFCNPJNull() As Boolean
            Return Me.IsNull(Me.tabledtClientes.CPFCNPJColumn)
        End Function

        Public Sub SetCPFCNPJNull()
            Me(Me.tabledtClientes.CPFCNPJColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtClientesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtClientesRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtClientesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtClientesRow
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
