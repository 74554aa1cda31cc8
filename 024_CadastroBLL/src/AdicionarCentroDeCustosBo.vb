' Hands the caller-set _CX_Custo to a new AdicionarCentroDecustosDao, runs its
' AdicionarCentroDeCustos, and reports a False result or any exception as
' AdicionarCentroDeCustoExceptions.
Imports Key.Entidades
Imports Cadastro.DAL

Public Class AdicionarCentroDeCustosBo

    Private _novoCentrodeCustos As AdicionarCentroDecustosDao

    ''' <summary>
    ''' Set this before calling AdicionarCentroDeCustos, because the method forwards it to the DAO
    ''' as is, without checking for Nothing.
    ''' </summary>
    Public _CX_Custo As CX_CUSTO

    Public Function AdicionarCentroDeCustos() As Boolean

        Try

            _novoCentrodeCustos = New AdicionarCentroDecustosDao

            _novoCentrodeCustos._CX_Custo = _CX_Custo

            Dim ok As Boolean

            ok = _novoCentrodeCustos.AdicionarCentroDeCustos

            If ok = False Then Throw New AdicionarCentroDeCustoExceptions

            Return ok

        Catch ex As Exception

            Throw New AdicionarCentroDeCustoExceptions(ex.Message)

        Finally

            _novoCentrodeCustos = Nothing

            GC.Collect()

        End Try

    End Function

End Class
