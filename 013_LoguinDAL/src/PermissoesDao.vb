Imports System.Data.OleDb

''' <summary>
''' The permissions of one user in every module: the user's KEY_PERMIS rows with the module's name
''' (KEY_MODULO.NModulo), in module order. The login reads them once the user is found.
''' </summary>
Public Class PermissoesDao

    Public Function ObterPermissoesUsuario(ByVal CUsuario As Integer) As DataTable
        Dim tabela As New DataTable
        Try
            Conectar()
            Using command As New OleDbCommand With {.Connection = connection, .CommandText = "SELECT KEY_PERMIS.*, KEY_MODULO.NModulo FROM KEY_PERMIS INNER JOIN KEY_MODULO ON KEY_PERMIS.CModulo = KEY_MODULO.CModulo " &
                                              "WHERE KEY_PERMIS.CUsuario = ? ORDER BY KEY_PERMIS.CModulo"}
                command.Parameters.AddWithValue("?", CUsuario)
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
