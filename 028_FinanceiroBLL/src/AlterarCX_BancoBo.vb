Imports Key.Entidades
Imports Financeiro.DAL

''' <summary>
''' Updates a bank movement through AlterarCX_BancoDao. Errors surface as AlterarCX_VENDAExceptions,
''' the type of the other movement updates.
''' </summary>
Public Class AlterarCX_BancoBo

    Public _CX_BANCO As CX_BANCO

    Dim _AlterarCaixa_B As AlterarCX_BancoDao

    Public Function AlterarCX_Banco() As Boolean
        Try
            _AlterarCaixa_B = New AlterarCX_BancoDao
            _AlterarCaixa_B._CX_BANCO = _CX_BANCO

            AlterarCX_Banco = _AlterarCaixa_B.AlterarCX_Banco()

        Catch ex As Exception
            Throw New AlterarCX_VENDAExceptions(ex.Message)
        Finally
            _AlterarCaixa_B = Nothing
            GC.Collect()
        End Try
    End Function
End Class
