' Runs ExcluirCestDao.ExcluirCest for codigo_tbc and reports a False result or any exception as
' ExcluirCESTExceptions.
Imports Cadastro.DAL

Public Class ExcluirCestBo

    Private _ExclurCest As ExcluirCestDao

    Public Function ExcluirCest(ByVal codigo_tbc As Integer) As Boolean

        Try

            _ExclurCest = New ExcluirCestDao

            Dim ok As Boolean

            ok = _ExclurCest.ExcluirCest(codigo_tbc)

            If ok = False Then Throw New ExcluirCESTExceptions

            Return ok

        Catch ex As Exception

            ' This also catches the throw above, so a False result surfaces with only its default
            ' message.
            Throw New ExcluirCESTExceptions(ex.Message)

        Finally

            _ExclurCest = Nothing

            GC.Collect()

        End Try

    End Function

End Class
