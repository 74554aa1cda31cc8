' Computes the next Origem number for Entrada: reads MAX(Entrada.Origem), passes its text through
' ExtencaoSolar.Right with 6, converts the result with CInt and adds one.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices.Marshal
Imports Key.Entidades
Imports Key.Visoes
Imports Loguin.DAL

Public Class ObtemUltimaOrigemEntradaDao

    Dim Command = New OleDbCommand

    Dim Dt As DataTable

    Public Function ObtemUltimaOrigemEntrada() As Integer

        Try
            ' Stays 0 only if no row is read.
            ObtemUltimaOrigemEntrada = 0

            Command = New OleDbCommand

            Conectar()

            Command.Connection = connection

            Dim strSelect As String = ""

            strSelect = "SELECT Max(Entrada.Origem) AS MaxOrigem FROM Entrada"

            Command.CommandText = strSelect

            Dim reader = Command.ExecuteReader()

            ' A MAX query without GROUP BY returns one row, so this body runs once.
            While reader.Read()

                Try
                    ' Any exception while converting falls back to 1, so a MaxOrigem that cannot
                    ' be converted yields 1 instead of an error.
                    ObtemUltimaOrigemEntrada = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(reader("MaxOrigem").ToString(), 6)) + 1

                Catch ex As Exception
                    ObtemUltimaOrigemEntrada = 1

                End Try

            End While

            reader.Close()
            Command.Dispose()

        Catch ex As Exception

            Throw New Exception(ex.Message)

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
