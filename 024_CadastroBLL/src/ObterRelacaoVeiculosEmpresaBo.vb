' Forwards vehicle name, plate, model year, owner name and an ativo flag to
' ObterRelacaoVeiculosEmpresaDao and returns its DataTable. The DAO is created per call and
' released in Finally. Nothing results and errors become ObterItemLeiExceptions.
Imports Cadastro.DAL

Public Class ObterRelacaoVeiculosEmpresaBo
    Private _Obter As ObterRelacaoVeiculosEmpresaDao
    Private relacao As New DataTable
    ''' <summary>
    ''' ativo is Boolean? so Nothing, passed by default, can differ from False. Empty strings are
    ''' forwarded unchanged.
    ''' </summary>
    Public Function ObterRelacaoVeiculosEmpresa(Optional ByVal nomeVeiculo As String = "",
                                                Optional ByVal Placa As String = "",
                                                Optional ByVal AnoModelo As String = "",
                                                Optional ByVal nomedeQuem As String = "",
                                                Optional ByVal ativo As Boolean? = Nothing) As DataTable
        Try
            _Obter = New ObterRelacaoVeiculosEmpresaDao
            relacao = _Obter.ObterRelacaoVeiculosEmpresa(nomeVeiculo, Placa, AnoModelo, nomedeQuem, ativo)
            If relacao Is Nothing Then
                Throw New ObterItemLeiExceptions
            End If
            Return relacao
        Catch ex As Exception
            ' Also catches the Nothing-result exception above, so callers see one exception type.
            Throw New ObterItemLeiExceptions(ex.Message)
        Finally
            _Obter = Nothing
            GC.Collect()
        End Try
    End Function

End Class
