' Stores a periodo string through IncluirPeriodoDao and returns True. It throws
' AdicionarAnexosExceptions when the DAO reports False or fails.
Imports Cadastro.DAL

Public Class IncluirPeriodoBo
    Dim _novo As IncluirPeriodoDao

    Function IncluirPeriodo(ByVal periodo As String) As Boolean
        Try
            _novo = New IncluirPeriodoDao
            Dim Retorno As Boolean = _novo.IncluirPeriodo(periodo)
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
