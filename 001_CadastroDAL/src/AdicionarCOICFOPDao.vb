' Inserts one row into COICFOP inside a ReadCommitted transaction opened on Conexao.connection.
' Column names and their "?" placeholders are built only for the inputs that carry a value. A zero
' code or blank text leaves its column out of the INSERT, so the table decides what goes there.
' Success commits and returns True; any error rolls back and is rethrown, and the Finally block
' disconnects.
Imports System.Data
Imports System.Data.OleDb
Imports Cadastro.BLL
Imports Solar.Entidades
Imports Loguin.DAL
Imports Solar.Uteis.Mensagens
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarCOICFOPDao


    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand

    ''' <summary>
    ''' Parameters are positional: OleDb matches each "?" by position, not by name. So every
    ''' AddWithValue must happen in the same order in which its column is appended to the list
    ''' below.
    ''' </summary>
    Public Function AdicionarCOICFOP(oCOI As Integer, CFOPDE As String, CFOPFE As String, STClicada As String) As Boolean
        AdicionarCOICFOP = False
        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim SQL As String = ""
                ' Rows 0 to 3 hold a column name and either "?" or "". Row 4 is never assigned,
                ' and its Nothing compares equal to "", so both loops skip it.
                Dim Campos(4, 1) As Object
                Dim C As Integer = 0
                Dim sCampos As Object = ""
                Dim sPontos As Object = ""
                Campos(0, 0) = "CCOI"
                If oCOI > 0 Then
                    Campos(0, 1) = "?"
                    .Parameters.AddWithValue("?", oCOI)
                Else
                    Campos(0, 1) = ""
                End If
                Campos(1, 0) = "CCFOPDE"
                If CFOPDE.Trim <> "" Then
                    Campos(1, 1) = "?"
                    ' Trimmed text is cut to four characters; for example " 123456 " is sent as
                    ' "1234".
                    .Parameters.AddWithValue("?", Left(CFOPDE.Trim, 4))
                Else
                    Campos(1, 1) = ""
                End If
                Campos(2, 0) = "CCFOPFE"
                If CFOPFE.Trim <> "" Then
                    Campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(CFOPFE.Trim, 4))
                Else
                    Campos(2, 1) = ""
                End If
                Campos(3, 0) = "CST"
                If STClicada.Trim <> "" Then
                    Campos(3, 1) = "?"
                    .Parameters.AddWithValue("?", Left(STClicada.Trim, 3))
                Else
                    Campos(3, 1) = ""
                End If

                Dim I As Integer
                For C = 0 To 4
                    If Campos(C, 1) <> "" Then
                        sCampos = sCampos & Campos(C, 0) & ","
                    End If
                Next
                ' Drops the trailing comma. With CCOI and CST present, "CCOI,CST," becomes
                ' "CCOI,CST", and the placeholders likewise become "?,?".
                I = sCampos.ToString.Length - 1
                If Right(sCampos, 1) = "," Then
                    sCampos = Left(sCampos, I)
                End If
                For C = 0 To 4
                    If Campos(C, 1) <> "" Then
                        sPontos = sPontos & Campos(C, 1) & ","
                    End If
                Next
                I = sPontos.ToString.Length - 1
                If Right(sPontos, 1) = "," Then
                    sPontos = Left(sPontos, I)
                End If
                SQL = "INSERT  INTO  COICFOP  (" & sCampos & ")" & " VALUES (" & sPontos & ")"
                .CommandText = SQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            _transacao.Commit()
            _retvalor = True
            AdicionarCOICFOP = True
            Return AdicionarCOICFOP
        Catch ex As Exception
            ' Only the message is carried into the new exception, so callers see a plain Exception
            ' whatever the original type was.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' The command field is disposed and cleared here, so an instance serves a single
            ' insert.
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
End Class
