' Saves the AReceber entity held in the public field through the data layer. A False result or any
' failure is raised as AdicionarAReceberExceptions.
Imports Key.Entidades
Imports Financeiro.DAL

Public Class AdicionarAReceberBo
    Dim _novoAreceber As AdicionarAReceberDao

    Public _AReceber As AReceber

    Public Function AdicionarAReceber() As Boolean
        Try
            _novoAreceber = New AdicionarAReceberDao
            _novoAreceber._Areceber = _AReceber
            Dim result = _novoAreceber.AdicionarAReceber
            If result = False Then
                Throw New AdicionarAReceberExceptions
            End If
            Return result
        Catch ex As Exception
            Throw New AdicionarAReceberExceptions(ex.Message)
        Finally
            ' Finally clears the entity, so callers must assign _AReceber again before every call.
            _AReceber = Nothing
            _novoAreceber = Nothing
            GC.Collect()
        End Try
    End Function
End Class
