Option Strict Off
Option Explicit On

Partial Public Class dsEntradas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtParametrosRow
        Inherits Global.System.Data.DataRow
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nomeDorelatorio() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtParametros.nomeDorelatorioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'nomeDorelatorio' na tabela 'dtParametros' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtParametros.nomeDorelatorioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdtIniNull() As Boolean
            Return Me.IsNull(Me.tabledtParametros.dtIniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdtIniNull()
            Me(Me.tabledtParametros.dtIniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdtFimNull() As Boolean
            Return Me.IsNull(Me.tabledtParametros.dtFimColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdtFimNull()
            Me(Me.tabledtParametros.dtFimColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsnomeDorelatorioNull() As Boolean
            Return Me.IsNull(Me.tabledtParametros.nomeDorelatorioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetnomeDorelatorioNull()
            Me(Me.tabledtParametros.nomeDorelatorioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dtCFOPRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtCFOP As dtCFOPDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtCFOP = CType(Me.Table,dtCFOPDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CST() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.CSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CST' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.CSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CFOP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.CFOPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CFOP' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AICMS() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.AICMSColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'AICMS' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.AICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BCICMS() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.BCICMSColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'BCICMS' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.BCICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VICMS() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.VICMSColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'VICMS' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.VICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VTOT() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.VTOTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'VTOT' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.VTOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VUN() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.VUNColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'VUN' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.VUNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property QUANT() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.QUANTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'QUANT' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.QUANTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DMov() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.DMovColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'DMov' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.DMovColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Doc() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.DocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Doc' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.DocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CGru() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.CGruColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CGru' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.CGruColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NGru() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.NGruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'NGru' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.NGruColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CSub() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.CSubColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CSub' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.CSubColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NSub() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.NSubColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'NSub' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.NSubColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CSec() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.CSecColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CSec' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.CSecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NSec() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.NSecColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'NSec' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.NSecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _CProd() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP._CProdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CProd' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP._CProdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ref() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.RefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Ref' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.RefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Local() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.LocalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Local' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.LocalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NProd() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.NProdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'NProd' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.NProdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property vUn1() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.vUn1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'vUn1' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.vUn1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _vTot() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP._vTotColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'vTot' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP._vTotColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Quant() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP._QuantColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Quant' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP._QuantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NCM() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.NCMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'NCM' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.NCMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CSTPIS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.CSTPISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CSTPIS' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.CSTPISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CSTCOFINS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.CSTCOFINSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CSTCOFINS' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.CSTCOFINSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cprod() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.CprodColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Cprod' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.CprodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DEmis() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.DEmisColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'DEmis' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.DEmisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CCLifor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.CCLiforColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CCLifor' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.CCLiforColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NClifor() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.NCliforColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'NClifor' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.NCliforColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NCFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.NCFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'NCFOP' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.NCFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CProd2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.CProd2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CProd2' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.CProd2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Quant2() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtCFOP.Quant2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Quant2' na tabela 'dtCFOP' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCFOP.Quant2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCSTNull() As Boolean
            Return Me.IsNull(Me.tabledtCFOP.CSTColumn)
        End Function
        
    End Class
    
End Class
