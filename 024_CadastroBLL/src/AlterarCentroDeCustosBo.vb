' Hands the cost centre held in _CX_CUSTO to a new AlterarCentroDeCustosDao and reports the
' outcome as True or an exception.
Imports Key.Entidades
Imports Cadastro.DAL

Public Class AlterarCentroDeCustosBo

    Private _AlterarCentrodeCustos As AlterarCentroDeCustosDao

    Public _CX_CUSTO As CX_CUSTO

    ''' <summary>
    ''' Set _CX_CUSTO before calling. Every failure surfaces as AlterarCentroDeCustosExceptions.
    ''' </summary>
    Public Function AlterarCentroDeCustos() As Boolean

        Try

            _AlterarCentrodeCustos = New AlterarCentroDeCustosDao

            ' The DAO reads the entity from its own field, so _CX_CUSTO must be assigned there
            ' before AlterarCentroDeCustos is called on it.
            _AlterarCentrodeCustos._CX_CUSTO = _CX_CUSTO

            Dim ok As Boolean

            ok = _AlterarCentrodeCustos.AlterarCentroDeCustos

            If ok = False Then Throw New AlterarCentroDeCustosExceptions

            Return ok

        Catch ex As Exception

            Throw New AlterarCentroDeCustosExceptions(ex.Message)

        Finally

            _AlterarCentrodeCustos = Nothing

            GC.Collect()

        End Try

    End Function

End Class
