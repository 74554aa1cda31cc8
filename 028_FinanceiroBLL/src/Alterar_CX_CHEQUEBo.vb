' Copies the cheque entity set by the caller into a new DAO, runs that DAO's update and returns
' its Boolean.
Imports Key.Entidades
Imports Financeiro.DAL

''' <summary>
''' Updates a cheque movement through Alterar_CX_CHEQUEDao. Errors surface as
''' AlterarCX_VENDAExceptions.
''' </summary>
Public Class Alterar_CX_CHEQUEBo

    Public _CX_CHEQUE As CX_CHEQUE

    Dim _AlterarCaixa_C As Alterar_CX_CHEQUEDao

    Public Function AlterarCX_CHEQUE() As Boolean
        Try
            _AlterarCaixa_C = New Alterar_CX_CHEQUEDao
            ' _CX_CHEQUE must be set before this call; if it is left Nothing, Nothing is what the
            ' DAO receives.
            _AlterarCaixa_C._CX_CHEQUE = _CX_CHEQUE

            AlterarCX_CHEQUE = _AlterarCaixa_C.AlterarCX_CHEQUE()

        Catch ex As Exception
            Throw New AlterarCX_VENDAExceptions(ex.Message)
        Finally
            _AlterarCaixa_C = Nothing
            GC.Collect()
        End Try
    End Function
End Class
