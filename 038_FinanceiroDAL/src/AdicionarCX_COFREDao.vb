' Inserts one CX_COFRE row from the public _CX_COFRE entity, omitting fields that are blank, not
' positive or not a valid date. AdicionarCX_COFRE connects, opens a ReadCommitted transaction, and
' pairs each column name with either a "?" and a parameter or an empty marker. Two passes over
' those pairs build the column and value lists of the INSERT, which runs and commits. Errors roll
' back and rethrow, and the Finally block releases the transaction and command before Desconectar.
Imports System
Imports System.Data
Imports Loguin.DAL.Conexao
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Solar.Core.Enumeracoes.ServerConfigurator.SqlConfig
Imports Solar.Core.Enumeracoes.ServerConfigurator
Public Class AdicionarCX_COFREDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False

    ''' <summary>
    ''' Set by the caller before the call; read field by field below.
    ''' </summary>
    Public _CX_COFRE As CX_COFRE
    ''' <summary>
    ''' Cleared after the single insert, so a fresh instance is needed for each row.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand
    Function AdicionarCX_COFRE() As Boolean
        Dim Valor As Boolean = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim strcomando As String = ""

                Dim IncluirCampo As Integer = 0
                ' Bounds of 11 give 12 rows; rows 0 to 10 are filled, and the empty row 11 is
                ' Nothing, which the loops treat as "".
                Dim Campos(11, 1) As Object, result As Object = "", result1 As Object = "", l As Integer

                Campos(0, 0) = "Origem1"
                If _CX_COFRE.Origem1.Trim <> "" Then
                    Campos(0, 1) = "?"
                    ' Parameters must be added in row order, since OleDb fills the "?" markers
                    ' strictly by position.
                    .Parameters.AddWithValue("?", Left(_CX_COFRE.Origem1.Trim, 100))
                Else
                    Campos(0, 1) = ""
                End If
                Campos(1, 0) = "CCliFor"
                If _CX_COFRE.CCLifor > 0 Then
                    Campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_COFRE.CCLifor)
                Else
                    Campos(1, 1) = ""
                End If
                Campos(2, 0) = "Obs"
                If _CX_COFRE.OBS.Trim <> "" Then
                    Campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_COFRE.OBS.Trim)
                Else
                    Campos(2, 1) = ""
                End If
                Campos(3, 0) = "DMov"
                If IsDate(_CX_COFRE.DMov) Then
                    Campos(3, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_COFRE.DMov)
                Else
                    Campos(3, 1) = ""
                End If
                Campos(4, 0) = "DC"
                If _CX_COFRE.DC.Trim <> "" Then
                    Campos(4, 1) = "?"
                    ' Only one character is stored, e.g. "AB" becomes "A".
                    .Parameters.AddWithValue("?", Left(_CX_COFRE.DC.Trim, 1))
                Else
                    Campos(4, 1) = ""
                End If
                Campos(5, 0) = "Saldo_Atu"
                ' Balances use a greater-than-zero test, so a Saldo_Atu or Saldo_ant of exactly 0,
                ' or a negative one, is left out of the row.
                If _CX_COFRE.Saldo_Atu > 0 Then
                    Campos(5, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_COFRE.Saldo_Atu)
                Else
                    Campos(5, 1) = ""
                End If
                Campos(6, 0) = "Valor"
                If _CX_COFRE.Valor > 0 Then
                    Campos(6, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_COFRE.Valor)
                Else
                    Campos(6, 1) = ""
                End If
                Campos(7, 0) = "Saldo_ant"
                If _CX_COFRE.Saldo_ant > 0 Then
                    Campos(7, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_COFRE.Saldo_ant)
                Else
                    Campos(7, 1) = ""
                End If
                Campos(8, 0) = "fechado"
                Campos(8, 1) = "?"
                ' fechado is always included, so the statement never has an empty column list.
                .Parameters.AddWithValue("?", _CX_COFRE.fechado)
                Campos(9, 0) = "NCLifor"
                If _CX_COFRE.NClifor.Trim <> "" Then
                    Campos(9, 1) = "?"
                    ' Trimmed and capped at 200 characters.
                    .Parameters.AddWithValue("?", Left(_CX_COFRE.NClifor.Trim, 200))
                Else
                    Campos(9, 1) = ""
                End If
                Campos(10, 0) = "Origem2"
                If _CX_COFRE.Origem2.Trim <> "" Then
                    Campos(10, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_COFRE.Origem2.Trim, 100))
                Else
                    Campos(10, 1) = ""
                End If


                For Ls As Integer = 0 To 11
                    If Campos(Ls, 1) <> "" Then
                        result = result & Campos(Ls, 0) & ","
                    End If
                Next
                ' Length minus one drops the trailing comma, e.g. "Valor,fechado," becomes
                ' "Valor,fechado".
                l = result.ToString.Length - 1
                If Right(result, 1) = "," Then
                    result = Left(result, l)
                End If

                ' Mirrors the first pass, so each column keeps its own marker in the same place.
                For Ls As Integer = 0 To 11
                    If Campos(Ls, 1) <> "" Then
                        result1 = result1 & Campos(Ls, 1) & ","
                    End If
                Next
                l = result1.ToString.Length - 1
                If Right(result1, 1) = "," Then
                    result1 = Left(result1, l)
                End If

                strcomando = "INSERT  INTO  CX_COFRE " & " (" & result & ")" & " VALUES (" & result1 & ")"

                .CommandText = strcomando
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _retvalor = True
            Valor = True
        Catch ex As Exception
            ' Rolls back and rethrows with only the original message.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
        Return Valor
    End Function
End Class
