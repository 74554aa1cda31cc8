Option Strict Off
Option Explicit On

Partial Public Class dsNFSe
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtInfNFSeDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtInfNFSeRow)
        
        Private columnQRCode As Global.System.Data.DataColumn
        
        Private columnLogoPrefeitura As Global.System.Data.DataColumn
        
        Private columnLogoEmpresa As Global.System.Data.DataColumn
        
        Private columnDataRecebimento As Global.System.Data.DataColumn
        
        Private columnNumeroLote As Global.System.Data.DataColumn
        
        Private columnProtocolo As Global.System.Data.DataColumn
        
        Private columnNumero As Global.System.Data.DataColumn
        
        Private columnDataEmissao As Global.System.Data.DataColumn
        
        Private columnCodigoVerificacao As Global.System.Data.DataColumn
        
        Private columnNfseSubstituida As Global.System.Data.DataColumn
        
        Private columnOutrasInformacoes As Global.System.Data.DataColumn
        
        Private columnValorCredito As Global.System.Data.DataColumn
        
        Private columntpAmbNFe As Global.System.Data.DataColumn
        
        Private columnDataEmissaoRps As Global.System.Data.DataColumn
        
        Private columnSerie As Global.System.Data.DataColumn
        
        Private columnRps As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtInfNFSeRowDeleting As dtInfNFSeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtInfNFSeRowDeleted As dtInfNFSeRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtInfNFSeRow(ByVal row As dtInfNFSeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtInfNFSeRow(ByVal QRCode() As Byte, ByVal LogoPrefeitura() As Byte, ByVal LogoEmpresa() As Byte, ByVal DataRecebimento As Date, ByVal NumeroLote As String, ByVal Protocolo As String, ByVal Numero As String, ByVal DataEmissao As Date, ByVal CodigoVerificacao As String, ByVal NfseSubstituida As Boolean, ByVal OutrasInformacoes As String, ByVal ValorCredito As Double, ByVal tpAmbNFe As Integer, ByVal DataEmissaoRps As Date, ByVal Serie As String, ByVal Rps As String) As dtInfNFSeRow
            Dim rowdtInfNFSeRow As dtInfNFSeRow = CType(Me.NewRow,dtInfNFSeRow)
            Dim columnValuesArray() As Object = New Object() {QRCode, LogoPrefeitura, LogoEmpresa, DataRecebimento, NumeroLote, Protocolo, Numero, DataEmissao, CodigoVerificacao, NfseSubstituida, OutrasInformacoes, ValorCredito, tpAmbNFe, DataEmissaoRps, Serie, Rps}
            rowdtInfNFSeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtInfNFSeRow)
            Return rowdtInfNFSeRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtInfNFSeDataTable = CType(MyBase.Clone,dtInfNFSeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtInfNFSeDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnQRCode = MyBase.Columns("QRCode")
            Me.columnLogoPrefeitura = MyBase.Columns("LogoPrefeitura")
            Me.columnLogoEmpresa = MyBase.Columns("LogoEmpresa")
            Me.columnDataRecebimento = MyBase.Columns("DataRecebimento")
            Me.columnNumeroLote = MyBase.Columns("NumeroLote")
            Me.columnProtocolo = MyBase.Columns("Protocolo")
            Me.columnNumero = MyBase.Columns("Numero")
            Me.columnDataEmissao = MyBase.Columns("DataEmissao")
            Me.columnCodigoVerificacao = MyBase.Columns("CodigoVerificacao")
            Me.columnNfseSubstituida = MyBase.Columns("NfseSubstituida")
            Me.columnOutrasInformacoes = MyBase.Columns("OutrasInformacoes")
            Me.columnValorCredito = MyBase.Columns("ValorCredito")
            Me.columntpAmbNFe = MyBase.Columns("tpAmbNFe")
            Me.columnDataEmissaoRps = MyBase.Columns("DataEmissaoRps")
            Me.columnSerie = MyBase.Columns("Serie")
            Me.columnRps = MyBase.Columns("Rps")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnQRCode = New Global.System.Data.DataColumn("QRCode", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQRCode)
            Me.columnLogoPrefeitura = New Global.System.Data.DataColumn("LogoPrefeitura", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogoPrefeitura)
            Me.columnLogoEmpresa = New Global.System.Data.DataColumn("LogoEmpresa", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogoEmpresa)
            Me.columnDataRecebimento = New Global.System.Data.DataColumn("DataRecebimento", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataRecebimento)
            Me.columnNumeroLote = New Global.System.Data.DataColumn("NumeroLote", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroLote)
            Me.columnProtocolo = New Global.System.Data.DataColumn("Protocolo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProtocolo)
            Me.columnNumero = New Global.System.Data.DataColumn("Numero", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumero)
            Me.columnDataEmissao = New Global.System.Data.DataColumn("DataEmissao", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataEmissao)
            Me.columnCodigoVerificacao = New Global.System.Data.DataColumn("CodigoVerificacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodigoVerificacao)
            Me.columnNfseSubstituida = New Global.System.Data.DataColumn("NfseSubstituida", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNfseSubstituida)
            Me.columnOutrasInformacoes = New Global.System.Data.DataColumn("OutrasInformacoes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutrasInformacoes)
            Me.columnValorCredito = New Global.System.Data.DataColumn("ValorCredito", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorCredito)
            Me.columntpAmbNFe = New Global.System.Data.DataColumn("tpAmbNFe", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntpAmbNFe)
            Me.columnDataEmissaoRps = New Global.System.Data.DataColumn("DataEmissaoRps", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataEmissaoRps)
            Me.columnSerie = New Global.System.Data.DataColumn("Serie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerie)
            Me.columnRps = New Global.System.Data.DataColumn("Rps", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRps)
            Me.columnDataRecebimento.Caption = "dhRecbtoNFe"
            Me.columnDataEmissao.Caption = "dhRecbtoNFe"
            Me.columnValorCredito.Caption = "VTot"
            Me.columnDataEmissaoRps.Caption = "dhRecbtoNFe"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtInfNFSeRow() As dtInfNFSeRow
            Return CType(Me.NewRow,dtInfNFSeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtInfNFSeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtInfNFSeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtInfNFSeRowChanged(Me, New dtInfNFSeRowChangeEvent(CType(e.Row,dtInfNFSeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtInfNFSeRowChanging(Me, New dtInfNFSeRowChangeEvent(CType(e.Row,dtInfNFSeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtInfNFSeRowDeleted(Me, New dtInfNFSeRowChangeEvent(CType(e.Row,dtInfNFSeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtInfNFSeRowDeleting(Me, New dtInfNFSeRowChangeEvent(CType(e.Row,dtInfNFSeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtInfNFSeRow(ByVal row As dtInfNFSeRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsNFSe = New dsNFSe()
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
            attribute2.FixedValue = "dtInfNFSeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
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
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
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
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtValoresNFSeDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtValoresNFSeRow)
        
        Private columnBaseCalculo As Global.System.Data.DataColumn
        
        Private columnAliquota As Global.System.Data.DataColumn
        
        Private columnValorIss As Global.System.Data.DataColumn
        
        Private columnValorLiquidoNfse As Global.System.Data.DataColumn
        
        Private columnValorServicos As Global.System.Data.DataColumn
        
        Private columnValorDeducoes As Global.System.Data.DataColumn
        
        Private columnValorPis As Global.System.Data.DataColumn
        
        Private columnValorCofins As Global.System.Data.DataColumn
        
        Private columnValorInss As Global.System.Data.DataColumn
        
        Private columnValorCsll As Global.System.Data.DataColumn
        
        Private columnOutrasRetencoes As Global.System.Data.DataColumn
        
        Private columnDescontoIncondicionado As Global.System.Data.DataColumn
        
        Private columnDescontoCondicionado As Global.System.Data.DataColumn
        
        Private columnResponsavelRetencao As Global.System.Data.DataColumn
        
        Private columnIssRetido As Global.System.Data.DataColumn
        
        Private columnItemListaServico As Global.System.Data.DataColumn
        
        Private columnCodigoCnae As Global.System.Data.DataColumn
        
        Private columnRegimeEspecialTributacao As Global.System.Data.DataColumn
        
        Private columnOptanteSimplesNacional As Global.System.Data.DataColumn
        
        Private columnIncentivoFiscal As Global.System.Data.DataColumn
        
        Private columnExigibilidadeISS As Global.System.Data.DataColumn
        
        Private columnDiscriminacao As Global.System.Data.DataColumn
        
        Private columnNItemLei166 As Global.System.Data.DataColumn
        
        Private columnValorIr As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtValoresNFSe"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BaseCalculoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseCalculo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AliquotaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAliquota
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ValorIssColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorIss
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ValorLiquidoNfseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorLiquidoNfse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ValorServicosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorServicos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ValorDeducoesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorDeducoes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ValorPisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorPis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ValorCofinsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorCofins
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ValorInssColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorInss
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ValorCsllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorCsll
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OutrasRetencoesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutrasRetencoes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DescontoIncondicionadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescontoIncondicionado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DescontoCondicionadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescontoCondicionado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ResponsavelRetencaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResponsavelRetencao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IssRetidoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssRetido
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ItemListaServicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemListaServico
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CodigoCnaeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodigoCnae
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RegimeEspecialTributacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRegimeEspecialTributacao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OptanteSimplesNacionalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOptanteSimplesNacional
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IncentivoFiscalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncentivoFiscal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ExigibilidadeISSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExigibilidadeISS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DiscriminacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscriminacao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NItemLei166Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNItemLei166
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ValorIrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorIr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtValoresNFSeRow
            Get
                Return CType(Me.Rows(index),dtValoresNFSeRow)
            End Get
        End Property
        
    End Class
    
End Class
