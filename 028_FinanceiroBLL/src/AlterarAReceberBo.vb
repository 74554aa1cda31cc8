Imports Key.Entidades
Imports Financeiro.DAL

''' <summary>
''' Updates a receivable through AlterarAReceberDao. A False from the data layer reaches the caller
''' as False; errors surface as AlterarAReceberExceptions.
''' </summary>
Public Class AlterarAReceberBo

    Public _AReceber As AReceber

    Dim _AlterarAReceber As AlterarAReceberDao

    Public Function AlterarAReceber() As Boolean
        Try
            _AlterarAReceber = New AlterarAReceberDao
            _AlterarAReceber._Areceber = _AReceber

            AlterarAReceber = _AlterarAReceber.AlterarAReceber()

        Catch ex As Exception
            Throw New AlterarAReceberExceptions(ex.Message)
        Finally
            _AlterarAReceber = Nothing
            GC.Collect()
        End Try
    End Function
End Class
