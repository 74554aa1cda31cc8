' Stores a new aldeia from a name and notes through IncluirAldeiaDao. It returns True or throws
' AdicionarAnexosExceptions with the message of whatever failed.
Imports Cadastro.DAL

Public Class IncluirAldeiaBo
    Dim _novo As IncluirAldeiaDao

    Function IncluirAldeia(ByVal Nome As String, ByVal Obs As String) As Boolean
        Try
            _novo = New IncluirAldeiaDao
            Dim Retorno As Boolean = _novo.IncluirAldeia(Nome, Obs)
            If Retorno = False Then Throw New AdicionarAnexosExceptions
            Return Retorno
        Catch ex As Exception
            Throw New AdicionarAnexosExceptions(ex.Message)
        Finally
            _novo = Nothing
            GC.Collect()
        End Try
    End Function
End Class
