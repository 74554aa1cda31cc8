' Returns payment orders from OrdemDePagamento with the description of their linked ClienteBancoOP
' entry, ordered by ID from highest to lowest. First it reads the whole table once as a probe. If
' that read throws, it creates OrdemDePagamento and ClienteBancoOP, each in its own committed
' transaction, and then carries on. The filtered query is then built with the same
' array-of-conditions pattern, adding parameters in the order their placeholders appear. Finally
' disposes the transaction and the command and closes the connection.
Imports Solar.Core.Interfaces
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterRelacaoOrdemDePagamentoDao
    ''' <summary>
    ''' Set only when the tables are being created. The outer Catch rolls it back if it is still
    ''' set, and Finally disposes it.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing

    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter


    ''' <summary>
    ''' ID and valor count as off at zero or below, text filters use a contains match, and the date
    ''' range needs both ends.
    ''' </summary>
    Public Function ObterRelacaoOrdemDePagamento(Optional ByVal dInicio As Date? = Nothing, Optional ByVal dTFim As Date? = Nothing, Optional ByVal clientebanco As String = "", Optional ByVal ID As Integer = 0, Optional ByVal valor As Double = Nothing, Optional ByVal autorizou As String = "") As DataTable

        Dim tabelacriada As Boolean = False

        Try
            Conexao.Conectar()
            Dim strsql As String
            With Command
                ' Any failure of this probe read, not only a missing table, leads into the CREATE
                ' TABLE branch.
                Try
                    .Connection = Conexao.connection
                    .CommandType = CommandType.Text
                    strsql = "Select * From OrdemDePagamento"
                    .CommandText = strsql
                    da = New OleDbDataAdapter(Command)
                    Dt = New DataTable
                    da.Fill(Dt)
                    If Dt Is Nothing Then
                        Throw New Exception("")
                    End If
                Catch ex As Exception
                    ' Each CREATE TABLE runs in its own transaction and commit, so
                    ' OrdemDePagamento stays created even if the second statement then fails.
                    _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

                    strsql = "CREATE TABLE OrdemDePagamento (ID AUTOINCREMENT, DEmis Datetime, 
                    clientebancoID integer ,Descricao Text(255),Valor DOUBLE,AutorizadoPor Text(255))"
                    .CommandText = strsql
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                    _transacao.Commit()

                    _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

                    strsql = "CREATE TABLE ClienteBancoOP (clientebancoID AUTOINCREMENT , 
                    clientebancoDescricao Text(255)  )"
                    .CommandText = strsql
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                    _transacao.Commit()
                End Try
            End With

            With Command
                ' Opened again before the filtered query, after the probe or table creation above.
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text

                ' Bounds give rows 0 to 5. Row 5 is never set, and row 4 is set only when both
                ' dates exist. Unset rows hold Nothing, which the loop treats as empty.
                Dim array(,) As Object = New Object(5, 1) {}
                Dim intEntrouWhere As Integer = 0
                Dim stringWhere As Object = ""

                array(0, 0) = "ID="
                If ID > 0 Then
                    array(0, 1) = "@ID"
                    ' OLE DB binds by position, so parameters are added in the same row order the
                    ' loop writes placeholders.
                    .Parameters.Add("@ID", OleDbType.Integer).Value = ID
                Else
                    array(0, 1) = ""
                End If
                array(1, 0) = "ClienteBancoOP.clientebancoDescricao Like"
                If clientebanco.Trim <> "" Then
                    array(1, 1) = "@clientebanco"
                    .Parameters.Add("@clientebanco", OleDbType.Char).Value = "%" & clientebanco.Trim & "%"
                Else
                    array(1, 1) = ""
                End If
                array(2, 0) = "AutorizadoPor Like "
                If autorizou.Trim <> "" Then
                    array(2, 1) = "@autorizou"
                    .Parameters.Add("@autorizou", OleDbType.Char).Value = "%" & autorizou.Trim & "%"
                Else
                    array(2, 1) = ""
                End If
                array(3, 0) = "valor ="
                If valor > 0 Then
                    array(3, 1) = "@valor"
                    .Parameters.Add("@valor", OleDbType.Double).Value = valor
                Else
                    array(3, 1) = ""
                End If

                ' The range is written as date-only #MM/dd/yyyy# literals, so it adds no
                ' parameter.
                If dInicio IsNot Nothing AndAlso dTFim IsNot Nothing Then
                    Dim txt As String = ""
                    Dim dtInicio1 As Date = FormatDateTime(dInicio, DateFormat.ShortDate)
                    Dim txt1 As String = ""
                    Dim dtFim1 As Date = FormatDateTime(dTFim, DateFormat.ShortDate)

                    array(4, 0) = "DEmis Between "
                    If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                        txt = "#" & dtInicio1.ToString("MM/dd/yyyy") & "#"
                        txt1 = "#" & dtFim1.ToString("MM/dd/yyyy") & "#"
                        array(4, 1) = txt & " and " & txt1
                    Else
                        array(4, 1) = ""
                    End If
                End If

                ' Worked example: with ID 3 and autorizou "X", this yields "ID=@ID AND
                ' AutorizadoPor Like @autorizou AND ".
                For i As Integer = 0 To 5 Step 1
                    If array(i, 1) <> "" Then
                        intEntrouWhere += 1
                        stringWhere = stringWhere & array(i, 0) & array(i, 1) & " AND "
                    End If
                Next

                If stringWhere.ToString <> "" Then
                    ' The length passed is five short, which drops the trailing " AND ", giving
                    ' "WHERE ID=@ID AND AutorizadoPor Like @autorizou".
                    stringWhere = "WHERE " & ExtencaoSolar.Left(stringWhere, Len(stringWhere) - 5)
                End If
                ' LEFT JOIN keeps orders that have no matching ClienteBancoOP row, leaving their
                ' description null.
                strsql = "Select  OrdemDePagamento.*, ClienteBancoOP.clientebancoDescricao  From OrdemDePagamento LEFT JOIN ClienteBancoOP ON OrdemDePagamento.clientebancoID = ClienteBancoOP.clientebancoID" & _
                        " " & stringWhere & " order By OrdemDePagamento.ID Desc"
                .CommandText = strsql
            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)

            Return Dt
        Catch ex As Exception
            ' Undoes the table-creation transaction if one was started, then passes only the
            ' message on to the caller.
            If _transacao IsNot Nothing Then _transacao.Rollback()
            Throw New Exception(ex.Message)

        Finally
            ' Runs on success and on failure, disposing the transaction and the command and
            ' closing the shared connection.
            If _transacao IsNot Nothing Then _transacao.Dispose() : _transacao = Nothing
            If Command IsNot Nothing Then Command.Cancel() : Command.Dispose() : Command = Nothing
            GC.Collect()
            Loguin.DAL.Conexao.Desconectar()
        End Try

    End Function

End Class
