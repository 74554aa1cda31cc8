' Records one inventory movement for a product as a new row in the Inventario table, using the
' shared connection that Conexao opens and closes. A SELECT on the table runs first; if it throws,
' the table is created and that creation is committed on its own. The INSERT is then built from a
' field table whose column list and positional "?" parameters follow the same row order, and it
' runs in a second transaction. Whatever the outcome, the Finally block disposes the transaction
' and command and disconnects.
Imports System.Data.OleDb
Imports BoletoBancario.Boleto
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL

Public Class AtualizarInventarioDao

    ''' <summary>
    ''' Holds whichever transaction is open at the moment: first the one for table creation, then
    ''' the one for the insert. Finally disposes it and resets it to Nothing.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    Private Dt As DataTable
    ''' <summary>
    ''' One command object serves the probe, the CREATE TABLE and the INSERT. Finally disposes it
    ''' and sets the field to Nothing at the end of each call.
    ''' </summary>
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter

    Public Function AtualizarInventario(ByVal Cprod As Integer, ByVal DEmis As Date, ByVal Doc As String, ByVal Tipo As String, ByVal FisicoOLD As Double, ByVal FiscalOlD As Double, ByVal FisicoMOV As Double, ByVal FiscalMOV As Double, ByVal FisicoAT As Double, ByVal FiscalAT As Double, Optional _odoc As String = "") As Boolean
        Dim result As Boolean = False
        Try
            Conexao.Conectar()

            Dim querys As String
            With Command
                Try
                    .Connection = Conexao.connection
                    .CommandType = CommandType.Text
                    'verificar se a tabela exist.
                    querys = "Select * From Inventario"
                    .CommandText = querys
                    da = New OleDbDataAdapter(Command)
                    Dt = New DataTable()
                    ' When Inventario does not exist, Fill throws and control passes to the Catch
                    ' that creates the table. Any other failure of this SELECT takes the same
                    ' path.
                    da.Fill(Dt)
                    If Dt Is Nothing Then
                        Throw New Exception("")
                    End If
                Catch ex As Exception
                    'Criar tabela
                    _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    ' Doc is Text(20) and Tipo is Text(1), which is why the insert cuts those
                    ' values with Left(20) and Left(1).
                    querys = "CREATE TABLE Inventario (ID AUTOINCREMENT, DEmis Datetime, CProd INTEGER, Doc Text(20) ,Tipo Text(1),FisicoOLD DOUBLE,FiscalOlD DOUBLE,FisicoMOV DOUBLE,FiscalMOV DOUBLE,FisicoAT DOUBLE,FiscalAT DOUBLE)"
                    .CommandText = querys
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                    _transacao.Commit()
                End Try
            End With
            'transação abrir
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)


            ' A non-blank _odoc replaces the Doc argument, trimmed.
            If _odoc.Trim <> "" Then Doc = _odoc.Trim
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                ' Each row pairs a column name with "?" when the value is supplied, or with ""
                ' when it is skipped. Bounds 10 and 1 give rows 0 to 10; row 10 is never filled,
                ' stays Nothing and compares equal to "", so it adds nothing.
                Dim Campos(10, 1) As Object
                Dim count As Integer = 0
                Dim queryins As String
                Dim strTabelaCapo As Object = ""
                Dim strTabelaValor As Object = ""

                Campos(0, 0) = "CProd"
                ' Only a positive product code is written; with Cprod = 0 the CProd column is left
                ' out of the INSERT entirely.
                If Val(Cprod) > 0 Then
                    Campos(0, 1) = "?"
                    ' OleDb binds "?" by position, so parameters must be added in the same row
                    ' order in which the loops below scan Campos.
                    .Parameters.AddWithValue("?", Cprod)
                Else
                    Campos(0, 1) = ""
                End If

                Campos(1, 0) = "Doc"
                If Doc.Trim <> "" Then
                    Campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", Doc.Trim.Left(20))
                Else
                    Campos(1, 1) = ""
                End If

                Campos(2, 0) = "Tipo"
                If Tipo.Trim <> "" Then
                    Campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", Tipo.Trim.Left(1))
                Else
                    Campos(2, 1) = ""
                End If


                Campos(3, 0) = "DEmis"
                If IsDate(DEmis) Then
                    Campos(3, 1) = "?"
                    .Parameters.AddWithValue("?", DEmis)
                Else
                    Campos(3, 1) = ""
                End If

                ' The six quantity columns are always included, even when their value is zero.
                Campos(4, 0) = "FisicoOLD"
                Campos(4, 1) = "?"
                .Parameters.AddWithValue("?", FisicoOLD)

                Campos(5, 0) = "FiscalOlD"
                Campos(5, 1) = "?"
                .Parameters.AddWithValue("?", FiscalOlD)

                Campos(6, 0) = "FisicoMOV"
                Campos(6, 1) = "?"
                .Parameters.AddWithValue("?", FisicoMOV)

                Campos(7, 0) = "FiscalMOV"
                Campos(7, 1) = "?"
                .Parameters.AddWithValue("?", FiscalMOV)

                Campos(8, 0) = "FisicoAT"
                Campos(8, 1) = "?"
                .Parameters.AddWithValue("?", FisicoAT)

                Campos(9, 0) = "FiscalAT"
                Campos(9, 1) = "?"
                .Parameters.AddWithValue("?", FiscalAT)

                Dim tam As Integer
                For i As Integer = 0 To Campos.GetUpperBound(0)
                    If Campos(i, 1) <> "" Then
                        strTabelaCapo = strTabelaCapo & Campos(i, 0) & ","
                    End If
                Next
                ' Drops the trailing comma. Example: Cprod = 5, Doc = "NF1" and Tipo = "" give
                ' "CProd,Doc,DEmis,FisicoOLD,FiscalOlD,FisicoMOV,FiscalMOV,FisicoAT,FiscalAT" and
                ' nine "?" placeholders, matching the nine parameters added.
                tam = strTabelaCapo.ToString.Length - 1
                If CStr(strTabelaCapo).Right(1) = "," Then
                    strTabelaCapo = CStr(strTabelaCapo).Left(tam)
                End If
                For i As Integer = 0 To Campos.GetUpperBound(0)
                    If Campos(i, 1) <> "" Then
                        strTabelaValor = strTabelaValor & Campos(i, 1) & ","
                    End If
                Next
                tam = strTabelaValor.ToString.Length - 1
                If CStr(strTabelaValor).Right(1) = "," Then
                    strTabelaValor = CStr(strTabelaValor).Left(tam)
                End If

                queryins = "INSERT  INTO  Inventario  (" & strTabelaCapo & ")" & " VALUES (" & strTabelaValor & ")"
                .CommandText = queryins
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            _transacao.Commit()
            result = True
            Return result
        Catch ex As Exception
            ' Rolls back the insert transaction and rethrows a new exception that carries only the
            ' original message.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If Not (_transacao Is Nothing) Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Not (Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' Forces a garbage collection before Conexao closes the shared connection.
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function

End Class
