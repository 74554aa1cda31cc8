Imports Cadastro.DAL

Public Class AlterarAldeiaBo
    Dim _Alterar As AlterarAldeiaDao

    ''' <summary>
    ''' Nome and Obs go to the DAO unchanged; failure surfaces as AlterarANPExceptions.
    ''' </summary>
    Function AlterarAldeia(ByVal id As Integer, ByVal Nome As String, ByVal Obs As String) As Boolean
        Try
            _Alterar = New AlterarAldeiaDao
            Dim Retorno As Boolean = _Alterar.AlterarAldeia(id, Nome, Obs)
            If Retorno = False Then Throw New AlterarANPExceptions
            Return Retorno
        Catch ex As Exception
            Throw New AlterarANPExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
