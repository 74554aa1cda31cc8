' Deletes through ExcluirServicosTecnicoDao by ID, CServ and Doc. A False DAO result or any error
' becomes ObterRelacaoGenericExceptions.
Imports Vendas.DAL

Public Class ExcluirServicosTecnicoBo

    Dim _Excluir As ExcluirServicosTecnicoDao

    Function ExcluirServicosTecnico(ByVal ID As Integer, Optional ByVal CServ As Integer = 0, Optional ByVal Doc As String = "") As Boolean

        Try
            ' A non-blank Doc skips the ID check. With a blank Doc, an ID of 0 or less returns
            ' False without calling the DAO, and this is the only way the method returns False.
            If Doc.Trim <> "" Then
            Else
                If ID <= 0 Then
                    Return False
                End If
            End If

            _Excluir = New ExcluirServicosTecnicoDao

            Dim ret As Boolean

            ret = _Excluir.ExcluirServicosTecnico(ID, CServ, Doc)

            If ret = False Then
                Throw New ObterRelacaoGenericExceptions
            Else
                Return ret
            End If

        Catch ex As Exception
            Throw New ObterRelacaoGenericExceptions(ex.Message)
        Finally
            _Excluir = Nothing
            GC.Collect()
        End Try

    End Function

End Class
