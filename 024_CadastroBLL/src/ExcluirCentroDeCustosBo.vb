' Deletes a cost centre described by the public _CX_CUSTO entity. The caller must set that field
' before calling ExcluirCentroDeCustos, which hands it to a new DAO.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ExcluirCentroDeCustosBo
    Public _CX_CUSTO As CX_CUSTO
    Dim _ExcluirCentroDeCusto As ExcluirCentroDeCustosDao
    Function ExcluirCentroDeCustos() As Boolean

        Try
            _ExcluirCentroDeCusto = New ExcluirCentroDeCustosDao
            ' The entity reference is passed on unchanged, whatever the caller left in the field.
            _ExcluirCentroDeCusto._CX_CUSTO = _CX_CUSTO

            Dim retorno As Boolean = _ExcluirCentroDeCusto.ExcluirCentroDeCustos()

            ' False is treated as failure. The Catch rewraps this exception with its message.
            If retorno = False Then
                Throw New ExcluirCentroDeCustosExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirCentroDeCustosExceptions(ex.Message)
        Finally
            _ExcluirCentroDeCusto = Nothing
            GC.Collect()
        End Try
    End Function
End Class
