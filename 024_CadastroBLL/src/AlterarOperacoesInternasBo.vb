''' <summary>
''' Saves the internal-operation record held in _COI through a new AlterarOperacoesInternasDao.
''' Callers must assign _COI first, because the method takes no arguments and hands the field to the
''' DAO.
''' </summary>
Public Class AlterarOperacoesInternasBo

    Dim _AlterarOperacoesInternas As Cadastro.DAL.AlterarOperacoesInternasDao
    Public _COI As Key.Entidades.COI

    Public Function AlterarOperacoesInternas() As Boolean
        Try
            _AlterarOperacoesInternas = New Cadastro.DAL.AlterarOperacoesInternasDao
            _AlterarOperacoesInternas._COI = _COI
            Dim oVartetresult As Boolean = _AlterarOperacoesInternas.AlterarOperacoesInternas()

            ' A False result ends up as an AlterarOperacoesInternasExceptions through the Catch.
            If oVartetresult = False Then Throw New AlterarOperacoesInternasExceptions

            Return oVartetresult
        Catch ex As Exception
            Throw New AlterarOperacoesInternasExceptions(ex.Message)
        Finally
            _AlterarOperacoesInternas = Nothing
            GC.Collect()
        End Try
    End Function

End Class
