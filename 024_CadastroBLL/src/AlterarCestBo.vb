Imports Cadastro.DAL

''' <summary>
''' Classe para alteração de CEST
''' </summary>
Public Class AlterarCestBo
    Dim _AlterarCest As AlterarCestDao

    ''' <summary>
    ''' Updates the CEST codigo_tbc. A False result from the data layer is raised as
    ''' AlterarCESTExceptions.
    ''' </summary>
    Function AlterarCest(ByVal codigo_tbc As Integer, ByVal legal_tbc As String, ByVal ncm_tbc As String, ByVal descricao_tbc As String) As Boolean
        Try
            _AlterarCest = New AlterarCestDao
            Dim _retorno As Boolean = _AlterarCest.AlterarCest(codigo_tbc, legal_tbc, ncm_tbc, descricao_tbc)
            If _retorno = False Then Throw New AlterarCESTExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AlterarCESTExceptions(ex.Message)
        Finally
            _AlterarCest = Nothing
            GC.Collect()
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the CEST codes of all products through the data layer.
    ''' </summary>
    Function AlterarCestGERAL() As Boolean
        Try
            _AlterarCest = New AlterarCestDao
            Dim _retorno As Boolean = _AlterarCest.AlterarCestGERAL()
            If _retorno = False Then Throw New AlterarCESTExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AlterarCESTExceptions(ex.Message)
        Finally
            _AlterarCest = Nothing
            GC.Collect()
        End Try
    End Function
End Class
