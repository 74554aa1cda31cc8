Imports System.Data.SqlClient

' The program's own SQL Server helpers that the comandosDAL files reach through
' "Imports Extencoes.Solar". The connection string is the setting ConexaoSQL (in the
' program's config, connectionStrings name "Comandos.DAL.My.MySettings.ConexaoSQL").
Namespace Global.Extencoes.Solar

    ''' <summary>
    ''' One named SQL parameter: campo is its name as written in the SQL (such as "@empresa_codigo"),
    ''' val its value.
    ''' </summary>
    Public Class Parametro
        Public campo As String
        Public val As Object
    End Class

    Public Module AcessoSQL

        ''' <summary>
        ''' Code of the company that the user works in; the queries filter by it.
        ''' </summary>
        Public aEmpresaCodigo As String = ""

        Private Function NovoComando(sql As String, params As List(Of Parametro), con As SqlConnection) As SqlCommand
            Dim cmd As New SqlCommand(sql, con)

            If params IsNot Nothing Then
                For Each p As Parametro In params
                    cmd.Parameters.AddWithValue(p.campo, If(p.val, DBNull.Value))
                Next
            End If

            Return cmd
        End Function

        ''' <summary>
        ''' Runs a query with its parameters and returns its rows. When pRetornaErro is True a failure
        ''' leaves its message in msg_erro and the table comes back empty; when False the failure
        ''' reaches the caller.
        ''' </summary>
        Public Function retorna_dt(sql As String, params As List(Of Parametro), pRetornaErro As Boolean, Optional ByRef msg_erro As String = "") As DataTable
            Dim dt As New DataTable

            Try
                Using con As New SqlConnection(Global.Comandos.DAL.My.MySettings.Default.ConexaoSQL)
                    Using da As New SqlDataAdapter(NovoComando(sql, params, con))
                        da.Fill(dt)
                    End Using
                End Using
            Catch ex As Exception When pRetornaErro
                msg_erro = ex.Message
            End Try

            Return dt
        End Function

        ''' <summary>
        ''' Runs a command (or a batch of them) with its parameters. Returns "" when it succeeds,
        ''' else the error's message.
        ''' </summary>
        Public Function executaSQL(sql As String, params As List(Of Parametro)) As String
            Try
                Using con As New SqlConnection(Global.Comandos.DAL.My.MySettings.Default.ConexaoSQL)
                    con.Open()
                    Using cmd As SqlCommand = NovoComando(sql, params, con)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using

                Return ""
            Catch ex As Exception
                Return ex.Message
            End Try
        End Function

    End Module

End Namespace
