' Inserts one row into the MDFe table, listing only the columns whose arguments hold a value and
' binding each one to a positional OleDb "?" parameter in the same order. The work runs in its own
' ReadCommitted transaction on the shared Conexao connection. It commits on success and rolls back
' and rethrows on failure. In every case it disposes the transaction and command and then
' disconnects.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Loguin.DAL
Imports GENERIC.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Public Class AdicionaMDFeDao
    Dim _transacao As OleDb.OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    Dim Command As New OleDb.OleDbCommand

    Public Function AdicionaMDFe(ByVal DOC As String,
                                     ByVal SITUACAO As String,
                                     ByVal DEMIS As Date,
                                     ByVal dhRecbto As Date,
                                     ByVal protocolo As String,
                                     ByVal CHAVEMDFE As String,
                                     ByVal CaminhoMDFE As String,
                                     Optional ByVal placa As String = "") As Boolean
        Dim retvalor As Boolean = False
        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = Conexao.connection
                .CommandType = System.Data.CommandType.Text
                Dim comando As String = ""
                ' Nine rows exist, and only rows 0 to 6 can get a placeholder: row 7 is always
                ' blank and row 8 stays Nothing, so at most seven columns reach the INSERT.
                Dim Campos(8, 1)
                Dim i As Integer = 0
                Dim x As Integer = 0
                Dim aCampos As Object = ""
                Dim aValores As Object = ""
                '----------------------------------------
                Campos(0, 0) = "DOC" : If Val(DOC) Then : Campos(0, 1) = "?" : .Parameters.AddWithValue("?", DOC) : Else : Campos(0, 1) = "" : End If
                Campos(1, 0) = "SITUACAO" : If SITUACAO.Trim <> "" Then : Campos(1, 1) = "?" : .Parameters.AddWithValue("?", SITUACAO.ToString.Trim) : Else : Campos(1, 1) = "" : End If
                ' dhRecbto and DEMIS are non-nullable Date values, so IsDate is true and both are
                ' always included, sent as Date parameters rather than formatted text. They are
                ' added in the order dhRecbto then DEMIS, matching the column order.
                Campos(2, 0) = "dhRecbto" : If IsDate(dhRecbto) Then : Campos(2, 1) = "?" : .Parameters.AddWithValue("?", dhRecbto) : Else : Campos(2, 1) = "" : End If
                Campos(3, 0) = "DEMIS" : If IsDate(DEMIS) Then : Campos(3, 1) = "?" : .Parameters.AddWithValue("?", DEMIS) : Else : Campos(3, 1) = "" : End If
                Campos(4, 0) = "protocolo" : If protocolo.Trim <> "" Then : Campos(4, 1) = "?" : .Parameters.AddWithValue("?", protocolo.ToString.Trim) : Else : Campos(4, 1) = "" : End If
                Campos(5, 0) = "CHAVEMDFE" : If CHAVEMDFE.Trim <> "" Then : Campos(5, 1) = "?" : .Parameters.AddWithValue("?", CHAVEMDFE.ToString.Trim) : Else : Campos(5, 1) = "" : End If
                Campos(6, 0) = "CaminhoMDFE" : If CaminhoMDFE.Trim <> "" Then : Campos(6, 1) = "?" : .Parameters.AddWithValue("?", CaminhoMDFE.ToString.Trim) : Else : Campos(6, 1) = "" : End If
                ' UFP gets an empty placeholder, so it never appears in the INSERT.
                Campos(7, 0) = "UFP" : Campos(7, 1) = ""
                '--------------------------------------

                '--------------------------------------
                '----------------------------------------
                For x = 0 To 8
                    If Campos(x, 1) <> "" Then
                        aCampos = aCampos & Campos(x, 0) & ","
                    End If
                Next
                ' Removes the trailing comma left by the loop, e.g. "DOC,SITUACAO,dhRecbto,"
                ' becomes "DOC,SITUACAO,dhRecbto".
                i = aCampos.ToString.Length - 1 : If Right(aCampos, 1) = "," Then : aCampos = (Left(aCampos, i)) : End If
                '-------------------------------------------------------------------------
                For x = 0 To 8
                    If Campos(x, 1) <> "" Then
                        aValores = aValores & Campos(x, 1) & ","
                    End If
                Next
                ' The placeholder list is built from the same cells, so its count always equals
                ' the column count.
                i = aValores.ToString.Length - 1 : If Right(aValores, 1) = "," Then : aValores = (Left(aValores, i)) : End If
                '-------------------------------------------------------------------------


                '-------------------------------------------------------------------------
                comando = "INSERT" & " " & " INTO " & " " _
                                    & "MDFe" & " " & " (" & aCampos & ")" _
                                    & " VALUES (" & aValores & ")"
                '-------------------------------------------------------------------------
                .CommandText = comando
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _retvalor = True
            retvalor = True
            Return retvalor
        Catch ex As Exception
            ' Undoes the insert and rethrows with only the original message.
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
            Conexao.Desconectar()
        End Try
    End Function

End Class
