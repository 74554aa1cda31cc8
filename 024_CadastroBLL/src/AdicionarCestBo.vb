' Passes the three CEST fields straight to AdicionarCestDao and turns its outcome into True or an
' AdicionarCESTExceptions, so a False from the DAO never reaches the caller as a return value.
Imports Cadastro.DAL

''' <summary>
''' Classe para criação de novo CEST
''' </summary>
Public Class AdicionarCestBo
    Dim _novoCest As AdicionarCestDao

    Function AdicionarCest(ByVal legal_tbc As String, ByVal ncm_tbc As String, ByVal descricao_tbc As String) As Boolean
        Try
            _novoCest = New AdicionarCestDao
            Dim _retorno As Boolean = _novoCest.AdicionarCest(legal_tbc, ncm_tbc, descricao_tbc)
            If _retorno = False Then Throw New AdicionarCESTExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarCESTExceptions(ex.Message)
        Finally
            _novoCest = Nothing
            GC.Collect()
        End Try
    End Function
End Class
