' Inserts one row into the Aldeoes table, writing only the columns whose arguments carry a value.
' Each argument fills one row of a name/placeholder grid and, when present, adds its parameter to
' the command in that same order. Two passes over the grid then build the column list and the
' matching "?" list. The insert runs in a ReadCommitted transaction on the connection opened by
' Conectar. The Finally block disposes the transaction and command and calls Desconectar whether
' or not the insert succeeded.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarAldeoesDao

    ''' <summary>
    ''' Transaction for the current call; it is created after Conectar, and the Finally block
    ''' disposes it and resets it to Nothing.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Set to True only after a successful commit, matching the function's own return value.
    ''' </summary>
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' Command used by the call; at the end of every call the Finally block cancels it, disposes it
    ''' and sets it to Nothing.
    ''' </summary>
    Dim Command As New OleDbCommand


    ''' <summary>
    ''' Returns True when the insert commits. Any failure is rolled back and rethrown, so an error
    ''' reaches the caller as an exception rather than as False. The Optional Integer id_aldeia
    ''' defaults to 0 and the nullable nascimento to Nothing, and the tests below treat both as
    ''' absent.
    ''' </summary>
    Public Function AdicionarAldeoes(Nomealdeao As String, Optional OBS As String = "", Optional id_aldeia As Integer = Nothing, Optional nascimento As Date? = Nothing, Optional rg As String = "", Optional cpf As String = "", Optional sexo As String = "", Optional conjuje As String = "", Optional conta As String = "", Optional familia As String = "", Optional desligamento As String = "") As Boolean
        AdicionarAldeoes = False
        Try

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim Insert As String = ""
                ' Grid of 12 rows: (r,0) holds the column name and (r,1) holds "?" when the value
                ' is sent or "" when it is left out. Rows 0 to 10 are filled; row 11 stays
                ' Nothing, which compares equal to "" and is skipped by both loops.
                Dim Campos(11, 1)
                Dim i As Integer = 0
                Dim TamanhoDoCampos As Integer = 0
                Dim Validar_Campos As Integer = 0
                Dim CamposOK As Object = ""
                Dim ValoresOK As Object = ""
                ' Text values are trimmed and cut with Left to a maximum length (200 characters
                ' here). A blank or whitespace-only argument drops the column instead of inserting
                ' an empty string.
                campos(0, 0) = "Nomealdeao"
                If Nomealdeao.Trim <> "" Then
                    campos(0, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Nomealdeao.Trim, 200))
                Else
                    campos(0, 1) = ""
                End If

                campos(1, 0) = "OBS"
                If OBS.Trim <> "" Then
                    campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", OBS.Trim)
                Else
                    campos(1, 1) = ""
                End If

                campos(2, 0) = "desligamento"
                If desligamento.Trim <> "" Then
                    campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(desligamento.Trim, 50))
                Else
                    campos(2, 1) = ""
                End If

                campos(3, 0) = "nascimento"
                ' IsDate is False for a Nothing nullable date, so an omitted birth date leaves the
                ' column out.
                If IsDate(nascimento) Then
                    campos(3, 1) = "?"
                    .Parameters.AddWithValue("?", nascimento)
                Else
                    campos(3, 1) = ""
                End If

                campos(4, 0) = "rg"
                If rg.Trim <> "" Then
                    campos(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(rg.Trim, 20))
                Else
                    campos(4, 1) = ""
                End If


                campos(5, 0) = "cpf"
                If cpf.Trim <> "" Then
                    campos(5, 1) = "?"
                    .Parameters.AddWithValue("?", Left(cpf.Trim, 20))
                Else
                    campos(5, 1) = ""
                End If


                campos(6, 0) = "sexo"
                If sexo.Trim <> "" Then
                    campos(6, 1) = "?"
                    .Parameters.AddWithValue("?", Left(sexo.Trim, 10))
                Else
                    campos(6, 1) = ""
                End If


                campos(7, 0) = "conjuje"
                If conjuje.Trim <> "" Then
                    campos(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(conjuje.Trim, 5))
                Else
                    campos(7, 1) = ""
                End If

                campos(8, 0) = "conta"
                If conta.Trim <> "" Then
                    campos(8, 1) = "?"
                    .Parameters.AddWithValue("?", Left(conta.Trim, 100))
                Else
                    campos(8, 1) = ""
                End If

                campos(9, 0) = "id_aldeia"
                ' Zero or negative ids count as absent, so the column is omitted rather than
                ' written as 0.
                If id_aldeia > 0 Then
                    campos(9, 1) = "?"
                    .Parameters.AddWithValue("?", id_aldeia)
                Else
                    campos(9, 1) = ""
                End If
                campos(10, 0) = "familia"
                If familia.Trim <> "" Then
                    campos(10, 1) = "?"
                    .Parameters.AddWithValue("?", Left(familia.Trim, 50))
                Else
                    campos(10, 1) = ""
                End If

                ' OleDb binds "?" placeholders by position, so columns must come out in the same
                ' row order in which the parameters were added above. Reordering either side would
                ' put values in the wrong columns. Example: only Nomealdeao "abc" and id_aldeia 3
                ' give CamposOK "Nomealdeao,id_aldeia,".
                For i = 0 To 11
                    If Not campos(i, 1) = "" Then
                        CamposOK = CamposOK & campos(i, 0) & ","
                    End If
                Next
                ' Strips the trailing comma. When no column was chosen the string stays empty and
                ' Right returns "", so nothing is cut.
                TamanhoDoCampos = CamposOK.ToString.Length - 1
                If Right(CamposOK, 1) = "," Then
                    CamposOK = Left(CamposOK, TamanhoDoCampos)
                End If

                ' The second pass over the same rows yields one "?" per chosen column, giving
                ' "?,?" for the two-column example.
                For i = 0 To 11
                    If Not campos(i, 1) = "" Then
                        ValoresOK = ValoresOK & campos(i, 1) & ","
                    End If
                Next
                TamanhoDoCampos = ValoresOK.ToString.Length - 1
                If Right(ValoresOK, 1) = "," Then
                    ValoresOK = Left(ValoresOK, TamanhoDoCampos)
                End If


                ' For the example this becomes INSERT INTO Aldeoes (Nomealdeao,id_aldeia) VALUES
                ' (?,?). If every argument was blank, both lists are empty.
                Insert = "INSERT  INTO  Aldeoes  (" & CamposOK & ")" & " VALUES (" & ValoresOK & ")"
                .CommandText = Insert
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _retvalor = True
            AdicionarAldeoes = True
        Catch ex As Exception
            ' The error is rethrown as a plain Exception carrying only the original message, so
            ' its type and stack trace do not reach the caller.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
    End Function
End Class
