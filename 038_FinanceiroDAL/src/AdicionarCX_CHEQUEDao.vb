' Inserts one CX_CHEQUE row from the public _CX_CHEQUE entity, putting only the fields that hold a
' usable value into the statement. AdicionarCX_CHEQUE opens the connection with Conectar and
' begins a ReadCommitted transaction. It records each column with a placeholder or an empty
' marker, adding a positional parameter for each placeholder, and then assembles and runs the
' INSERT. A commit makes the method return True. A failure rolls back and rethrows, and cleanup
' always closes the transaction and command and ends with Desconectar.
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
Public Class AdicionarCX_CHEQUEDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False

    ''' <summary>
    ''' Must be assigned before AdicionarCX_CHEQUE runs; every branch below dereferences it.
    ''' </summary>
    Public _CX_CHEQUE As CX_CHEQUE
    ''' <summary>
    ''' Disposed and cleared in Finally, so one instance is good for a single insert.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand
    Function AdicionarCX_CHEQUE() As Boolean
        Dim Valor As Boolean = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim strcomando As String = ""

                Dim IncluirCampo As Integer = 0
                ' Bounds of 20 give 21 rows, of which rows 0 to 19 are filled; row 20 stays
                ' Nothing and compares equal to "", so the joining loops ignore it.
                Dim Campos(20, 1) As Object, result As Object = "", result1 As Object = "", l As Integer

                ' Keeps the rule that a "?" row and its AddWithValue are added together, in row
                ' order, because OleDb matches parameters to markers by position only.
                Campos(0, 0) = "Venda"
                If _CX_CHEQUE.Venda.Trim <> "" Then
                    Campos(0, 1) = "?"
                    ' Trimmed text is cut to 15 characters, e.g. a 20-character value keeps its
                    ' first 15.
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.Venda.Trim, 15))
                Else
                    Campos(0, 1) = ""
                End If
                Campos(1, 0) = "CEmit"
                ' A code of 0 or less is treated as not given and is left out of the column list.
                If _CX_CHEQUE.CEmit > 0 Then
                    Campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CHEQUE.CEmit)
                Else
                    Campos(1, 1) = ""
                End If
                Campos(2, 0) = "Doc"
                If _CX_CHEQUE.Doc.Trim <> "" Then
                    Campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.Doc.Trim, 100))
                Else
                    Campos(2, 1) = ""
                End If
                Campos(3, 0) = "DEmis"
                ' Dates here are nullable, so presence alone decides; any date, including the
                ' earliest possible one, is inserted.
                If _CX_CHEQUE.DEmis.HasValue = True Then
                    Campos(3, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CHEQUE.DEmis)
                Else
                    Campos(3, 1) = ""
                End If
                Campos(4, 0) = "Banco"
                If _CX_CHEQUE.Banco.Trim <> "" Then
                    Campos(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.Banco.Trim, 40))
                Else
                    Campos(4, 1) = ""
                End If
                Campos(5, 0) = "CCor"
                If _CX_CHEQUE.CCor.Trim <> "" Then
                    Campos(5, 1) = "?"
                    ' Each text field has its own width cap, from 8 for Agencia up to 255 for
                    ' Foto, applied after trimming.
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.CCor.Trim, 10))
                Else
                    Campos(5, 1) = ""
                End If
                Campos(6, 0) = "Valor"
                If _CX_CHEQUE.Valor > 0 Then
                    Campos(6, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CHEQUE.Valor)
                Else
                    Campos(6, 1) = ""
                End If
                Campos(7, 0) = "Agencia"
                If _CX_CHEQUE.Agencia.Trim <> "" Then
                    Campos(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.Agencia.Trim, 8))
                Else
                    Campos(7, 1) = ""
                End If
                Campos(8, 0) = "OBS"
                If _CX_CHEQUE.OBS.Trim <> "" Then
                    Campos(8, 1) = "?"
                    ' OBS is trimmed but not truncated, so its full length reaches the database.
                    .Parameters.AddWithValue("?", _CX_CHEQUE.OBS.Trim)
                Else
                    Campos(8, 1) = ""
                End If
                Campos(9, 0) = "Desab"
                ' Desab is sent without a check, which guarantees at least one column and one
                ' marker in the statement.
                Campos(9, 1) = "?"
                .Parameters.AddWithValue("?", _CX_CHEQUE.Desab)
                Campos(10, 0) = "NEmit"
                If _CX_CHEQUE.NEmit.Trim <> "" Then
                    Campos(10, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.NEmit.Trim, 60))
                Else
                    Campos(10, 1) = ""
                End If
                Campos(11, 0) = "CPort"
                If _CX_CHEQUE.CPort > 0 Then
                    Campos(11, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CHEQUE.CPort)
                Else
                    Campos(11, 1) = ""
                End If
                Campos(12, 0) = "NPort"
                If _CX_CHEQUE.NPort.Trim <> "" Then
                    Campos(12, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.NPort.Trim, 40))
                Else
                    Campos(12, 1) = ""
                End If
                Campos(13, 0) = "CDest"
                If _CX_CHEQUE.CDest > 0 Then
                    Campos(13, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CHEQUE.CDest)
                Else
                    Campos(13, 1) = ""
                End If
                Campos(14, 0) = "NDest"
                If _CX_CHEQUE.NDest.Trim <> "" Then
                    Campos(14, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.NDest.Trim, 40))
                Else
                    Campos(14, 1) = ""
                End If
                Campos(15, 0) = "DEnv"
                If _CX_CHEQUE.DEnv.HasValue = True Then
                    Campos(15, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CHEQUE.DEnv)
                Else
                    Campos(15, 1) = ""
                End If
                Campos(16, 0) = "DVenc"
                If _CX_CHEQUE.DVenc.HasValue = True Then
                    Campos(16, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CHEQUE.DVenc)
                Else
                    Campos(16, 1) = ""
                End If
                Campos(17, 0) = "CVend"
                If _CX_CHEQUE.CVend > 0 Then
                    Campos(17, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CHEQUE.CVend)
                Else
                    Campos(17, 1) = ""
                End If
                Campos(18, 0) = "DMov"
                If _CX_CHEQUE.DMov.HasValue = True Then
                    Campos(18, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CHEQUE.DMov)
                Else
                    Campos(18, 1) = ""
                End If
                Campos(19, 0) = "Foto"
                If _CX_CHEQUE.FOTO.Trim <> "" Then
                    Campos(19, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.FOTO.Trim, 255))
                Else
                    Campos(19, 1) = ""
                End If

                ' Joins the selected names with a trailing comma, e.g. rows Valor and Desab give
                ' "Valor,Desab," before the cut below.
                For Ls As Integer = 0 To 20
                    If Campos(Ls, 1) <> "" Then
                        result = result & Campos(Ls, 0) & ","
                    End If
                Next
                ' Removing one character from the end turns "Valor,Desab," into "Valor,Desab".
                l = result.ToString.Length - 1
                If Right(result, 1) = "," Then
                    result = Left(result, l)
                End If

                ' The same row order produces the marker list, so the counts of names, markers and
                ' parameters always agree.
                For Ls As Integer = 0 To 20
                    If Campos(Ls, 1) <> "" Then
                        result1 = result1 & Campos(Ls, 1) & ","
                    End If
                Next
                l = result1.ToString.Length - 1
                If Right(result1, 1) = "," Then
                    result1 = Left(result1, l)
                End If

                strcomando = "INSERT  INTO  CX_CHEQUE " & " (" & result & ")" & " VALUES (" & result1 & ")"

                .CommandText = strcomando
                .Transaction = _transacao
                ' Runs inside _transacao; nothing is visible to other ReadCommitted readers until
                ' the Commit below.
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _retvalor = True
            Valor = True
        Catch ex As Exception
            ' Rolls back, then rethrows with only the message of the first error.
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
