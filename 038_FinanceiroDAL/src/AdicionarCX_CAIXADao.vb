' Inserts one CX_CAIXA row from the public _CX_CAIXA entity, sending only the columns whose values
' pass a check for that field. AdicionarCX_CAIXA calls Conectar and starts a ReadCommitted
' transaction on connection. It fills a table of column names and placeholders while adding OleDb
' parameters in the same order, then joins the chosen rows into the column list and the VALUES
' list. It runs the INSERT and commits. On any error it rolls back and rethrows, and the Finally
' block disposes the transaction and command before calling Desconectar.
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
Public Class AdicionarCX_CAIXADao

    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False

    ''' <summary>
    ''' The caller must set this before calling AdicionarCX_CAIXA, because every field check below
    ''' reads it directly.
    ''' </summary>
    Public _CX_CAIXA As CX_CAIXA
    ''' <summary>
    ''' Created once per instance, then disposed and set to Nothing at the end of AdicionarCX_CAIXA,
    ''' so an instance performs one insert; a second call meets a Nothing command inside the Try, is
    ''' rolled back and rethrown.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand
    ''' <summary>
    ''' Returns True only after Commit; every failure path rethrows instead, so a normal return is
    ''' never False.
    ''' </summary>
    Function AdicionarCX_CAIXA() As Boolean
        Dim Valor As Boolean = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim strcomando As String = ""

                Dim IncluirCampo As Integer = 0
                ' Row i holds a column name in (i,0) and "?" or "" in (i,1). The bounds give 25
                ' rows, but only rows 0 to 23 are filled, so row 24 stays Nothing, and the loops
                ' skip it because VB compares Nothing as equal to "".
                Dim Campos(24, 1) As Object, result As Object = "", result1 As Object = "", l As Integer

                ' Each field either gets a "?" plus a parameter, or an empty marker and no
                ' parameter. OleDb binds "?" by position, so parameter order must follow row
                ' order; a new field needs its row and its parameter at the same index.
                Campos(0, 0) = "Origem1"
                If _CX_CAIXA.Origem1.Trim <> "" Then
                    Campos(0, 1) = "?"
                    ' Left cuts the trimmed text to the column width, e.g. a 130-character value
                    ' is stored as its first 100 characters.
                    .Parameters.AddWithValue("?", Left(_CX_CAIXA.Origem1.Trim, 100))
                Else
                    Campos(0, 1) = ""
                End If
                Campos(1, 0) = "CCliFor"
                ' Zero or negative codes count as absent and leave the column out of the INSERT,
                ' so the database decides its value.
                If _CX_CAIXA.CCliFor > 0 Then
                    Campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.CCliFor)
                Else
                    Campos(1, 1) = ""
                End If
                Campos(2, 0) = "Doc"
                If _CX_CAIXA.Doc.Trim <> "" Then
                    Campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CAIXA.Doc.Trim, 100))
                Else
                    Campos(2, 1) = ""
                End If
                Campos(3, 0) = "DEmis"
                ' A value that IsDate rejects drops the column instead of failing the insert.
                If IsDate(_CX_CAIXA.DEmis) Then
                    Campos(3, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.DEmis)
                Else
                    Campos(3, 1) = ""
                End If
                Campos(4, 0) = "Natu"
                If _CX_CAIXA.Natu.Trim <> "" Then
                    Campos(4, 1) = "?"
                    ' Only the first character is kept, e.g. "XYZ" is sent as "X".
                    .Parameters.AddWithValue("?", Left(_CX_CAIXA.Natu.Trim, 1))
                Else
                    Campos(4, 1) = ""
                End If
                Campos(5, 0) = "Debito"
                ' Nullable amounts are tested for presence, not sign, so a Debito of 0 is still
                ' inserted, unlike Valor, where 0 is skipped.
                If _CX_CAIXA.Debito.HasValue = True Then
                    Campos(5, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.Debito)
                Else
                    Campos(5, 1) = ""
                End If
                Campos(6, 0) = "Valor"
                If _CX_CAIXA.Valor > 0 Then
                    Campos(6, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.Valor)
                Else
                    Campos(6, 1) = ""
                End If
                Campos(7, 0) = "Credito"
                If _CX_CAIXA.Credito.HasValue = True Then
                    Campos(7, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.Credito)
                Else
                    Campos(7, 1) = ""
                End If
                Campos(8, 0) = "OBS"
                If _CX_CAIXA.OBS.Trim <> "" Then
                    Campos(8, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.OBS.Trim)
                Else
                    Campos(8, 1) = ""
                End If
                ' Desab is always sent, so the column list is never empty and the comma trimming
                ' below always has a name to keep.
                Campos(9, 0) = "Desab"
                Campos(9, 1) = "?"
                .Parameters.AddWithValue("?", _CX_CAIXA.Desab)
                Campos(10, 0) = "SaldoDisponivelEncerramento"
                If _CX_CAIXA.SaldoDisponivelEncerramento.HasValue = True Then
                    Campos(10, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.SaldoDisponivelEncerramento)
                Else
                    Campos(10, 1) = ""
                End If
                Campos(11, 0) = "SaldoTotalEncerramento"
                If _CX_CAIXA.SaldoTotalEncerramento.HasValue = True Then
                    Campos(11, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.SaldoTotalEncerramento)
                Else
                    Campos(11, 1) = ""
                End If
                Campos(12, 0) = "SaldoAbertura"
                If _CX_CAIXA.SaldoAbertura.HasValue = True Then
                    Campos(12, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.SaldoAbertura)
                Else
                    Campos(12, 1) = ""
                End If
                Campos(13, 0) = "Status"
                If _CX_CAIXA.Status.Trim <> "" Then
                    Campos(13, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CAIXA.Status.Trim, 50))
                Else
                    Campos(13, 1) = ""
                End If
                Campos(14, 0) = "CUsuario"
                If _CX_CAIXA.CUsuario > 0 Then
                    Campos(14, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.CUsuario)
                Else
                    Campos(14, 1) = ""
                End If
                Campos(15, 0) = "Forma"
                If _CX_CAIXA.Forma.Trim <> "" Then
                    Campos(15, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CAIXA.Forma.Trim, 20))
                Else
                    Campos(15, 1) = ""
                End If
                Campos(16, 0) = "Tipo"
                If _CX_CAIXA.Tipo.Trim <> "" Then
                    Campos(16, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CAIXA.Tipo.Trim, 20))
                Else
                    Campos(16, 1) = ""
                End If
                Campos(17, 0) = "CDestino"
                If _CX_CAIXA.CDestino > 0 Then
                    Campos(17, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.CDestino)
                Else
                    Campos(17, 1) = ""
                End If
                Campos(18, 0) = "CCx"
                If _CX_CAIXA.CCx > 0 Then
                    Campos(18, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.CCx)
                Else
                    Campos(18, 1) = ""
                End If
                Campos(19, 0) = "HMOv"
                If _CX_CAIXA.HMOv.Trim <> "" Then
                    Campos(19, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.HMOv.Trim)
                Else
                    Campos(19, 1) = ""
                End If
                Campos(20, 0) = "DMOv"
                If IsDate(_CX_CAIXA.DMOv) Then
                    Campos(20, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.DMOv)
                Else
                    Campos(20, 1) = ""
                End If
                Campos(21, 0) = "DComp"
                If IsDate(_CX_CAIXA.DComp) Then
                    Campos(21, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.DComp)
                Else
                    Campos(21, 1) = ""
                End If
                Campos(22, 0) = "DVenc"
                If IsDate(_CX_CAIXA.DVenc) Then
                    Campos(22, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.DVenc)
                Else
                    Campos(22, 1) = ""
                End If
                Campos(23, 0) = "CCOnta"
                ' Val reads only the leading digits, e.g. "12A" gives 12 and passes, while the
                ' parameter still carries the raw CCOnta value.
                If Val(_CX_CAIXA.CCOnta) > 0 Then
                    Campos(23, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.CCOnta)
                Else
                    Campos(23, 1) = ""
                End If

                For Ls As Integer = 0 To 24
                    If Campos(Ls, 1) <> "" Then
                        result = result & Campos(Ls, 0) & ","
                    End If
                Next
                ' l is the length minus one, so Left drops only the final comma, e.g.
                ' "Origem1,Desab," (14 characters) becomes "Origem1,Desab".
                l = result.ToString.Length - 1
                If Right(result, 1) = "," Then
                    result = Left(result, l)
                End If

                ' Walks the same rows in the same order, so there is one "?" per chosen column and
                ' it lines up with its parameter.
                For Ls As Integer = 0 To 24
                    If Campos(Ls, 1) <> "" Then
                        result1 = result1 & Campos(Ls, 1) & ","
                    End If
                Next
                l = result1.ToString.Length - 1
                If Right(result1, 1) = "," Then
                    result1 = Left(result1, l)
                End If

                ' The statement text holds only column names and "?" markers; the entity values
                ' are sent only as parameters.
                strcomando = "INSERT  INTO  CX_CAIXA " & " (" & result & ")" & " VALUES (" & result1 & ")"

                .CommandText = strcomando
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _retvalor = True
            Valor = True
        Catch ex As Exception
            ' Undoes the uncommitted insert; the new exception carries only the original message
            ' text.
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
