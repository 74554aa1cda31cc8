' Reads the CLI_LOCAL table and turns each row into a display string holding its CLocal code and
' NLocal name, ordered by CLocal. ObterListaDeLocais builds the SQL on the Command field and can
' filter by a single CCLifor value. It reads the rows with a data reader. Its Finally block
' disposes the command and calls Desconectar whether the read succeeds or fails.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar

Public Class ObterListaDeLocaisDao
    Private Command As New OleDbCommand

    Public Function ObterListaDeLocais(Optional ByVal CCLifor As Integer = 0) As List(Of String)

        ' Guarda valores nessa matriz.
        Dim Lista As New List(Of String)

        Try

            ' The command is created again here because the Finally block of the previous call
            ' disposes it and sets it to Nothing.
            Command = New OleDbCommand
            Dim Str As String = ""
            Dim Drt As OleDbDataReader


            With Command   '  Montagem da consulta

                ' Conexão .
                Conectar()
                Command.Connection = connection

                ' Tipo de comando.
                .CommandType = CommandType.Text

                Dim Matriz(0 To 1, 0 To 1)
                Dim Quant As Integer = 0
                Dim ConD As Object = ""


                ' Montando consulta.
                Matriz(0, 0) = "CCLifor="
                ' A CCLifor of zero or less leaves the placeholder empty, so every location is
                ' returned; CCLifor = 7 gives "WHERE CCLifor=@CCLifor".
                If Val(CCLifor) > 0 Then
                    Matriz(0, 1) = "@CCLifor"
                    .Parameters.Add("@CCLifor", OleDbType.Integer).Value = CCLifor
                Else
                    Matriz(0, 1) = ""
                End If

                For C = 0 To 1
                    ' Row 1 is never filled and stays Nothing, which VB compares equal to an empty
                    ' string, so it adds no condition.
                    If Matriz(C, 1) <> "" Then
                        Quant = Quant + 1
                        ConD = ConD & Matriz(C, 0) & Matriz(C, 1) & " AND "
                    End If
                Next

                If ConD.ToString <> "" Then
                    ' Removes the five characters of the trailing " AND " that the loop leaves
                    ' after the last condition.
                    ConD = "WHERE " + Solar.Extencao.ExtencaoSolar.Left(ConD, Len(ConD) - 5)
                End If

                Str = "Select * From CLI_LOCAL " & ConD & " order By CLI_LOCAL.CLocal"
                .CommandText = Str

            End With

            ' Executando cmd.
            Drt = Command.ExecuteReader

            While Drt.Read

                ' Each entry is the CLocal code passed through ZeroFill with 5 and then AlinT with
                ' 6, followed by a space and NLocal.
                Lista.Add(Solar.Extencao.ExtencaoSolar.AlinT(Solar.Extencao.ExtencaoSolar.ZeroFill(Drt("CLocal").ToString, 5), 6) & " " & Drt("NLocal").ToString)

            End While

            Drt.Close()

            Return Lista

        Catch ex As Exception
            ' tratamento do erro levantado'
            Throw New Exception(ex.Message)
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            ' liberando a memória do Garbage Collector
            GC.Collect()

            Desconectar()
        End Try

    End Function


End Class
