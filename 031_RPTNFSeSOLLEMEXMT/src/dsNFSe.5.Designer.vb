Option Strict Off
Option Explicit On

Partial Public Class dsNFSe
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtInfNFSeRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tabledtInfNFSe.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCodigoVerificacaoNull() As Boolean
            Return Me.IsNull(Me.tabledtInfNFSe.CodigoVerificacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCodigoVerificacaoNull()
            Me(Me.tabledtInfNFSe.CodigoVerificacaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNfseSubstituidaNull() As Boolean
            Return Me.IsNull(Me.tabledtInfNFSe.NfseSubstituidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNfseSubstituidaNull()
            Me(Me.tabledtInfNFSe.NfseSubstituidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOutrasInformacoesNull() As Boolean
            Return Me.IsNull(Me.tabledtInfNFSe.OutrasInformacoesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOutrasInformacoesNull()
            Me(Me.tabledtInfNFSe.OutrasInformacoesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsValorCreditoNull() As Boolean
            Return Me.IsNull(Me.tabledtInfNFSe.ValorCreditoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetValorCreditoNull()
            Me(Me.tabledtInfNFSe.ValorCreditoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstpAmbNFeNull() As Boolean
            Return Me.IsNull(Me.tabledtInfNFSe.tpAmbNFeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettpAmbNFeNull()
            Me(Me.tabledtInfNFSe.tpAmbNFeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDataEmissaoRpsNull() As Boolean
            Return Me.IsNull(Me.tabledtInfNFSe.DataEmissaoRpsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDataEmissaoRpsNull()
            Me(Me.tabledtInfNFSe.DataEmissaoRpsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSerieNull() As Boolean
            Return Me.IsNull(Me.tabledtInfNFSe.SerieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSerieNull()
            Me(Me.tabledtInfNFSe.SerieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRpsNull() As Boolean
            Return Me.IsNull(Me.tabledtInfNFSe.RpsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRpsNull()
            Me(Me.tabledtInfNFSe.RpsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dtValoresNFSeRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtValoresNFSe As dtValoresNFSeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtValoresNFSe = CType(Me.Table,dtValoresNFSeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BaseCalculo() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.BaseCalculoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'BaseCalculo' na tabela 'dtValoresNFSe' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.BaseCalculoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Aliquota() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.AliquotaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Aliquota' na tabela 'dtValoresNFSe' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.AliquotaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValorIss() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.ValorIssColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'ValorIss' na tabela 'dtValoresNFSe' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.ValorIssColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValorLiquidoNfse() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.ValorLiquidoNfseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'ValorLiquidoNfse' na tabela 'dtValoresNFSe' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.ValorLiquidoNfseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValorServicos() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.ValorServicosColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'ValorServicos' na tabela 'dtValoresNFSe' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.ValorServicosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValorDeducoes() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.ValorDeducoesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'ValorDeducoes' na tabela 'dtValoresNFSe' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.ValorDeducoesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValorPis() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.ValorPisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'ValorPis' na tabela 'dtValoresNFSe' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.ValorPisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValorCofins() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.ValorCofinsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'ValorCofins' na tabela 'dtValoresNFSe' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.ValorCofinsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValorInss() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.ValorInssColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'ValorInss' na tabela 'dtValoresNFSe' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.ValorInssColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValorCsll() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.ValorCsllColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'ValorCsll' na tabela 'dtValoresNFSe' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.ValorCsllColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OutrasRetencoes() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.OutrasRetencoesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'OutrasRetencoes' na tabela 'dtValoresNFSe' é DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.OutrasRetencoesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DescontoIncondicionado() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.DescontoIncondicionadoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'DescontoIncondicionado' na tabela 'dtValoresNFSe' é DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.DescontoIncondicionadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DescontoCondicionado() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.DescontoCondicionadoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'DescontoCondicionado' na tabela 'dtValoresNFSe' é DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.DescontoCondicionadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ResponsavelRetencao() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.ResponsavelRetencaoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'ResponsavelRetencao' na tabela 'dtValoresNFSe' é DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.ResponsavelRetencaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IssRetido() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.IssRetidoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'IssRetido' na tabela 'dtValoresNFSe' é DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.IssRetidoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ItemListaServico() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.ItemListaServicoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'ItemListaServico' na tabela 'dtValoresNFSe' é DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.ItemListaServicoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CodigoCnae() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.CodigoCnaeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'CodigoCnae' na tabela 'dtValoresNFSe' é DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.CodigoCnaeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RegimeEspecialTributacao() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.RegimeEspecialTributacaoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'RegimeEspecialTributacao' na tabela 'dtValoresNFSe' é DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.RegimeEspecialTributacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OptanteSimplesNacional() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.OptanteSimplesNacionalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'OptanteSimplesNacional' na tabela 'dtValoresNFSe' é DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.OptanteSimplesNacionalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IncentivoFiscal() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.IncentivoFiscalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'IncentivoFiscal' na tabela 'dtValoresNFSe' é DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.IncentivoFiscalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExigibilidadeISS() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.ExigibilidadeISSColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'ExigibilidadeISS' na tabela 'dtValoresNFSe' é DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.ExigibilidadeISSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Discriminacao() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.DiscriminacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'Discriminacao' na tabela 'dtValoresNFSe' é DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.DiscriminacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NItemLei166() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.NItemLei166Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'NItemLei166' na tabela 'dtValoresNFSe' é DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.NItemLei166Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValorIr() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtValoresNFSe.ValorIrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("O valor da coluna 'ValorIr' na tabela 'dtValoresNFSe' é DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tabledtValoresNFSe.ValorIrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBaseCalculoNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.BaseCalculoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBaseCalculoNull()
            Me(Me.tabledtValoresNFSe.BaseCalculoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAliquotaNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.AliquotaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAliquotaNull()
            Me(Me.tabledtValoresNFSe.AliquotaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsValorIssNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.ValorIssColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetValorIssNull()
            Me(Me.tabledtValoresNFSe.ValorIssColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsValorLiquidoNfseNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.ValorLiquidoNfseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetValorLiquidoNfseNull()
            Me(Me.tabledtValoresNFSe.ValorLiquidoNfseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsValorServicosNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.ValorServicosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetValorServicosNull()
            Me(Me.tabledtValoresNFSe.ValorServicosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsValorDeducoesNull() As Boolean
            Return Me.IsNull(Me.tabledtValoresNFSe.ValorDeducoesColumn)
        End Function
        
    End Class
    
End Class
