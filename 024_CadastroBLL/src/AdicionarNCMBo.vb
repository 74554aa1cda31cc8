Imports Cadastro.DAL

''' <summary>
''' Responsável pelo cadastro de NCM
''' </summary>
Public Class AdicionarNCMbo
    Dim _novoNCM As AdicionarNCMDao

    ''' <summary>
    ''' Inclui um novo NCM
    ''' </summary>
    ''' <param name="NCM">Código NCM</param>
    ''' <param name="NNCM">Descrição do NCM</param>
    ''' <param name="UN">Unidade de medidad</param>
    ''' <param name="CPis">Código PIS</param>
    ''' <param name="CCofins">Código COFINS</param>
    ''' <returns>Boolean</returns>
    Function AdicionarNCM(ByVal NCM As String, ByVal NNCM As String, ByVal UN As String,
                          ByVal CPis As String, ByVal CCofins As String) As Boolean
        Try
            _novoNCM = New AdicionarNCMDao
            ' The five codes go to the DAO unchanged, with no format check on NCM or on the PIS
            ' and COFINS codes here.
            Dim _retorno As Boolean = _novoNCM.AdicionarNCM(NCM, NNCM, UN, CPis, CCofins)
            ' A False result throws, so the documented Boolean return is always True.
            If _retorno = False Then Throw New AdicionarNCMExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarNCMExceptions(ex.Message)
        Finally
            _novoNCM = Nothing
            GC.Collect()
        End Try
    End Function
End Class
