Option Strict Off
Option Explicit On

Partial Public Class dsDadosFinAr2
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtAreceber_1DataTable
        Inherits Global.System.Data.TypedTableBase(Of dtAreceber_1Row)
        
        Private columnCClifor As Global.System.Data.DataColumn
        
        Private columnValor As Global.System.Data.DataColumn
        
        Private columnRecebido As Global.System.Data.DataColumn
        
        Private columnSaldo As Global.System.Data.DataColumn
        
        Private columnDEmis As Global.System.Data.DataColumn
        
        Private columnDVenc As Global.System.Data.DataColumn
        
        Private columnAtraso As Global.System.Data.DataColumn
        
        Private columnJuro As Global.System.Data.DataColumn
        
        Private columnDPrev As Global.System.Data.DataColumn
        
        Private columnDoc As Global.System.Data.DataColumn
        
        Private columnNNumero As Global.System.Data.DataColumn
        
        Private columnCorrigido As Global.System.Data.DataColumn
        
        Private columnNClifor As Global.System.Data.DataColumn
        
        Private columnFant As Global.System.Data.DataColumn
        
        Private columnCPFCNPJ As Global.System.Data.DataColumn
        
        Private _columnCCLifor As Global.System.Data.DataColumn
        
        Private columnEnd As Global.System.Data.DataColumn
        
        Private columnBair As Global.System.Data.DataColumn
        
        Private columnCid As Global.System.Data.DataColumn
        
        Private columnUF As Global.System.Data.DataColumn
        
        Private columnObs As Global.System.Data.DataColumn
        
        Private columnCep As Global.System.Data.DataColumn
        
        Private columnfone1 As Global.System.Data.DataColumn
        
        Private columnfone2 As Global.System.Data.DataColumn
        
        Private columnfone3 As Global.System.Data.DataColumn
        
        Private columnCConta As Global.System.Data.DataColumn
        
        Private columnNConta As Global.System.Data.DataColumn
        
        Private columnCVend As Global.System.Data.DataColumn
        
        Private columnNVend As Global.System.Data.DataColumn
        
        Private columnTolJuro As Global.System.Data.DataColumn
        
        Private columnTDoc As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event dtAreceber_1RowDeleting As dtAreceber_1RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event dtAreceber_1RowDeleted As dtAreceber_1RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AdddtAreceber_1Row(ByVal row As dtAreceber_1Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AdddtAreceber_1Row(ByVal CClifor As Integer, ByVal Valor As Double, ByVal Recebido As Double, ByVal Saldo As Double, ByVal DEmis As Date, ByVal DVenc As Date, ByVal Atraso As Double, ByVal Juro As Double, ByVal DPrev As Date, ByVal Doc As String, ByVal NNumero As String, ByVal Corrigido As Double, ByVal NClifor As String, ByVal Fant As String, ByVal CPFCNPJ As String, ByVal _CCLifor As Integer, ByVal _End As String, ByVal Bair As String, ByVal Cid As String, ByVal UF As String, ByVal Obs As String, ByVal Cep As String, ByVal fone1 As String, ByVal fone2 As String, ByVal fone3 As String, ByVal CConta As Integer, ByVal NConta As String, ByVal CVend As Integer, ByVal NVend As String, ByVal TolJuro As String, ByVal TDoc As String) As dtAreceber_1Row
            Dim rowdtAreceber_1Row As dtAreceber_1Row = CType(Me.NewRow,dtAreceber_1Row)
            Dim columnValuesArray() As Object = New Object() {CClifor, Valor, Recebido, Saldo, DEmis, DVenc, Atraso, Juro, DPrev, Doc, NNumero, Corrigido, NClifor, Fant, CPFCNPJ, _CCLifor, _End, Bair, Cid, UF, Obs, Cep, fone1, fone2, fone3, CConta, NConta, CVend, NVend, TolJuro, TDoc}
            rowdtAreceber_1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtAreceber_1Row)
            Return rowdtAreceber_1Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtAreceber_1DataTable = CType(MyBase.Clone,dtAreceber_1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtAreceber_1DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCClifor = MyBase.Columns("CClifor")
            Me.columnValor = MyBase.Columns("Valor")
            Me.columnRecebido = MyBase.Columns("Recebido")
            Me.columnSaldo = MyBase.Columns("Saldo")
            Me.columnDEmis = MyBase.Columns("DEmis")
            Me.columnDVenc = MyBase.Columns("DVenc")
            Me.columnAtraso = MyBase.Columns("Atraso")
            Me.columnJuro = MyBase.Columns("Juro")
            Me.columnDPrev = MyBase.Columns("DPrev")
            Me.columnDoc = MyBase.Columns("Doc")
            Me.columnNNumero = MyBase.Columns("NNumero")
            Me.columnCorrigido = MyBase.Columns("Corrigido")
            Me.columnNClifor = MyBase.Columns("NClifor")
            Me.columnFant = MyBase.Columns("Fant")
            Me.columnCPFCNPJ = MyBase.Columns("CPFCNPJ")
            Me._columnCCLifor = MyBase.Columns("CCLifor")
            Me.columnEnd = MyBase.Columns("End")
            Me.columnBair = MyBase.Columns("Bair")
            Me.columnCid = MyBase.Columns("Cid")
            Me.columnUF = MyBase.Columns("UF")
            Me.columnObs = MyBase.Columns("Obs")
            Me.columnCep = MyBase.Columns("Cep")
            Me.columnfone1 = MyBase.Columns("fone1")
            Me.columnfone2 = MyBase.Columns("fone2")
            Me.columnfone3 = MyBase.Columns("fone3")
            Me.columnCConta = MyBase.Columns("CConta")
            Me.columnNConta = MyBase.Columns("NConta")
            Me.columnCVend = MyBase.Columns("CVend")
            Me.columnNVend = MyBase.Columns("NVend")
            Me.columnTolJuro = MyBase.Columns("TolJuro")
            Me.columnTDoc = MyBase.Columns("TDoc")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCClifor = New Global.System.Data.DataColumn("CClifor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCClifor)
            Me.columnValor = New Global.System.Data.DataColumn("Valor", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValor)
            Me.columnRecebido = New Global.System.Data.DataColumn("Recebido", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecebido)
            Me.columnSaldo = New Global.System.Data.DataColumn("Saldo", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaldo)
            Me.columnDEmis = New Global.System.Data.DataColumn("DEmis", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEmis)
            Me.columnDVenc = New Global.System.Data.DataColumn("DVenc", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDVenc)
            Me.columnAtraso = New Global.System.Data.DataColumn("Atraso", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAtraso)
            Me.columnJuro = New Global.System.Data.DataColumn("Juro", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJuro)
            Me.columnDPrev = New Global.System.Data.DataColumn("DPrev", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPrev)
            Me.columnDoc = New Global.System.Data.DataColumn("Doc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoc)
            Me.columnNNumero = New Global.System.Data.DataColumn("NNumero", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNNumero)
            Me.columnCorrigido = New Global.System.Data.DataColumn("Corrigido", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCorrigido)
            Me.columnNClifor = New Global.System.Data.DataColumn("NClifor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNClifor)
            Me.columnFant = New Global.System.Data.DataColumn("Fant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFant)
            Me.columnCPFCNPJ = New Global.System.Data.DataColumn("CPFCNPJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPFCNPJ)
            Me._columnCCLifor = New Global.System.Data.DataColumn("CCLifor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me._columnCCLifor.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_CCLifor")
            Me._columnCCLifor.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "_CCLiforColumn")
            Me._columnCCLifor.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnCCLifor")
            Me._columnCCLifor.ExtendedProperties.Add("Generator_UserColumnName", "CCLifor")
            MyBase.Columns.Add(Me._columnCCLifor)
            Me.columnEnd = New Global.System.Data.DataColumn("End", GetType(String), Nothing, Global.System.Data.MappingType.Element)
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
            Me.columnObs = New Global.System.Data.DataColumn("Obs", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnObs)
            Me.columnCep = New Global.System.Data.DataColumn("Cep", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCep)
            Me.columnfone1 = New Global.System.Data.DataColumn("fone1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfone1)
            Me.columnfone2 = New Global.System.Data.DataColumn("fone2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfone2)
            Me.columnfone3 = New Global.System.Data.DataColumn("fone3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfone3)
            Me.columnCConta = New Global.System.Data.DataColumn("CConta", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCConta)
            Me.columnNConta = New Global.System.Data.DataColumn("NConta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNConta)
            Me.columnCVend = New Global.System.Data.DataColumn("CVend", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVend)
            Me.columnNVend = New Global.System.Data.DataColumn("NVend", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNVend)
            Me.columnTolJuro = New Global.System.Data.DataColumn("TolJuro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTolJuro)
            Me.columnTDoc = New Global.System.Data.DataColumn("TDoc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDoc)
            Me.columnCClifor.AllowDBNull = false
            Me.columnDoc.AllowDBNull = false
            Me._columnCCLifor.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewdtAreceber_1Row() As dtAreceber_1Row
            Return CType(Me.NewRow,dtAreceber_1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtAreceber_1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtAreceber_1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtAreceber_1RowChangedEvent) Is Nothing) Then
                RaiseEvent dtAreceber_1RowChanged(Me, New dtAreceber_1RowChangeEvent(CType(e.Row,dtAreceber_1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtAreceber_1RowChangingEvent) Is Nothing) Then
                RaiseEvent dtAreceber_1RowChanging(Me, New dtAreceber_1RowChangeEvent(CType(e.Row,dtAreceber_1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtAreceber_1RowDeletedEvent) Is Nothing) Then
                RaiseEvent dtAreceber_1RowDeleted(Me, New dtAreceber_1RowChangeEvent(CType(e.Row,dtAreceber_1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtAreceber_1RowDeletingEvent) Is Nothing) Then
                RaiseEvent dtAreceber_1RowDeleting(Me, New dtAreceber_1RowChangeEvent(CType(e.Row,dtAreceber_1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemovedtAreceber_1Row(ByVal row As dtAreceber_1Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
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
            attribute2.FixedValue = "dtAreceber_1DataTable"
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
        
        Private Sub dtAreceber_1DataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs)
            If (e.Column.ColumnName = Me.DocColumn.ColumnName) Then
            End If
            
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtPrevisaoDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtPrevisaoRow)
        
        Private columnDoc As Global.System.Data.DataColumn
        
        Private columnDataHora As Global.System.Data.DataColumn
        
        Private columnPrevisao As Global.System.Data.DataColumn
        
        Private columnInformacoes As Global.System.Data.DataColumn
        
        Private columnUsuario As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtPrevisao"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property DocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property DataHoraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataHora
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property PrevisaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrevisao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InformacoesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInformacoes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property UsuarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsuario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtPrevisaoRow
            Get
                Return CType(Me.Rows(index),dtPrevisaoRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event dtPrevisaoRowChanging As dtPrevisaoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event dtPrevisaoRowChanged As dtPrevisaoRowChangeEventHandler
        
    End Class
    
End Class
