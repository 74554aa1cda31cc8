' Reads the DSenha value of one user, looked up by code, into a ValidadeSenha; an empty value
' becomes today's short date, and the result is Nothing when no row matches. On every exit the
' command is cancelled, disposed and cleared, and Desconectar is called.
Imports Loguin.Entidades

Public Class VencimentoSenhaDao
    Private Command As OleDb.OleDbCommand = New OleDb.OleDbCommand

    Public Function ObterVencimentoSenha(ByVal CUSUARIO As String) As ValidadeSenha
        Try
            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection


            Command.CommandText = "SELECT DSenha FROM KEY_USUARIO WHERE CUSUARIO=@CUSUARIO"
            ' The code arrives as text and is trimmed; OleDb binds it by position to the single
            ' marker.
            Command.Parameters.AddWithValue("@CUSUARIO", CUSUARIO.Trim)


            Dim Reader As OleDb.OleDbDataReader = Command.ExecuteReader
            Dim ValidadeSenha As ValidadeSenha = Nothing
            While Reader.Read()
                ValidadeSenha = New Loguin.Entidades.ValidadeSenha

                If Not IsDBNull(Reader("DSenha").ToString) AndAlso Not String.IsNullOrEmpty(Reader("DSenha").ToString) Then
                    ValidadeSenha.ValidadeSenha = Reader("DSenha").ToString
                Else

                    ValidadeSenha.ValidadeSenha = FormatDateTime(Date.Now, DateFormat.ShortDate)
                End If
            End While
            Reader.Close()
            Return ValidadeSenha


        Catch ex As Exception
            Throw
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()

        End Try
    End Function
End Class
