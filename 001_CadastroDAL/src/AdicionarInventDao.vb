' Inserts one row into the Invent table and writes only the columns whose arguments carry a usable
' value. Each candidate column fills one row of aCampos with its name and either "?" or "". A
' parameter is added in the same step only when "?" is stored, so the parameter order matches the
' row order. Two loops then join the names and placeholders of the marked rows into the INSERT.
' The INSERT runs in a ReadCommitted transaction on the shared Conexao connection, commits on
' success, and rolls back and rethrows on failure. The Finally block releases everything and
' disconnects.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Solar = Extencoes_Solar.Solar.Extencao.ExtencaoSolar

''' <summary>
''' Each instance holds one OleDbCommand, which AdicionarInvent disposes at the end of its call.
''' </summary>
Public Class AdicionarInventDao
    ' Instância de CLASSE
    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False


    Private Command As New OleDbCommand()
    ''' <summary>
    ''' Método responsável por CADASTRAR UM NOVO Inventario no BANCO DE DADOS.
    ''' </summary>
    Public Function AdicionarInvent( _
                                  DEmis As Date _
                                , CProd As Int32 _
                                , FisicoA As Double _
                                , FiscalA As Double _
                                , NInvent As String _
                                , Local As String _
                                , Fisico As Double _
                                , Fiscal As Double _
                                , Optional EFisico As Double? = Nothing _
                                , Optional SFisico As Double? = Nothing _
                                , Optional EFiscal As Double? = Nothing _
                                , Optional SFiscal As Double? = Nothing _
                                , Optional Desab As Boolean? = Nothing _
                                ) As Boolean
        ' Receives the INSERT text that is built from aCampos.
        Dim strInsert As String

        Try


            Conexao.Conectar()

            ' Atribui uma nova transação no comando para ser usada no bloco da conexão
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Monta a STRING de inclusão SQL.

            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text


                Dim strInsert2 As String = ""
                ' This is a 14-by-2 Object array with rows 0 to 13: column 0 holds the field name
                ' and column 1 holds "?" or "". Row 13 is never assigned and stays Nothing, which
                ' VB compares as equal to "", so both loops skip it.
                Dim aCampos(13, 1)
                Dim T As Integer = 0
                Dim i As Integer = 0
                Dim StrLetCampos As Object = "" : Dim StrvalcCampos As Object = ""

                '---------------------------------------------------------------------------
                'Preencho aCampos
                '---------------------------------------------------------------------------

                '--[  DEmis  ]-------------------------------------------
                aCampos(0, 0) = "DEmis"
                ' DEmis is declared as Date, so IsDate is always True for it and DEmis is always
                ' part of the insert.
                If IsDate(DEmis) Then
                    aCampos(0, 1) = "?"
                    .Parameters.AddWithValue("?", FormatDateTime(DEmis, DateFormat.ShortDate))
                Else : aCampos(0, 1) = ""
                End If
                '--[  FisicoA  ]-----------------------------------------
                aCampos(1, 0) = "FisicoA"
                ' FisicoA, FiscalA, Fisico and Fiscal are always written, even when they are zero.
                aCampos(1, 1) = "?"
                .Parameters.AddWithValue("?", FisicoA)

                '--[  FiscalA  ]----------------------------------------
                aCampos(2, 0) = "FiscalA"
                aCampos(2, 1) = "?"
                .Parameters.AddWithValue("?", FiscalA)

                '--[  [Desab]  ]-----------------------------------------
                If Desab.HasValue Then
                    aCampos(3, 0) = "[Desab]"
                    aCampos(3, 1) = "?"
                    ' When Desab has no value, only the "" in column 1 matters; the name cell
                    ' stays Nothing and is never read.
                    .Parameters.AddWithValue("?", Desab)
                Else : aCampos(3, 1) = ""
                End If

                '--[  NInvent  ]-----------------------------------------
                aCampos(4, 0) = "NInvent"
                ' An empty or blank NInvent leaves the column out of the insert. Otherwise the
                ' trimmed text goes through Solar.Left with 40. NInvent and Local must not be
                ' Nothing, because Trim is called on them.
                If Not NInvent.Trim = "" Then
                    aCampos(4, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Left(NInvent.Trim, 40))
                Else : aCampos(4, 1) = ""
                End If

                '--[  [Local]  ]----------------------------------------
                aCampos(5, 0) = "[Local]"
                If Not Local.Trim = "" Then
                    aCampos(5, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Left(Local.Trim, 20))
                Else : aCampos(5, 1) = ""
                End If

                '--[  Fisico  ]------------------------------------------
                aCampos(6, 0) = "Fisico"
                aCampos(6, 1) = "?"
                .Parameters.AddWithValue("?", Fisico)

                '--[  Fiscal  ]-----------------------------------------
                aCampos(7, 0) = "Fiscal"
                aCampos(7, 1) = "?"
                .Parameters.AddWithValue("?", Fiscal)

                '--[  EFisico  ]----------------------------------------
                aCampos(8, 0) = "EFisico"
                ' Each optional nullable value that is left as Nothing drops its column from the
                ' insert. Rows 8 to 11 run EFisico, EFiscal, SFisico, SFiscal, which differs from
                ' the signature order, but the AddWithValue calls follow the row order, so the
                ' binding stays aligned.
                If EFisico.HasValue Then
                    aCampos(8, 1) = "?"
                    .Parameters.AddWithValue("?", EFisico)
                Else : aCampos(8, 1) = ""
                End If

                '--[  EFiscal  ]----------------------------------------
                aCampos(9, 0) = "EFiscal"
                If EFiscal.HasValue Then
                    aCampos(9, 1) = "?"
                    .Parameters.AddWithValue("?", EFiscal)
                Else : aCampos(9, 1) = ""
                End If

                '--[  SFisico  ]----------------------------------------
                aCampos(10, 0) = "SFisico"
                If SFisico.HasValue Then
                    aCampos(10, 1) = "?"
                    .Parameters.AddWithValue("?", SFisico)
                Else : aCampos(10, 1) = ""
                End If

                '--[  SFiscal  ]----------------------------------------
                aCampos(11, 0) = "SFiscal"
                If SFiscal.HasValue Then
                    aCampos(11, 1) = "?"
                    .Parameters.AddWithValue("?", SFiscal)
                Else : aCampos(11, 1) = ""
                End If


                '--[  CProd  ]-------------------------------------------
                aCampos(12, 0) = "CProd"
                ' A CProd of zero or below leaves the column out of the insert.
                If CProd > 0 Then
                    aCampos(12, 1) = "?"
                    .Parameters.AddWithValue("?", CProd)
                Else : aCampos(12, 1) = ""
                End If

                '---------------------------------------------------------------------------
                'Concateno os campos e valores para serem usados no INSERT
                '---------------------------------------------------------------------------
                Do While T <= 13
                    ' Example: with CProd 5, NInvent "A", Local blank and no optional values, this
                    ' loop builds "DEmis,FisicoA,FiscalA,NInvent,Fisico,Fiscal,CProd,".
                    If aCampos(T, 1) <> "" Then
                        StrLetCampos = StrLetCampos & aCampos(T, 0) & ","
                    End If
                    T = T + 1
                Loop
                Dim vComma As Integer = StrLetCampos.ToString.Length - 1
                ' When the text ends with a comma, it is cut to its first Length-1 characters
                ' through Solar.Left, which removes that trailing comma.
                If Solar.Right(StrLetCampos, 1) = "," Then StrLetCampos = Solar.Left(StrLetCampos, vComma)
                T = 0
                ' This loop walks the same rows in the same order as the first one, so the number
                ' of "?" placeholders equals the number of parameters added.
                Do While T <= 13
                    If aCampos(T, 1) <> "" Then
                        StrvalcCampos = StrvalcCampos & aCampos(T, 1) & ","
                    End If
                    T = T + 1
                Loop
                vComma = StrvalcCampos.ToString.Length - 1
                If Solar.Right(StrvalcCampos, 1) = "," Then StrvalcCampos = Solar.Left(StrvalcCampos, vComma)
                '---------------------------------------------------------------------------


                strInsert = "INSERT  INTO  Invent  (" & StrLetCampos & ")" _
                            & " VALUES (" _
                            & StrvalcCampos & ")"

                ' For the example above, the final statement is INSERT INTO Invent
                ' (DEmis,FisicoA,FiscalA,NInvent,Fisico,Fiscal,CProd) VALUES (?,?,?,?,?,?,?).
                .CommandText = strInsert
                ' The command must be attached to the transaction that is pending on its
                ' connection before it can run.
                .Transaction = _transacao
                .ExecuteNonQuery()
                ' Clearing the parameters after execution removes the bound values from the
                ' command before it is disposed.
                .Parameters.Clear()
            End With

            _transacao.Commit()
            _retvalor = True
            Return True

        Catch ex As Exception
            ' The caller receives a new Exception that carries only the message text.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Encerra a transação
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Command IsNot Nothing Then
                ' Cancela o objeto Command
                Command.Cancel()
                'Libera os recursos alocados pelo Objeto Command
                Command.Dispose()
                ' Retorna valor NULL em Command
                Command = Nothing
            End If

            ' Libera memória alocada pela transação
            GC.Collect()

            ' The connection is closed after the transaction and command have been released,
            ' whether the call succeeded or failed.
            Conexao.Desconectar()

        End Try
    End Function

End Class
