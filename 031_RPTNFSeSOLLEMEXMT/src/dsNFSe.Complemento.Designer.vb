Option Strict Off
Option Explicit On

'''<summary>
'''The rest of the typed DataSet dsNFSe: the generated members that its other Designer files
'''lack (the data set itself, rows, events, and the table members missing there).
'''</summary>
Partial Public Class dsNFSe
    Private tabledtInfNFSe As dtInfNFSeDataTable
    Private tabledtValoresNFSe As dtValoresNFSeDataTable
    Private tabledtIdentificacaoPrestador As dtIdentificacaoPrestadorDataTable
    Private tabledtIdentificacaoTomador As dtIdentificacaoTomadorDataTable
    Private tabledtServicos As dtServicosDataTable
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
            If (Not (ds.Tables("dtInfNFSe")) Is Nothing) Then
                MyBase.Tables.Add(New dtInfNFSeDataTable(ds.Tables("dtInfNFSe")))
            End If
            If (Not (ds.Tables("dtValoresNFSe")) Is Nothing) Then
                MyBase.Tables.Add(New dtValoresNFSeDataTable(ds.Tables("dtValoresNFSe")))
            End If
            If (Not (ds.Tables("dtIdentificacaoPrestador")) Is Nothing) Then
                MyBase.Tables.Add(New dtIdentificacaoPrestadorDataTable(ds.Tables("dtIdentificacaoPrestador")))
            End If
            If (Not (ds.Tables("dtIdentificacaoTomador")) Is Nothing) Then
                MyBase.Tables.Add(New dtIdentificacaoTomadorDataTable(ds.Tables("dtIdentificacaoTomador")))
            End If
            If (Not (ds.Tables("dtServicos")) Is Nothing) Then
                MyBase.Tables.Add(New dtServicosDataTable(ds.Tables("dtServicos")))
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
    Public ReadOnly Property dtInfNFSe() As dtInfNFSeDataTable
        Get
            Return Me.tabledtInfNFSe
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtValoresNFSe() As dtValoresNFSeDataTable
        Get
            Return Me.tabledtValoresNFSe
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtIdentificacaoPrestador() As dtIdentificacaoPrestadorDataTable
        Get
            Return Me.tabledtIdentificacaoPrestador
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtIdentificacaoTomador() As dtIdentificacaoTomadorDataTable
        Get
            Return Me.tabledtIdentificacaoTomador
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtServicos() As dtServicosDataTable
        Get
            Return Me.tabledtServicos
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
        Dim cln As dsNFSe = CType(MyBase.Clone,dsNFSe)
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
            If (Not (ds.Tables("dtInfNFSe")) Is Nothing) Then
                MyBase.Tables.Add(New dtInfNFSeDataTable(ds.Tables("dtInfNFSe")))
            End If
            If (Not (ds.Tables("dtValoresNFSe")) Is Nothing) Then
                MyBase.Tables.Add(New dtValoresNFSeDataTable(ds.Tables("dtValoresNFSe")))
            End If
            If (Not (ds.Tables("dtIdentificacaoPrestador")) Is Nothing) Then
                MyBase.Tables.Add(New dtIdentificacaoPrestadorDataTable(ds.Tables("dtIdentificacaoPrestador")))
            End If
            If (Not (ds.Tables("dtIdentificacaoTomador")) Is Nothing) Then
                MyBase.Tables.Add(New dtIdentificacaoTomadorDataTable(ds.Tables("dtIdentificacaoTomador")))
            End If
            If (Not (ds.Tables("dtServicos")) Is Nothing) Then
                MyBase.Tables.Add(New dtServicosDataTable(ds.Tables("dtServicos")))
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
        Me.tabledtInfNFSe = CType(MyBase.Tables("dtInfNFSe"),dtInfNFSeDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtInfNFSe) Is Nothing) Then
                Me.tabledtInfNFSe.InitVars
            End If
        End If
        Me.tabledtValoresNFSe = CType(MyBase.Tables("dtValoresNFSe"),dtValoresNFSeDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtValoresNFSe) Is Nothing) Then
                Me.tabledtValoresNFSe.InitVars
            End If
        End If
        Me.tabledtIdentificacaoPrestador = CType(MyBase.Tables("dtIdentificacaoPrestador"),dtIdentificacaoPrestadorDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtIdentificacaoPrestador) Is Nothing) Then
                Me.tabledtIdentificacaoPrestador.InitVars
            End If
        End If
        Me.tabledtIdentificacaoTomador = CType(MyBase.Tables("dtIdentificacaoTomador"),dtIdentificacaoTomadorDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtIdentificacaoTomador) Is Nothing) Then
                Me.tabledtIdentificacaoTomador.InitVars
            End If
        End If
        Me.tabledtServicos = CType(MyBase.Tables("dtServicos"),dtServicosDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtServicos) Is Nothing) Then
                Me.tabledtServicos.InitVars
            End If
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "dsNFSe"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsNFSe.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtInfNFSe = New dtInfNFSeDataTable
        MyBase.Tables.Add(Me.tabledtInfNFSe)
        Me.tabledtValoresNFSe = New dtValoresNFSeDataTable
        MyBase.Tables.Add(Me.tabledtValoresNFSe)
        Me.tabledtIdentificacaoPrestador = New dtIdentificacaoPrestadorDataTable
        MyBase.Tables.Add(Me.tabledtIdentificacaoPrestador)
        Me.tabledtIdentificacaoTomador = New dtIdentificacaoTomadorDataTable
        MyBase.Tables.Add(Me.tabledtIdentificacaoTomador)
        Me.tabledtServicos = New dtServicosDataTable
        MyBase.Tables.Add(Me.tabledtServicos)
    End Sub

    Private Function ShouldSerializedtInfNFSe() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtValoresNFSe() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtIdentificacaoPrestador() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtIdentificacaoTomador() As Boolean
        Return false
    End Function

    Private Function ShouldSerializedtServicos() As Boolean
        Return false
    End Function

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub

    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsNFSe = New dsNFSe
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        xs.Add(ds.GetSchemaSerializable)
        Return type
    End Function

    Public Delegate Sub dtInfNFSeRowChangeEventHandler(ByVal sender As Object, ByVal e As dtInfNFSeRowChangeEvent)

    Public Delegate Sub dtValoresNFSeRowChangeEventHandler(ByVal sender As Object, ByVal e As dtValoresNFSeRowChangeEvent)

    Public Delegate Sub dtIdentificacaoPrestadorRowChangeEventHandler(ByVal sender As Object, ByVal e As dtIdentificacaoPrestadorRowChangeEvent)

    Public Delegate Sub dtIdentificacaoTomadorRowChangeEventHandler(ByVal sender As Object, ByVal e As dtIdentificacaoTomadorRowChangeEvent)

    Public Delegate Sub dtServicosRowChangeEventHandler(ByVal sender As Object, ByVal e As dtServicosRowChangeEvent)

    Partial Public Class dtInfNFSeDataTable
        Public Event dtInfNFSeRowChanging As dtInfNFSeRowChangeEventHandler
        Public Event dtInfNFSeRowChanged As dtInfNFSeRowChangeEventHandler

        Public Sub New()
            MyBase.New
            Me.TableName = "dtInfNFSe"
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

        Public ReadOnly Property QRCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQRCode
            End Get
        End Property

        Public ReadOnly Property LogoPrefeituraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogoPrefeitura
            End Get
        End Property

        Public ReadOnly Property LogoEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogoEmpresa
            End Get
        End Property

        Public ReadOnly Property DataRecebimentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataRecebimento
            End Get
        End Property

        Public ReadOnly Property NumeroLoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumeroLote
            End Get
        End Property

        Public ReadOnly Property ProtocoloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProtocolo
            End Get
        End Property

        Public ReadOnly Property NumeroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumero
            End Get
        End Property

        Public ReadOnly Property DataEmissaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataEmissao
            End Get
        End Property

        Public ReadOnly Property CodigoVerificacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodigoVerificacao
            End Get
        End Property

        Public ReadOnly Property NfseSubstituidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNfseSubstituida
            End Get
        End Property

        Public ReadOnly Property OutrasInformacoesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutrasInformacoes
            End Get
        End Property

        Public ReadOnly Property ValorCreditoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorCredito
            End Get
        End Property

        Public ReadOnly Property tpAmbNFeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntpAmbNFe
            End Get
        End Property

        Public ReadOnly Property DataEmissaoRpsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataEmissaoRps
            End Get
        End Property

        Public ReadOnly Property SerieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerie
            End Get
        End Property

        Public ReadOnly Property RpsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRps
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As dtInfNFSeRow
            Get
                Return CType(Me.Rows(index),dtInfNFSeRow)
            End Get
        End Property
    End Class

    Partial Public Class dtInfNFSeRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtInfNFSeRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtInfNFSeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtInfNFSeRow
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

    Partial Public Class dtValoresNFSeRow

        Public Sub SetValorDeducoesNull()
            Me(Me.tabledtValoresNFSe.ValorDeducoesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsValorPisNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.ValorPisColumn)
        End Function

        Public Sub SetValorPisNull()
            Me(Me.tabledtValoresNFSe.ValorPisColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsValorCofinsNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.ValorCofinsColumn)
        End Function

        Public Sub SetValorCofinsNull()
            Me(Me.tabledtValoresNFSe.ValorCofinsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsValorInssNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.ValorInssColumn)
        End Function

        Public Sub SetValorInssNull()
            Me(Me.tabledtValoresNFSe.ValorInssColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsValorCsllNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.ValorCsllColumn)
        End Function

        Public Sub SetValorCsllNull()
            Me(Me.tabledtValoresNFSe.ValorCsllColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsOutrasRetencoesNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.OutrasRetencoesColumn)
        End Function

        Public Sub SetOutrasRetencoesNull()
            Me(Me.tabledtValoresNFSe.OutrasRetencoesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescontoIncondicionadoNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.DescontoIncondicionadoColumn)
        End Function

        Public Sub SetDescontoIncondicionadoNull()
            Me(Me.tabledtValoresNFSe.DescontoIncondicionadoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescontoCondicionadoNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.DescontoCondicionadoColumn)
        End Function

        Public Sub SetDescontoCondicionadoNull()
            Me(Me.tabledtValoresNFSe.DescontoCondicionadoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsResponsavelRetencaoNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.ResponsavelRetencaoColumn)
        End Function

        Public Sub SetResponsavelRetencaoNull()
            Me(Me.tabledtValoresNFSe.ResponsavelRetencaoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIssRetidoNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.IssRetidoColumn)
        End Function

        Public Sub SetIssRetidoNull()
            Me(Me.tabledtValoresNFSe.IssRetidoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsItemListaServicoNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.ItemListaServicoColumn)
        End Function

        Public Sub SetItemListaServicoNull()
            Me(Me.tabledtValoresNFSe.ItemListaServicoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodigoCnaeNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.CodigoCnaeColumn)
        End Function

        Public Sub SetCodigoCnaeNull()
            Me(Me.tabledtValoresNFSe.CodigoCnaeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRegimeEspecialTributacaoNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.RegimeEspecialTributacaoColumn)
        End Function

        Public Sub SetRegimeEspecialTributacaoNull()
            Me(Me.tabledtValoresNFSe.RegimeEspecialTributacaoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsOptanteSimplesNacionalNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.OptanteSimplesNacionalColumn)
        End Function

        Public Sub SetOptanteSimplesNacionalNull()
            Me(Me.tabledtValoresNFSe.OptanteSimplesNacionalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIncentivoFiscalNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.IncentivoFiscalColumn)
        End Function

        Public Sub SetIncentivoFiscalNull()
            Me(Me.tabledtValoresNFSe.IncentivoFiscalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsExigibilidadeISSNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.ExigibilidadeISSColumn)
        End Function

        Public Sub SetExigibilidadeISSNull()
            Me(Me.tabledtValoresNFSe.ExigibilidadeISSColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiscriminacaoNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.DiscriminacaoColumn)
        End Function

        Public Sub SetDiscriminacaoNull()
            Me(Me.tabledtValoresNFSe.DiscriminacaoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNItemLei166Null() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.NItemLei166Column)
        End Function

        Public Sub SetNItemLei166Null()
            Me(Me.tabledtValoresNFSe.NItemLei166Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsValorIrNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.ValorIrColumn)
        End Function

        Public Sub SetValorIrNull()
            Me(Me.tabledtValoresNFSe.ValorIrColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtValoresNFSeRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtValoresNFSeRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtValoresNFSeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtValoresNFSeRow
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

    Partial Public Class dtIdentificacaoPrestadorRow
        Inherits Global.System.Data.DataRow

        Private tabledtIdentificacaoPrestador As dtIdentificacaoPrestadorDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtIdentificacaoPrestador = CType(Me.Table,dtIdentificacaoPrestadorDataTable)
        End Sub

        Public Property RazaoSocial() As Global.System.String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoPrestador.RazaoSocialColumn),Global.System.String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocial' in table 'dtIdentificacaoPrestador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoPrestador.RazaoSocialColumn) = value
            End Set
        End Property

        Public Property CpfCnpj() As Global.System.String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoPrestador.CpfCnpjColumn),Global.System.String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CpfCnpj' in table 'dtIdentificacaoPrestador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoPrestador.CpfCnpjColumn) = value
            End Set
        End Property

        Public Property InscricaoMunicipal() As Global.System.String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoPrestador.InscricaoMunicipalColumn),Global.System.String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InscricaoMunicipal' in table 'dtIdentificacaoPrestador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoPrestador.InscricaoMunicipalColumn) = value
            End Set
        End Property

        Public Property NomeFantasia() As Global.System.String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoPrestador.NomeFantasiaColumn),Global.System.String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NomeFantasia' in table 'dtIdentificacaoPrestador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoPrestador.NomeFantasiaColumn) = value
            End Set
        End Property

        Public Property Endereco() As Global.System.String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoPrestador.EnderecoColumn),Global.System.String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Endereco' in table 'dtIdentificacaoPrestador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoPrestador.EnderecoColumn) = value
            End Set
        End Property

        Public Property Bairro() As Global.System.String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoPrestador.BairroColumn),Global.System.String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bairro' in table 'dtIdentificacaoPrestador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoPrestador.BairroColumn) = value
            End Set
        End Property

        Public Property Municipio() As Global.System.String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoPrestador.MunicipioColumn),Global.System.String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Municipio' in table 'dtIdentificacaoPrestador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoPrestador.MunicipioColumn) = value
            End Set
        End Property

        Public Property UF() As Global.System.String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoPrestador.UFColumn),Global.System.String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF' in table 'dtIdentificacaoPrestador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoPrestador.UFColumn) = value
            End Set
        End Property

        Public Property CEP() As Global.System.String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoPrestador.CEPColumn),Global.System.String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CEP' in table 'dtIdentificacaoPrestador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoPrestador.CEPColumn) = value
            End Set
        End Property

        Public Property Telefone() As Global.System.String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoPrestador.TelefoneColumn),Global.System.String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Telefone' in table 'dtIdentificacaoPrestador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoPrestador.TelefoneColumn) = value
            End Set
        End Property

        Public Property Email() As Global.System.String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoPrestador.EmailColumn),Global.System.String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'dtIdentificacaoPrestador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoPrestador.EmailColumn) = value
            End Set
        End Property

        Public Property CodigoMunicipio() As Global.System.String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoPrestador.CodigoMunicipioColumn),Global.System.String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoMunicipio' in table 'dtIdentificacaoPrestador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoPrestador.CodigoMunicipioColumn) = value
            End Set
        End Property

        Public Property IE() As Global.System.String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoPrestador.IEColumn),Global.System.String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IE' in table 'dtIdentificacaoPrestador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoPrestador.IEColumn) = value
            End Set
        End Property

        Public Function IsRazaoSocialNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoPrestador.RazaoSocialColumn)
        End Function

        Public Sub SetRazaoSocialNull()
            Me(Me.tabledtIdentificacaoPrestador.RazaoSocialColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCpfCnpjNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoPrestador.CpfCnpjColumn)
        End Function

        Public Sub SetCpfCnpjNull()
            Me(Me.tabledtIdentificacaoPrestador.CpfCnpjColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsInscricaoMunicipalNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoPrestador.InscricaoMunicipalColumn)
        End Function

        Public Sub SetInscricaoMunicipalNull()
            Me(Me.tabledtIdentificacaoPrestador.InscricaoMunicipalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNomeFantasiaNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoPrestador.NomeFantasiaColumn)
        End Function

        Public Sub SetNomeFantasiaNull()
            Me(Me.tabledtIdentificacaoPrestador.NomeFantasiaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEnderecoNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoPrestador.EnderecoColumn)
        End Function

        Public Sub SetEnderecoNull()
            Me(Me.tabledtIdentificacaoPrestador.EnderecoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBairroNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoPrestador.BairroColumn)
        End Function

        Public Sub SetBairroNull()
            Me(Me.tabledtIdentificacaoPrestador.BairroColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMunicipioNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoPrestador.MunicipioColumn)
        End Function

        Public Sub SetMunicipioNull()
            Me(Me.tabledtIdentificacaoPrestador.MunicipioColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoPrestador.UFColumn)
        End Function

        Public Sub SetUFNull()
            Me(Me.tabledtIdentificacaoPrestador.UFColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCEPNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoPrestador.CEPColumn)
        End Function

        Public Sub SetCEPNull()
            Me(Me.tabledtIdentificacaoPrestador.CEPColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTelefoneNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoPrestador.TelefoneColumn)
        End Function

        Public Sub SetTelefoneNull()
            Me(Me.tabledtIdentificacaoPrestador.TelefoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoPrestador.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tabledtIdentificacaoPrestador.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodigoMunicipioNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoPrestador.CodigoMunicipioColumn)
        End Function

        Public Sub SetCodigoMunicipioNull()
            Me(Me.tabledtIdentificacaoPrestador.CodigoMunicipioColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIENull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoPrestador.IEColumn)
        End Function

        Public Sub SetIENull()
            Me(Me.tabledtIdentificacaoPrestador.IEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtIdentificacaoPrestadorRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtIdentificacaoPrestadorRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtIdentificacaoPrestadorRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtIdentificacaoPrestadorRow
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

    Partial Public Class dtIdentificacaoTomadorRow
        Inherits Global.System.Data.DataRow

        Private tabledtIdentificacaoTomador As dtIdentificacaoTomadorDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtIdentificacaoTomador = CType(Me.Table,dtIdentificacaoTomadorDataTable)
        End Sub

        Public Property CpfCnpj() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoTomador.CpfCnpjColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CpfCnpj' in table 'dtIdentificacaoTomador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoTomador.CpfCnpjColumn) = value
            End Set
        End Property

        Public Property RazaoSocial() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoTomador.RazaoSocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocial' in table 'dtIdentificacaoTomador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoTomador.RazaoSocialColumn) = value
            End Set
        End Property

        Public Property InscricaoMunicipal() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoTomador.InscricaoMunicipalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InscricaoMunicipal' in table 'dtIdentificacaoTomador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoTomador.InscricaoMunicipalColumn) = value
            End Set
        End Property

        Public Property Endereco() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoTomador.EnderecoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Endereco' in table 'dtIdentificacaoTomador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoTomador.EnderecoColumn) = value
            End Set
        End Property

        Public Property Bairro() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoTomador.BairroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bairro' in table 'dtIdentificacaoTomador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoTomador.BairroColumn) = value
            End Set
        End Property

        Public Property Municipio() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoTomador.MunicipioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Municipio' in table 'dtIdentificacaoTomador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoTomador.MunicipioColumn) = value
            End Set
        End Property

        Public Property UF() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoTomador.UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF' in table 'dtIdentificacaoTomador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoTomador.UFColumn) = value
            End Set
        End Property

        Public Property CEP() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoTomador.CEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CEP' in table 'dtIdentificacaoTomador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoTomador.CEPColumn) = value
            End Set
        End Property

        Public Property Telefone() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoTomador.TelefoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Telefone' in table 'dtIdentificacaoTomador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoTomador.TelefoneColumn) = value
            End Set
        End Property

        Public Property IERG() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoTomador.IERGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IERG' in table 'dtIdentificacaoTomador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoTomador.IERGColumn) = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoTomador.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'dtIdentificacaoTomador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoTomador.EmailColumn) = value
            End Set
        End Property

        Public Property complemento() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIdentificacaoTomador.complementoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'complemento' in table 'dtIdentificacaoTomador' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIdentificacaoTomador.complementoColumn) = value
            End Set
        End Property

        Public Function IsCpfCnpjNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoTomador.CpfCnpjColumn)
        End Function

        Public Sub SetCpfCnpjNull()
            Me(Me.tabledtIdentificacaoTomador.CpfCnpjColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRazaoSocialNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoTomador.RazaoSocialColumn)
        End Function

        Public Sub SetRazaoSocialNull()
            Me(Me.tabledtIdentificacaoTomador.RazaoSocialColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsInscricaoMunicipalNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoTomador.InscricaoMunicipalColumn)
        End Function

        Public Sub SetInscricaoMunicipalNull()
            Me(Me.tabledtIdentificacaoTomador.InscricaoMunicipalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEnderecoNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoTomador.EnderecoColumn)
        End Function

        Public Sub SetEnderecoNull()
            Me(Me.tabledtIdentificacaoTomador.EnderecoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBairroNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoTomador.BairroColumn)
        End Function

        Public Sub SetBairroNull()
            Me(Me.tabledtIdentificacaoTomador.BairroColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMunicipioNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoTomador.MunicipioColumn)
        End Function

        Public Sub SetMunicipioNull()
            Me(Me.tabledtIdentificacaoTomador.MunicipioColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoTomador.UFColumn)
        End Function

        Public Sub SetUFNull()
            Me(Me.tabledtIdentificacaoTomador.UFColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCEPNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoTomador.CEPColumn)
        End Function

        Public Sub SetCEPNull()
            Me(Me.tabledtIdentificacaoTomador.CEPColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTelefoneNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoTomador.TelefoneColumn)
        End Function

        Public Sub SetTelefoneNull()
            Me(Me.tabledtIdentificacaoTomador.TelefoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIERGNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoTomador.IERGColumn)
        End Function

        Public Sub SetIERGNull()
            Me(Me.tabledtIdentificacaoTomador.IERGColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoTomador.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tabledtIdentificacaoTomador.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IscomplementoNull() As Boolean
            Return Me.IsNull(Me.tabledtIdentificacaoTomador.complementoColumn)
        End Function

        Public Sub SetcomplementoNull()
            Me(Me.tabledtIdentificacaoTomador.complementoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtIdentificacaoTomadorRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtIdentificacaoTomadorRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtIdentificacaoTomadorRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtIdentificacaoTomadorRow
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

    Partial Public Class dtServicosRow
        Inherits Global.System.Data.DataRow

        Private tabledtServicos As dtServicosDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtServicos = CType(Me.Table,dtServicosDataTable)
        End Sub

        Public Property Quant() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtServicos.QuantColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quant' in table 'dtServicos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtServicos.QuantColumn) = value
            End Set
        End Property

        Public Property NProd() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtServicos.NProdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NProd' in table 'dtServicos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtServicos.NProdColumn) = value
            End Set
        End Property

        Public Property VUn() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtServicos.VUnColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VUn' in table 'dtServicos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtServicos.VUnColumn) = value
            End Set
        End Property

        Public Property VTot() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtServicos.VTotColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VTot' in table 'dtServicos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtServicos.VTotColumn) = value
            End Set
        End Property

        Public Property Tipo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtServicos.TipoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tipo' in table 'dtServicos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtServicos.TipoColumn) = value
            End Set
        End Property

        Public Function IsQuantNull() As Boolean
            Return Me.IsNull(Me.tabledtServicos.QuantColumn)
        End Function

        Public Sub SetQuantNull()
            Me(Me.tabledtServicos.QuantColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNProdNull() As Boolean
            Return Me.IsNull(Me.tabledtServicos.NProdColumn)
        End Function

        Public Sub SetNProdNull()
            Me(Me.tabledtServicos.NProdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsVUnNull() As Boolean
            Return Me.IsNull(Me.tabledtServicos.VUnColumn)
        End Function

        Public Sub SetVUnNull()
            Me(Me.tabledtServicos.VUnColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsVTotNull() As Boolean
            Return Me.IsNull(Me.tabledtServicos.VTotColumn)
        End Function

        Public Sub SetVTotNull()
            Me(Me.tabledtServicos.VTotColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTipoNull() As Boolean
            Return Me.IsNull(Me.tabledtServicos.TipoColumn)
        End Function

        Public Sub SetTipoNull()
            Me(Me.tabledtServicos.TipoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class dtServicosRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtServicosRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtServicosRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtServicosRow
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
