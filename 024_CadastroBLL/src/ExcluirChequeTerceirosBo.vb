' Deletes third-party cheques through ExcluirChequeTerceirosDao using id, cheque and cport, all
' optional and forwarded unchanged, so how they select rows is left to the Dao. Failures surface
' as ExcluirAPNExceptions.
Imports Cadastro.DAL

Public Class ExcluirChequeTerceirosBo

    Private _Excluir As ExcluirChequeTerceirosDao

    Public Function ExcluirChequeTerceiros(Optional id As Integer = 0, Optional cheque As String = "", Optional cport As Integer = 0) As Boolean

        Try
            _Excluir = New ExcluirChequeTerceirosDao

            Dim Ok = _Excluir.ExcluirChequeTerceiros(id, cheque, cport)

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
