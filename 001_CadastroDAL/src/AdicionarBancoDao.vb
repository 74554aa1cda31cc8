' Inserts one bank record into the Bco table. Every field except the bank code is an optional
' argument, and any field left at its default is omitted from the statement. Each supplied value
' records its column name and a "?" marker in a two-column array and adds a positional OleDb
' parameter at the same moment. The column list and the placeholder list are then joined from the
' same array, so parameter order always matches column order. The insert runs in a ReadCommitted
' transaction that is committed on success or rolled back on error. The Finally block disposes the
' transaction and the command and calls Desconectar.
Imports Key.Entidades
Imports System.Data
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL
Imports GENERIC.BLL
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Utility

Public Class AdicionarBancoDao

    Private _transacao As OleDb.OleDbTransaction = Nothing
    Private _retvalor As Boolean = False

    Private Command As New OleDbCommand

    ''' <summary>
    ''' A default means "omit": "" for strings, 0 for the integer codes and Nothing for the nullable
    ''' Booleans. String arguments must not be Nothing, because .Trim is called on each of them, and
    ''' a Nothing string would raise an error inside the Try that rolls the insert back.
    ''' </summary>
    Public Function AdicionarBanco(ByVal CBco As Integer, _
                                   Optional ByVal NBco As String = "", _
                                   Optional ByVal Agencia As String = "", _
                                   Optional ByVal Cid As String = "", _
                                   Optional ByVal UF As String = "", _
                                   Optional ByVal Fone As String = "", _
                                   Optional ByVal CCor As String = "", _
                                   Optional ByVal Correntista As String = "", _
                                   Optional ByVal Normal? As Boolean = Nothing, _
                                   Optional ByVal Printer As String = "", _
                                   Optional ByVal Desab? As Boolean = Nothing, _
                                   Optional ByVal id As String = "", _
                                   Optional ByVal CCorrentista As Integer = 0, _
                                   Optional ByVal Carteira As String = "", _
                                   Optional ByVal seqBanco As String = "", _
                                   Optional ByVal PostoCop As String = "", _
                                   Optional ByVal seqLocal As String = "", _
                                   Optional ByVal TipoCobranca As String = "", _
                                   Optional ByVal TipoCarteira As String = "", _
                                   Optional ByVal Filler1 As String = "", _
                                   Optional ByVal Filler2 As String = "", _
                                   Optional ByVal digAg As String = "", _
                                   Optional ByVal digCC As String = "", _
                                   Optional ByVal Homol? As Boolean = Nothing) As Boolean

        Dim IsSucesso As Boolean = False

        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                Dim Campos As String = ""
                ' There are twenty-five rows, but only rows 0 to 23 are filled. Row 24 stays
                ' Nothing and compares equal to "", so the loops below skip it.
                Dim Atributos As Object(,) = New Object(24, 1) {}
                Dim Index As Integer = 0
                Dim atributos1 As Object = ""
                Dim Atributos2 As Object = ""

                Atributos(0, 0) = "CBco"
                ' A CBco of zero or less leaves the code column out. For example, CBco 0 sends no
                ' CBco at all.
                If Val(CBco) > 0 Then
                    Atributos(0, 1) = "?"
                    .Parameters.AddWithValue("?", CBco)
                Else
                    Atributos(0, 1) = ""
                End If

                Atributos(1, 0) = "NBco"
                If Not NBco.Trim = "" Then
                    Atributos(1, 1) = "?"
                    ' Each string is trimmed and then cut to its column limit; here NBco keeps at
                    ' most 30 characters.
                    .Parameters.AddWithValue("?", Left(NBco.ToString.Trim, 30))
                Else
                    Atributos(1, 1) = ""
                End If

                Atributos(2, 0) = "Agencia"
                If Not Agencia.Trim = "" Then
                    Atributos(2, 1) = "?"
                    ' Agencia keeps at most 10 characters.
                    .Parameters.AddWithValue("?", Left(Agencia.ToString.Trim, 10))
                Else
                    Atributos(2, 1) = ""
                End If

                Atributos(3, 0) = "Cid"
                If Not Cid.Trim = "" Then
                    Atributos(3, 1) = "?"
                    ' Cid keeps at most 30 characters.
                    .Parameters.AddWithValue("?", Left(Cid.ToString.Trim, 30))
                Else
                    Atributos(3, 1) = ""
                End If

                Atributos(4, 0) = "UF"
                If Not UF.Trim = "" Then
                    Atributos(4, 1) = "?"
                    ' UF keeps two characters. For example, " SPX " becomes "SP".
                    .Parameters.AddWithValue("?", Left(UF.ToString.Trim, 2))
                Else
                    Atributos(4, 1) = ""
                End If

                Atributos(5, 0) = "Fone"
                If Not Fone.Trim = "" Then
                    Atributos(5, 1) = "?"
                    ' Fone keeps at most 15 characters.
                    .Parameters.AddWithValue("?", Left(Fone.ToString.Trim, 15))
                Else
                    Atributos(5, 1) = ""
                End If

                Atributos(6, 0) = "CCor"
                If Not CCor.Trim = "" Then
                    Atributos(6, 1) = "?"
                    ' CCor keeps at most 10 characters.
                    .Parameters.AddWithValue("?", Left(CCor.ToString.Trim, 10))
                Else
                    Atributos(6, 1) = ""
                End If

                Atributos(7, 0) = "Correntista"
                If Not Correntista.Trim = "" Then
                    Atributos(7, 1) = "?"
                    ' Correntista keeps at most 50 characters.
                    .Parameters.AddWithValue("?", Left(Correntista.ToString.Trim, 50))
                Else
                    Atributos(7, 1) = ""
                End If

                Atributos(8, 0) = "Normal"
                ' Normal is a nullable Boolean. Omitting it leaves HasValue False and skips the
                ' column, while passing False explicitly sends False.
                If Normal.HasValue = True Then
                    Atributos(8, 1) = "?"
                    .Parameters.AddWithValue("?", Normal)
                Else
                    Atributos(8, 1) = ""
                End If

                Atributos(9, 0) = "Printer"
                If Not Printer.Trim = "" Then
                    Atributos(9, 1) = "?"
                    ' Printer keeps at most 10 characters.
                    .Parameters.AddWithValue("?", Left(Printer.ToString.Trim, 10))
                Else
                    Atributos(9, 1) = ""
                End If

                ' Desab is the only name written in brackets, so it appears quoted in the
                ' generated column list.
                Atributos(10, 0) = "[Desab]"
                ' Desab follows the same rule as Normal: only an explicit True or False is sent.
                If Desab.HasValue = True Then
                    Atributos(10, 1) = "?"
                    .Parameters.AddWithValue("?", Desab)
                Else
                    Atributos(10, 1) = ""
                End If

                Atributos(11, 0) = "id"
                If Not id.Trim = "" Then
                    Atributos(11, 1) = "?"
                    ' Although id is a string and CBco is an integer, id keeps at most 10
                    ' characters.
                    .Parameters.AddWithValue("?", Left(id.ToString.Trim, 10))
                Else
                    Atributos(11, 1) = ""
                End If

                Atributos(12, 0) = "CCorrentista"
                ' CCorrentista is sent only when it is greater than zero, so the default 0 omits
                ' it.
                If Val(CCorrentista) > 0 Then
                    Atributos(12, 1) = "?"
                    .Parameters.AddWithValue("?", CCorrentista)
                Else
                    Atributos(12, 1) = ""
                End If

                Atributos(13, 0) = "Carteira"
                If Not Carteira.Trim = "" Then
                    Atributos(13, 1) = "?"
                    ' Carteira keeps at most 5 characters.
                    .Parameters.AddWithValue("?", Left(Carteira.ToString.Trim, 5))
                Else
                    Atributos(13, 1) = ""
                End If

                Atributos(14, 0) = "seqBanco"
                If Not seqBanco.Trim = "" Then
                    Atributos(14, 1) = "?"
                    ' seqBanco keeps at most 15 characters.
                    .Parameters.AddWithValue("?", Left(seqBanco.ToString.Trim, 15))
                Else
                    Atributos(14, 1) = ""
                End If

                Atributos(15, 0) = "PostoCop"
                If Not PostoCop.Trim = "" Then
                    Atributos(15, 1) = "?"
                    ' PostoCop keeps at most 3 characters.
                    .Parameters.AddWithValue("?", Left(PostoCop.ToString.Trim, 3))
                Else
                    Atributos(15, 1) = ""
                End If


                Atributos(16, 0) = "seqLocal"
                If Not seqLocal.Trim = "" Then
                    Atributos(16, 1) = "?"
                    ' seqLocal keeps at most 15 characters.
                    .Parameters.AddWithValue("?", Left(seqLocal.ToString.Trim, 15))
                Else
                    Atributos(16, 1) = ""
                End If

                Atributos(17, 0) = "TipoCobranca"
                If Not TipoCobranca.Trim = "" Then
                    Atributos(17, 1) = "?"
                    ' TipoCobranca and TipoCarteira each keep at most 3 characters.
                    .Parameters.AddWithValue("?", Left(TipoCobranca.ToString.Trim, 3))
                Else
                    Atributos(17, 1) = ""
                End If

                Atributos(18, 0) = "TipoCarteira"
                If Not TipoCarteira.Trim = "" Then
                    Atributos(18, 1) = "?"
                    .Parameters.AddWithValue("?", Left(TipoCarteira.ToString.Trim, 3))
                Else
                    Atributos(18, 1) = ""
                End If

                Atributos(19, 0) = "Filler1"
                If Not Filler1.Trim = "" Then
                    Atributos(19, 1) = "?"
                    ' Filler1 and Filler2 each keep at most 2 characters.
                    .Parameters.AddWithValue("?", Left(Filler1.ToString.Trim, 2))
                Else
                    Atributos(19, 1) = ""
                End If

                Atributos(20, 0) = "Filler2"
                If Not Filler2.Trim = "" Then
                    Atributos(20, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Filler2.ToString.Trim, 2))
                Else
                    Atributos(20, 1) = ""
                End If

                Atributos(21, 0) = "digAg"
                If Not digAg.Trim = "" Then
                    Atributos(21, 1) = "?"
                    ' digAg and digCC each keep at most 3 characters.
                    .Parameters.AddWithValue("?", Left(digAg.ToString.Trim, 3))
                Else
                    Atributos(21, 1) = ""
                End If

                Atributos(22, 0) = "digCC"
                If Not digCC.Trim = "" Then
                    Atributos(22, 1) = "?"
                    .Parameters.AddWithValue("?", Left(digCC.ToString.Trim, 3))
                Else
                    Atributos(22, 1) = ""
                End If

                Atributos(23, 0) = "Homol"
                ' Homol is sent only when the caller passes an explicit True or False.
                If Homol.HasValue = True Then
                    Atributos(23, 1) = "?"
                    .Parameters.AddWithValue("?", Homol)
                Else
                    Atributos(23, 1) = ""
                End If

                Dim tamanhochar As Integer
                ' Collects the names of the sent columns in array order, which is also the order
                ' in which their parameters were added.
                For count As Integer = 0 To 24
                    If Atributos(count, 1) <> "" Then
                        atributos1 &= Atributos(count, 0) & ","
                    End If
                Next
                ' Strips the trailing comma. For example, "CBco,NBco," has length 10, so its first
                ' 9 characters are kept, giving "CBco,NBco".
                tamanhochar = atributos1.ToString.Length - 1
                If ExtencaoSolar.Right(atributos1, 1) = "," Then
                    atributos1 = ExtencaoSolar.Left(atributos1, tamanhochar)
                End If
                ' Builds one "?" per sent column, in the same order as the names.
                For count As Integer = 0 To 24
                    If Atributos(count, 1) <> "" Then
                        Atributos2 &= Atributos(count, 1) & ","
                    End If
                Next
                tamanhochar = Atributos2.ToString.Length - 1
                If ExtencaoSolar.Right(Atributos2, 1) = "," Then
                    Atributos2 = ExtencaoSolar.Left(Atributos2, tamanhochar)
                End If

                ' Calling AdicionarBanco(341, NBco:="X", Desab:=False) yields INSERT INTO Bco
                ' (CBco,NBco,[Desab]) VALUES (?,?,?) with parameters 341, "X" and False, in that
                ' order.
                Campos = "INSERT  INTO  Bco  (" & atributos1 & ")" & " VALUES (" & Atributos2 & ")"


                .CommandText = Campos
                ' The command must be enlisted in the open transaction before it runs, so the
                ' insert is part of the commit or rollback below.
                .Transaction = _transacao
                .ExecuteNonQuery()
                ' The parameters are cleared once the insert has run.
                .Parameters.Clear()

            End With

            _transacao.Commit()
            _retvalor = True
            IsSucesso = True

            Return IsSucesso

        Catch exc As Exception
            ' Undoes the insert and passes the caller a new Exception that carries only the
            ' original message.
            _transacao.Rollback()
            Throw New Exception(exc.Message)

        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            ' The command is created with the instance and is cancelled, disposed and set to
            ' Nothing when the call ends.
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
