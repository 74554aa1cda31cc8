Imports System.Data.OleDb

''' <summary>
''' Reads users from KEY_USUARIO as tables: the row of one user (the login screens read its
''' NUsuario) and the list of users that the permissions screen shows, with the name of the person
''' (CLIFOR) that each user stands for.
''' </summary>
Public Class InformacoesUsuarioLogadoDao

    Public Function ObterInformacoesUsuarioLogado(ByVal CUsuario As Integer) As DataTable
        Return Consultar("SELECT * FROM KEY_USUARIO WHERE CUsuario = ?", CUsuario)
    End Function

    ''' <summary>
    ''' Every user whose name contains NUsuario (all users when it is empty), in name order.
    ''' </summary>
    Public Function ObterRelacaoUsuarios(ByVal NUsuario As String) As DataTable
        Return Consultar("SELECT KEY_USUARIO.*, CLIFOR.NClifor FROM KEY_USUARIO LEFT JOIN CLIFOR ON KEY_USUARIO.CCliFor = CLIFOR.CCLifor " &
                         "WHERE KEY_USUARIO.NUsuario LIKE ? ORDER BY KEY_USUARIO.NUsuario", "%" & NUsuario.Trim() & "%")
    End Function

    Private Function Consultar(ByVal sql As String, ByVal valor As Object) As DataTable
        Dim tabela As New DataTable
        Try
            Conectar()
            Using command As New OleDbCommand With {.Connection = connection, .CommandText = sql}
                command.Parameters.AddWithValue("?", valor)
                Using adapter As New OleDbDataAdapter(command)
                    adapter.Fill(tabela)
                End Using
            End Using
            Return tabela
        Finally
            Desconectar()
        End Try
    End Function
End Class
