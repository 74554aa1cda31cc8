' Lists rows of the Clifor table as display strings made of the CClifor code and the NClifor name,
' ordered by CClifor. ObterListaDePessoas turns its two optional arguments into WHERE conditions
' on the Command field and reads the result with a data reader. It releases the command and calls
' Desconectar in Finally. Any error reaches the caller as a new Exception that carries only the
' original message.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar

Public Class ObterListaDePessoasDao
    Private Command As New OleDbCommand

    Public Function ObterListaDePessoas(Optional ByVal Tipo As String = "", Optional ByVal Todos As Boolean = True) As List(Of String)

        ' Guarda valores nessa matriz.
        Dim Lista As New List(Of String)

        Try

            Dim Str As String = ""
            Dim Drt As OleDbDataReader


            With Command   '  Montagem da consulta

                ' Conexão.
                Conectar()
                Command.Connection = connection

                ' Tipo de comando.
                .CommandType = CommandType.Text

                Dim Matriz(0 To 3, 0 To 1)
                Dim Quant As Integer = 0
                Dim ConD As Object = ""


                ' Montando consulta.
                Matriz(0, 0) = "Tipo="
                If Tipo.Trim <> "" Then
                    Matriz(0, 1) = "@Tipo"
                    ' The trimmed Tipo is bound, so " F " and "F" match the same rows.
                    .Parameters.Add("@Tipo", OleDbType.Char).Value = Tipo.Trim
                Else
                    Matriz(0, 1) = ""
                End If

                If Todos = False Then
                    Matriz(1, 0) = "Lock="
                    Matriz(1, 1) = "@Lock"
                    .Parameters.Add("@Lock", OleDbType.Boolean).Value = False

                    Matriz(2, 0) = "NHabil="
                    Matriz(2, 1) = "@NHabil"
                    .Parameters.Add("@NHabil", OleDbType.Boolean).Value = False
                Else
                    Matriz(1, 1) = ""
                    Matriz(2, 1) = ""
                End If



                For C = 0 To 3
                    If Matriz(C, 1) <> "" Then
                        Quant = Quant + 1
                        ConD = ConD & Matriz(C, 0) & Matriz(C, 1) & " AND "
                    End If
                Next

                If ConD.ToString <> "" Then
                    ConD = "WHERE " + Solar.Extencao.ExtencaoSolar.Left(ConD, Len(ConD) - 5)
                End If

                Str = "Select * From Clifor " & ConD & " order By Clifor.CClifor"
                .CommandText = Str

            End With

            ' Executando cmd.
            Drt = Command.ExecuteReader

            While Drt.Read

                ' Uses the same code and name format as the location list, with CClifor as the
                ' code and NClifor as the name.
                Lista.Add(Solar.Extencao.ExtencaoSolar.AlinT(Solar.Extencao.ExtencaoSolar.ZeroFill(Drt("CClifor").ToString, 5), 6) & " " & Drt("NClifor").ToString)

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
