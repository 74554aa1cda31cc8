' Derives a count from a document's correction records in CCORRECAO. The method first loads all
' matching rows into the public Dt. It then runs the same parameterized command again as a data
' reader and counts filled slots across columns 4 to 35.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterUltimaCartaDeCorrecaoDocumentoDao

    Dim Command = New OleDbCommand
    Public Dt As DataTable
    Dim _oledap As OleDbDataAdapter = Nothing

    Public Function ObterUltimaCartaDeCorrecaoDocumento(ByVal Doc As String) As Integer
        Try
            Dim Exec As Integer = 0

            Dt = Nothing
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sql As String = ""
            sql = "SELECT * FROM CCORRECAO where Doc =?"
            Command.CommandText = sql
            Command.Parameters.AddWithValue("?", Doc.ToString())

            _oledap = New OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)

            Dim dr = Command.ExecuteReader()
            ' Exec starts at 1 and rises by one for each non-blank column taken in order; the
            ' first blank column ends both loops. For example, columns 4, 5 and 6 filled and
            ' column 7 blank gives 4, and no matching rows gives 1.
            Dim i As Integer = 1
            Exec = i
            Dim CodCarta As String = ""
            While dr.Read()
                For t As Integer = 4 To 35 Step 1

                    CodCarta = dr(t).ToString

                    If CodCarta.Trim <> "" Then
                        i = i + 1
                        Exec = i

                    Else
                        Exit While
                    End If
                Next
            End While


            dr.Close()
            Command.Dispose()

            Return Exec

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()
            Conexao.Desconectar()
        End Try

    End Function


End Class
