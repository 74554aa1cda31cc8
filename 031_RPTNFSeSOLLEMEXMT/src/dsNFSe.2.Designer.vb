Option Strict Off
Option Explicit On

Partial Public Class dsNFSe
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtValoresNFSeDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtValoresNFSeRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtValoresNFSeRowChanging As dtValoresNFSeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtValoresNFSeRowChanged As dtValoresNFSeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtValoresNFSeRowDeleting As dtValoresNFSeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtValoresNFSeRowDeleted As dtValoresNFSeRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtValoresNFSeRow(ByVal row As dtValoresNFSeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtValoresNFSeRow(ByVal BaseCalculo As Double, ByVal Aliquota As Double, ByVal ValorIss As Double, ByVal ValorLiquidoNfse As String, ByVal ValorServicos As Double, ByVal ValorDeducoes As Double, ByVal ValorPis As Double, ByVal ValorCofins As Double, ByVal ValorInss As Double, ByVal ValorCsll As String, ByVal OutrasRetencoes As String, ByVal DescontoIncondicionado As String, ByVal DescontoCondicionado As String, ByVal ResponsavelRetencao As Integer, ByVal IssRetido As Integer, ByVal ItemListaServico As String, ByVal CodigoCnae As String, ByVal RegimeEspecialTributacao As Integer, ByVal OptanteSimplesNacional As Integer, ByVal IncentivoFiscal As Integer, ByVal ExigibilidadeISS As Integer, ByVal Discriminacao As String, ByVal NItemLei166 As String, ByVal ValorIr As Double) As dtValoresNFSeRow
            Dim rowdtValoresNFSeRow As dtValoresNFSeRow = CType(Me.NewRow,dtValoresNFSeRow)
            Dim columnValuesArray() As Object = New Object() {BaseCalculo, Aliquota, ValorIss, ValorLiquidoNfse, ValorServicos, ValorDeducoes, ValorPis, ValorCofins, ValorInss, ValorCsll, OutrasRetencoes, DescontoIncondicionado, DescontoCondicionado, ResponsavelRetencao, IssRetido, ItemListaServico, CodigoCnae, RegimeEspecialTributacao, OptanteSimplesNacional, IncentivoFiscal, ExigibilidadeISS, Discriminacao, NItemLei166, ValorIr}
            rowdtValoresNFSeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtValoresNFSeRow)
            Return rowdtValoresNFSeRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtValoresNFSeDataTable = CType(MyBase.Clone,dtValoresNFSeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtValoresNFSeDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBaseCalculo = MyBase.Columns("BaseCalculo")
            Me.columnAliquota = MyBase.Columns("Aliquota")
            Me.columnValorIss = MyBase.Columns("ValorIss")
            Me.columnValorLiquidoNfse = MyBase.Columns("ValorLiquidoNfse")
            Me.columnValorServicos = MyBase.Columns("ValorServicos")
            Me.columnValorDeducoes = MyBase.Columns("ValorDeducoes")
            Me.columnValorPis = MyBase.Columns("ValorPis")
            Me.columnValorCofins = MyBase.Columns("ValorCofins")
            Me.columnValorInss = MyBase.Columns("ValorInss")
            Me.columnValorCsll = MyBase.Columns("ValorCsll")
            Me.columnOutrasRetencoes = MyBase.Columns("OutrasRetencoes")
            Me.columnDescontoIncondicionado = MyBase.Columns("DescontoIncondicionado")
            Me.columnDescontoCondicionado = MyBase.Columns("DescontoCondicionado")
            Me.columnResponsavelRetencao = MyBase.Columns("ResponsavelRetencao")
            Me.columnIssRetido = MyBase.Columns("IssRetido")
            Me.columnItemListaServico = MyBase.Columns("ItemListaServico")
            Me.columnCodigoCnae = MyBase.Columns("CodigoCnae")
            Me.columnRegimeEspecialTributacao = MyBase.Columns("RegimeEspecialTributacao")
            Me.columnOptanteSimplesNacional = MyBase.Columns("OptanteSimplesNacional")
            Me.columnIncentivoFiscal = MyBase.Columns("IncentivoFiscal")
            Me.columnExigibilidadeISS = MyBase.Columns("ExigibilidadeISS")
            Me.columnDiscriminacao = MyBase.Columns("Discriminacao")
            Me.columnNItemLei166 = MyBase.Columns("NItemLei166")
            Me.columnValorIr = MyBase.Columns("ValorIr")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBaseCalculo = New Global.System.Data.DataColumn("BaseCalculo", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseCalculo)
            Me.columnAliquota = New Global.System.Data.DataColumn("Aliquota", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAliquota)
            Me.columnValorIss = New Global.System.Data.DataColumn("ValorIss", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorIss)
            Me.columnValorLiquidoNfse = New Global.System.Data.DataColumn("ValorLiquidoNfse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorLiquidoNfse)
            Me.columnValorServicos = New Global.System.Data.DataColumn("ValorServicos", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorServicos)
            Me.columnValorDeducoes = New Global.System.Data.DataColumn("ValorDeducoes", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorDeducoes)
            Me.columnValorPis = New Global.System.Data.DataColumn("ValorPis", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorPis)
            Me.columnValorCofins = New Global.System.Data.DataColumn("ValorCofins", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorCofins)
            Me.columnValorInss = New Global.System.Data.DataColumn("ValorInss", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorInss)
            Me.columnValorCsll = New Global.System.Data.DataColumn("ValorCsll", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorCsll)
            Me.columnOutrasRetencoes = New Global.System.Data.DataColumn("OutrasRetencoes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutrasRetencoes)
            Me.columnDescontoIncondicionado = New Global.System.Data.DataColumn("DescontoIncondicionado", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescontoIncondicionado)
            Me.columnDescontoCondicionado = New Global.System.Data.DataColumn("DescontoCondicionado", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescontoCondicionado)
            Me.columnResponsavelRetencao = New Global.System.Data.DataColumn("ResponsavelRetencao", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResponsavelRetencao)
            Me.columnIssRetido = New Global.System.Data.DataColumn("IssRetido", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssRetido)
            Me.columnItemListaServico = New Global.System.Data.DataColumn("ItemListaServico", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemListaServico)
            Me.columnCodigoCnae = New Global.System.Data.DataColumn("CodigoCnae", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodigoCnae)
            Me.columnRegimeEspecialTributacao = New Global.System.Data.DataColumn("RegimeEspecialTributacao", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRegimeEspecialTributacao)
            Me.columnOptanteSimplesNacional = New Global.System.Data.DataColumn("OptanteSimplesNacional", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptanteSimplesNacional)
            Me.columnIncentivoFiscal = New Global.System.Data.DataColumn("IncentivoFiscal", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncentivoFiscal)
            Me.columnExigibilidadeISS = New Global.System.Data.DataColumn("ExigibilidadeISS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExigibilidadeISS)
            Me.columnDiscriminacao = New Global.System.Data.DataColumn("Discriminacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscriminacao)
            Me.columnNItemLei166 = New Global.System.Data.DataColumn("NItemLei166", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNItemLei166)
            Me.columnValorIr = New Global.System.Data.DataColumn("ValorIr", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorIr)
            Me.columnBaseCalculo.Caption = "VTot"
            Me.columnAliquota.Caption = "VTot"
            Me.columnValorIss.Caption = "VTot"
            Me.columnValorServicos.Caption = "VTot"
            Me.columnValorDeducoes.Caption = "VTot"
            Me.columnValorPis.Caption = "VTot"
            Me.columnValorCofins.Caption = "VTot"
            Me.columnValorInss.Caption = "VTot"
            Me.columnValorCsll.Caption = "ValorIr"
            Me.columnOutrasRetencoes.Caption = "ValorIr"
            Me.columnDescontoIncondicionado.Caption = "ValorIr"
            Me.columnResponsavelRetencao.Caption = "IssRetido"
            Me.columnItemListaServico.Caption = "IssRetido"
            Me.columnCodigoCnae.Caption = "IssRetido"
            Me.columnRegimeEspecialTributacao.Caption = "IssRetido"
            Me.columnOptanteSimplesNacional.Caption = "IssRetido"
            Me.columnIncentivoFiscal.Caption = "IssRetido"
            Me.columnExigibilidadeISS.Caption = "IssRetido"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtValoresNFSeRow() As dtValoresNFSeRow
            Return CType(Me.NewRow,dtValoresNFSeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtValoresNFSeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtValoresNFSeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtValoresNFSeRowChanged(Me, New dtValoresNFSeRowChangeEvent(CType(e.Row,dtValoresNFSeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtValoresNFSeRowChanging(Me, New dtValoresNFSeRowChangeEvent(CType(e.Row,dtValoresNFSeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtValoresNFSeRowDeleted(Me, New dtValoresNFSeRowChangeEvent(CType(e.Row,dtValoresNFSeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtValoresNFSeRowDeleting(Me, New dtValoresNFSeRowChangeEvent(CType(e.Row,dtValoresNFSeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtValoresNFSeRow(ByVal row As dtValoresNFSeRow)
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
            attribute2.FixedValue = "dtValoresNFSeDataTable"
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
    Partial Public Class dtIdentificacaoPrestadorDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtIdentificacaoPrestadorRow)
        
        Private columnRazaoSocial As Global.System.Data.DataColumn
        
        Private columnCpfCnpj As Global.System.Data.DataColumn
        
        Private columnInscricaoMunicipal As Global.System.Data.DataColumn
        
        Private columnNomeFantasia As Global.System.Data.DataColumn
        
        Private columnEndereco As Global.System.Data.DataColumn
        
        Private columnBairro As Global.System.Data.DataColumn
        
        Private columnMunicipio As Global.System.Data.DataColumn
        
        Private columnUF As Global.System.Data.DataColumn
        
        Private columnCEP As Global.System.Data.DataColumn
        
        Private columnTelefone As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnCodigoMunicipio As Global.System.Data.DataColumn
        
        Private columnIE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtIdentificacaoPrestador"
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
        Public ReadOnly Property RazaoSocialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRazaoSocial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CpfCnpjColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCpfCnpj
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InscricaoMunicipalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInscricaoMunicipal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NomeFantasiaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNomeFantasia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EnderecoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEndereco
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BairroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBairro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MunicipioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMunicipio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCEP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TelefoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTelefone
            End Get
        End Property
        
    End Class
    
End Class
