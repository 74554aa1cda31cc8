' Passes CANP and NANP to a new AdicionarANPDao and reports a False result or any exception as
' AdicionarANPExceptions.
Imports Cadastro.DAL

Public Class AdicionarANPBo

    Private _novoANP As AdicionarANPDao

    Public Function AdicionarANP(ByVal CANP As String, ByVal NANP As String) As Boolean

        Try
            _novoANP = New AdicionarANPDao

            Dim ok As Boolean

            ok = _novoANP.AdicionarANP(CANP, NANP)

            ' This throw is caught just below and rethrown, so callers see only the copied default
            ' message.
            If ok = False Then Throw New AdicionarANPExceptions

            Return ok

        Catch ex As Exception

            Throw New AdicionarANPExceptions(ex.Message)

        Finally

            _novoANP = Nothing

            GC.Collect()
        End Try

    End Function

End Class
