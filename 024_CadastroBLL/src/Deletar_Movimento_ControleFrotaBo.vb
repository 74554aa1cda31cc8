' Deletes a fleet-control movement by ID through Deletar_Movimento_ControleFrotaDao. A False
' result or any Dao error is rethrown as ExcluirAPNExceptions with the caught message, so a normal
' return is always True.
Imports Cadastro.DAL

Public Class Deletar_Movimento_ControleFrotaBo

    Private _Excluir As Deletar_Movimento_ControleFrotaDao

    Public Function Deletar_Movimento_ControleFrota(ID As Integer) As Boolean

        Try
            _Excluir = New Deletar_Movimento_ControleFrotaDao

            Dim Ok = _Excluir.Deletar_Movimento_ControleFrota(ID)

            If Not Ok Then
                Throw New ExcluirAPNExceptions()
            End If

            Return Ok

        Catch ex As Exception
            Throw New ExcluirAPNExceptions(ex.Message)
        Finally
            _Excluir = Nothing
            GC.Collect()
        End Try


    End Function
End Class
