' Inserts one row into the CTE table from optional arguments, and includes a column only when its
' argument holds a usable value. Each accepted value gets a positional OleDb "?" parameter, added
' in the same order as its column name, and the two lists are joined into an INSERT text. The
' statement runs in a ReadCommitted transaction on the shared Conexao connection. It is committed
' on success and rolled back on error; either way the transaction and the command are disposed and
' the connection is closed.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Loguin.DAL
Imports GENERIC.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Public Class AdicionaDetalhesCteDao
    Dim _transacao As OleDb.OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    ''' <summary>
    ''' Created with the instance, then disposed and set to Nothing in Finally at the end of each
    ''' call.
    ''' </summary>
    Dim Command As New OleDb.OleDbCommand

    Public Function AdicionaDetalhesCte(Optional ByVal Doc As String = "",
                                        Optional ByVal DEmis As DateTime? = Nothing,
                                        Optional ByVal CEmit As Integer = 0, Optional ByVal CDest As Integer = 0, Optional ByVal CReme As Integer = 0,
                                        Optional ByVal tpEmit As String = "1-Normal", Optional ByVal vTPrest As Double = 0,
                                        Optional ByVal SituacaoCte As String = "", Optional ByVal DacteImpresso As Boolean = False, Optional ByVal ProtocoloAutorizacao As String = "",
                                        Optional ByVal ChaveCTe As String = "", Optional ByVal CaminhoCTe As String = "", Optional ByVal XMLString As String = "",
                                        Optional ByVal MDFeIniciado As Boolean = False, Optional ByVal DataAutorizacao As DateTime? = Nothing, Optional ByVal MDFeConcluido As Boolean = False,
                                        Optional ByVal cMDF As String = "") As Boolean

        Dim retvalor As Boolean = False
        Try
            Conexao.Conectar()
            ' The transaction is opened before the command runs because OleDb needs a command's
            ' Transaction set whenever its connection has a pending transaction; Commit and
            ' Rollback below rely on it.
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = Conexao.connection
                .CommandType = System.Data.CommandType.Text
                Dim comando As String = ""
                ' In row r, (r,0) holds a column name and (r,1) its placeholder, and an empty
                ' placeholder drops the column. Rows 0 to 15 are filled; row 16 stays Nothing,
                ' which compares equal to an empty string, so the loops skip it.
                Dim Campos(16, 1)
                Dim i As Integer = 0
                Dim x As Integer = 0
                Dim aCampos As Object = ""
                Dim aValores As Object = ""
                '----------------------------------------
                Campos(0, 0) = "DOC" : If Doc.Trim <> "" Then : Campos(0, 1) = "?" : .Parameters.AddWithValue("?", Left(Doc.Trim, 12)) : Else : Campos(0, 1) = "" : End If
                ' A missing date leaves the column out; a present one is sent as a short date
                ' string in the current culture, which drops any time part.
                Campos(1, 0) = "DEmis" : If IsDate(DEmis) Then : Campos(1, 1) = "?" : .Parameters.AddWithValue("?", FormatDateTime(DEmis, DateFormat.ShortDate)) : Else : Campos(1, 1) = "" : End If
                ' Zero or negative codes count as absent, so the column is omitted rather than
                ' stored as 0.
                Campos(2, 0) = "CEmit" : If CEmit > 0 Then : Campos(2, 1) = "?" : .Parameters.AddWithValue("?", CEmit) : Else : Campos(2, 1) = "" : End If
                Campos(3, 0) = "CDest" : If CDest > 0 Then : Campos(3, 1) = "?" : .Parameters.AddWithValue("?", CDest) : Else : Campos(3, 1) = "" : End If
                Campos(4, 0) = "CReme" : If CReme > 0 Then : Campos(4, 1) = "?" : .Parameters.AddWithValue("?", CReme) : Else : Campos(4, 1) = "" : End If
                Campos(5, 0) = "vTPrest" : If vTPrest > 0 Then : Campos(5, 1) = "?" : .Parameters.AddWithValue("?", vTPrest) : Else : Campos(5, 1) = "" : End If
                Campos(6, 0) = "SituacaoCte" : If SituacaoCte.Trim <> "" Then : Campos(6, 1) = "?" : .Parameters.AddWithValue("?", Left(SituacaoCte.Trim, 200)) : Else : Campos(6, 1) = "" : End If
                ' DacteImpresso, MDFeIniciado and MDFeConcluido are always included, so False is
                ' written explicitly when not set.
                Campos(7, 0) = "DacteImpresso" : If DacteImpresso Then : Campos(7, 1) = "?" : .Parameters.AddWithValue("?", True) : Else : Campos(7, 1) = "?" : .Parameters.AddWithValue("?", False) : End If
                Campos(8, 0) = "ProtocoloAutorizacao" : If ProtocoloAutorizacao.Trim <> "" Then : Campos(8, 1) = "?" : .Parameters.AddWithValue("?", Left(ProtocoloAutorizacao.Trim, 50)) : Else : Campos(8, 1) = "" : End If
                Campos(9, 0) = "ChaveCTe" : If ChaveCTe.Trim <> "" Then : Campos(9, 1) = "?" : .Parameters.AddWithValue("?", Left(ChaveCTe.Trim, 44)) : Else : Campos(9, 1) = "" : End If
                Campos(10, 0) = "CaminhoCTe" : If CaminhoCTe.Trim <> "" Then : Campos(10, 1) = "?" : .Parameters.AddWithValue("?", Left(CaminhoCTe.Trim, 255)) : Else : Campos(10, 1) = "" : End If
                Campos(11, 0) = "XMLString" : If XMLString.Trim <> "" Then : Campos(11, 1) = "?" : .Parameters.AddWithValue("?", XMLString.Trim) : Else : Campos(11, 1) = "" : End If
                Campos(12, 0) = "MDFeIniciado" : If MDFeIniciado Then : Campos(12, 1) = "?" : .Parameters.AddWithValue("?", MDFeIniciado) : Else : Campos(12, 1) = "?" : .Parameters.AddWithValue("?", MDFeIniciado) : End If
                Campos(13, 0) = "DataAutorizacao" : If IsDate(DataAutorizacao) Then : Campos(13, 1) = "?" : .Parameters.AddWithValue("?", FormatDateTime(DataAutorizacao, DateFormat.ShortDate)) : Else : Campos(13, 1) = "" : End If
                Campos(14, 0) = "MDFeConcluido" : If MDFeConcluido Then : Campos(14, 1) = "?" : .Parameters.AddWithValue("?", MDFeConcluido) : Else : Campos(14, 1) = "?" : .Parameters.AddWithValue("?", MDFeConcluido) : End If
                Campos(15, 0) = "cMDF" : If cMDF.Trim <> "" Then : Campos(15, 1) = "?" : .Parameters.AddWithValue("?", Left(cMDF.Trim, 20)) : Else : Campos(15, 1) = "" : End If
                '-------------------------------------------------------------------------
                '----------------------------------------
                For x = 0 To 16
                    If Campos(x, 1) <> "" Then
                        aCampos = aCampos & Campos(x, 0) & ","
                    End If
                Next
                ' Removes the trailing comma: "DOC,CEmit," has length 10, so i is 9 and Left keeps
                ' "DOC,CEmit".
                i = aCampos.ToString.Length - 1 : If Right(aCampos, 1) = "," Then : aCampos = (Left(aCampos, i)) : End If
                '-------------------------------------------------------------------------
                For x = 0 To 16
                    If Campos(x, 1) <> "" Then
                        aValores = aValores & Campos(x, 1) & ","
                    End If
                Next
                ' Both loops test the same (x,1) cell, so placeholders always match column names
                ' in count, e.g. five names give "?,?,?,?,?".
                i = aValores.ToString.Length - 1 : If Right(aValores, 1) = "," Then : aValores = (Left(aValores, i)) : End If
                '-------------------------------------------------------------------------
                comando = "INSERT" & " " & " INTO " & " " _
                                    & "CTE" & " " & " (" & aCampos & ")" _
                                    & " VALUES (" & aValores & ")"
                '-------------------------------------------------------------------------
                .CommandText = comando
                .Transaction = _transacao
                .ExecuteNonQuery()
                ' Clears the values so they are not carried into a later statement on this
                ' command.
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _retvalor = True
            retvalor = True
            Return retvalor
        Catch ex As Exception
            ' Undoes the insert, then rethrows a new Exception with only the message, so the
            ' caller does not receive the original type or stack trace.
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
            ' Closes the shared connection whether the insert succeeded or failed.
            Conexao.Desconectar()
        End Try
    End Function

End Class
