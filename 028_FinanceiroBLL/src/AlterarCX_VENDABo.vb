Imports Key.Entidades
Imports Financeiro.DAL

''' <summary>
''' Updates a cash movement through AlterarCX_VENDADao. TIPO is passed on unchanged. Errors
''' surface as AlterarCX_VENDAExceptions.
''' </summary>
Public Class AlterarCX_VENDABo

    Public _CX_CAIXA As CX_CAIXA

    Dim _AlterarCaixa As AlterarCX_VENDADao

    Public Function AlterarCX_CAIXA(Optional ByVal TIPO As String = "") As Boolean
        Try
            _AlterarCaixa = New AlterarCX_VENDADao
            _AlterarCaixa._CX_CAIXA = _CX_CAIXA

            AlterarCX_CAIXA = _AlterarCaixa.AlterarCX_CAIXA(TIPO)

        Catch ex As Exception
            Throw New AlterarCX_VENDAExceptions(ex.Message)
        Finally
            _AlterarCaixa = Nothing
            GC.Collect()
        End Try
    End Function
End Class
