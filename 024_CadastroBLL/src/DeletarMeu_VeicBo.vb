' Deletes the Meu_Veic record keyed by CVeic via DeletarMeu_VeicDao, converting a False result or
' any error into ExcluirAPNExceptions that carries only the caught message.
Imports Cadastro.DAL

Public Class DeletarMeu_VeicBo

    Private _Excluir As DeletarMeu_VeicDao

    Public Function DeletarMeu_Veic(CVeic As Integer) As Boolean

        Try
            _Excluir = New DeletarMeu_VeicDao

            Dim Ok = _Excluir.DeletarMeu_Veic(CVeic)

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
