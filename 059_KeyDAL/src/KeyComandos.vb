Imports System.Data.OleDb
Imports Loguin.DAL

''' <summary>
''' What the Key.DAL classes share: a query with its values bound in order (Tabela), a statement
''' that returns the rows it changed (Executar), both on the program's connection, and the name of
''' a permission column (Permis01 to Permis30), which SQL cannot take as a parameter.
''' </summary>
Friend Module KeyComandos

    Friend Function Tabela(ByVal sql As String, ParamArray valores() As Object) As DataTable
        Dim resultado As New DataTable
        Try
            Conectar()
            Using command As OleDbCommand = Comando(sql, valores)
                Using adapter As New OleDbDataAdapter(command)
                    adapter.Fill(resultado)
                End Using
            End Using
            Return resultado
        Finally
            Desconectar()
        End Try
    End Function

    Friend Function Executar(ByVal sql As String, ParamArray valores() As Object) As Integer
        Try
            Conectar()
            Using command As OleDbCommand = Comando(sql, valores)
                Return command.ExecuteNonQuery()
            End Using
        Finally
            Desconectar()
        End Try
    End Function

    Friend Function ColunaPermis(ByVal Permis As String) As String
        If Not System.Text.RegularExpressions.Regex.IsMatch(Permis, "^Permis(0[1-9]|[12][0-9]|30)$", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
            Throw New ArgumentException("Permissão inválida: " & Permis)
        End If
        Return "[" & Permis & "]"
    End Function

    Private Function Comando(ByVal sql As String, ByVal valores() As Object) As OleDbCommand
        Dim command As New OleDbCommand With {.Connection = connection, .CommandText = sql}
        For Each valor As Object In valores
            command.Parameters.AddWithValue("?", valor)
        Next
        Return command
    End Function
End Module
