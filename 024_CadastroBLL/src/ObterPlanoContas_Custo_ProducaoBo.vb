' Two queries over ObterPlanoContas_Custo_ProducaoDao: one filtered by account code, four level
' names and an account name, and one with no arguments. Both share the relacao field and the
' _ObterRelacao DAO field. Each creates a new DAO and returns the DAO's DataTable. Failures or a
' Nothing result become ObterRelacaoAlteracoesExceptions.
Imports Cadastro.DAL


Public Class ObterPlanoContas_Custo_ProducaoBo
    Private _ObterRelacao As ObterPlanoContas_Custo_ProducaoDao
    ''' <summary>
    ''' Written by both methods; the caller gets the reference captured by Return, not this field.
    ''' </summary>
    Dim relacao As New DataTable

    Public Function ObterPlanoContas_Custo_Producao(Optional ByVal CConta As String = "", _
                                                    Optional ByVal Nivel1 As String = "", _
                                                    Optional ByVal Nivel2 As String = "", _
                                                    Optional ByVal Nivel3 As String = "", _
                                                    Optional ByVal Nivel4 As String = "", _
                                                    Optional ByVal NConta As String = "") As DataTable
        Try
            _ObterRelacao = New ObterPlanoContas_Custo_ProducaoDao
            ' The six text filters are passed positionally, so their order must match the DAO
            ' signature.
            relacao = _ObterRelacao.ObterPlanoContas_Custo_Producao(CConta, Nivel1, Nivel2, Nivel3, Nivel4, NConta)
            If relacao Is Nothing Then
                Throw New ObterRelacaoAlteracoesExceptions
            End If
            Return relacao
        Catch ex As Exception
            Throw New ObterRelacaoAlteracoesExceptions(ex.Message)
        Finally
            ' Finally clears the shared result field rather than the DAO. The table already
            ' captured by Return is still handed to the caller, while _ObterRelacao stays set
            ' until the next call replaces it.
            relacao = Nothing
            GC.Collect()
        End Try
    End Function
    ''' <summary>
    ''' Parameterless variant that fetches the base data. Its error handling and Finally clean-up
    ''' match the filtered method.
    ''' </summary>
    Public Function ObterPlanoContas_Custo_Producao_Bases() As DataTable
        Try
            _ObterRelacao = New ObterPlanoContas_Custo_ProducaoDao
            relacao = _ObterRelacao.ObterPlanoContas_Custo_Producao_Bases()
            If relacao Is Nothing Then
                Throw New ObterRelacaoAlteracoesExceptions
            End If
            Return relacao
        Catch ex As Exception
            Throw New ObterRelacaoAlteracoesExceptions(ex.Message)
        Finally
            relacao = Nothing
            GC.Collect()
        End Try
    End Function
End Class
