' Searches the CX_CHEQUE table with any mix of optional filters and returns the matches ordered by
' DOC descending. The method records each filter as a column/operator and placeholder pair in a
' fixed slot table and adds the matching OleDb parameter at the same time. Parameters therefore
' follow slot order, which is the order OleDb binds them in. The date-range and not-sent
' conditions are written straight into the SQL text and use no parameter. The shared connection is
' opened first and closed in Finally, along with the adapter and the command.
Imports System.Data.OleDb
Imports Key.Entidades.Enumeradores
Imports Loguin.DAL
Imports Key.Entidades
Imports GENERIC.BLL

Public Class ObterRelacaoChequesDao
    Private Dt As DataTable
    Private Command As OleDbCommand = New OleDbCommand
    Private da As System.Data.OleDb.OleDbDataAdapter = Nothing

    ''' <summary>
    ''' Empty strings, and a valor or id of zero or less, are ignored. The nullable Booleans and
    ''' dates filter only when they are given a value. poronde names the column the date range
    ''' applies to, which is DVenc by default.
    ''' </summary>
    Public Function ObterRelacaoCheques(Optional nomedobanco As String = "", Optional numerodocheque As String = "", Optional agencia As String = "", Optional portador As String = "", Optional conta As String = "", Optional valor As Double = 0, Optional destinatario As String = "", Optional desabilitado? As Boolean = Nothing _
                                , Optional poronde As String = "DVenc", Optional dIni? As Date = Nothing, Optional dFin? As Date = Nothing, Optional obs As String = "", Optional NEmit As String = "", Optional id As Integer = 0, Optional venda As String = "", Optional naoEnviados? As Boolean = Nothing) As DataTable
        Dim sql As String = ""
        Try
            Dim c = Command
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            c.CommandType = CommandType.Text
            ' Only slots 0 to 13 are used. An unset slot holds Nothing, which the late-bound
            ' comparison below treats like an empty string, so it adds nothing.
            Dim WHERECOMANDO(14, 1) As Object
            Dim CONTAWHERE As Integer = 0
            Dim WHERECOMANDOLIGADO As Object = ""

            Dim DINI1 As String
            Dim dataIni As Date
            Dim dFin1 As String
            Dim dataFin As Date
            WHERECOMANDO(0, 0) = "BANCO Like "
            If nomedobanco.Trim <> "" Then
                WHERECOMANDO(0, 1) = "@nomedobanco"
                c.Parameters.Add("@nomedobanco", OleDbType.Char).Value = "%" & nomedobanco.Trim & "%"
            Else
                WHERECOMANDO(0, 1) = ""
            End If
            ''
            WHERECOMANDO(1, 0) = "Doc Like "
            If numerodocheque.Trim <> "" Then
                WHERECOMANDO(1, 1) = "@numerodocheque"
                c.Parameters.Add("@numerodocheque", OleDbType.Char).Value = "%" & numerodocheque.Trim & "%"
            Else
                WHERECOMANDO(1, 1) = ""
            End If
            WHERECOMANDO(2, 0) = "agencia Like "
            If agencia.Trim <> "" Then
                WHERECOMANDO(2, 1) = "@agencia"
                c.Parameters.Add("@agencia", OleDbType.Char).Value = "%" & agencia.Trim & "%"
            Else
                WHERECOMANDO(2, 1) = ""
            End If
            ' The range applies only when both ends are given, and Between includes both ends. The
            ' dates are written into the SQL as Access #month/day/year# literals, with poronde
            ' concatenated in as the column name.
            If dIni IsNot Nothing AndAlso dFin IsNot Nothing Then
                DINI1 = "" : dataIni = FormatDateTime(dIni, DateFormat.ShortDate)
                dFin1 = ""
                dataFin = FormatDateTime(dFin, DateFormat.ShortDate)
                WHERECOMANDO(3, 0) = poronde & " Between "
                If IsDate(dIni) AndAlso IsDate(dFin) Then
                    DINI1 = "#"c & dataIni.ToString("MM/dd/yyyy") & "#"c
                    dFin1 = "#"c & dataFin.ToString("MM/dd/yyyy") & "#"c
                    WHERECOMANDO(3, 1) = DINI1 & " and " & dFin1
                Else
                    WHERECOMANDO(3, 1) = ""
                End If
            End If

            WHERECOMANDO(4, 0) = "Valor= "
            ' A zero or negative amount means no amount filter; otherwise the amount must match
            ' exactly.
            If Val(valor) > 0 Then
                WHERECOMANDO(4, 1) = "@Valor"
                c.Parameters.Add("@Valor", OleDbType.Double).Value = valor
            Else
                WHERECOMANDO(4, 1) = ""
            End If
            ' portador chooses between two columns. A value whose Val is positive, such as "12",
            ' is treated as a code and matched exactly on CPort. Text such as "ABC" has a Val of
            ' 0, so it is matched as a substring of NPort. An empty value or "0" adds no filter.
            If Val(portador.Trim) <= 0 Then
                WHERECOMANDO(5, 0) = "NPort Like "
                If portador.Trim <> "" AndAlso portador.Trim <> "0" Then
                    WHERECOMANDO(5, 1) = "@portador"
                    c.Parameters.Add("@portador", OleDbType.Char).Value = "%" & portador.Trim & "%"
                Else
                    WHERECOMANDO(5, 1) = ""
                End If
            Else
                WHERECOMANDO(5, 0) = "CPort = "
                If portador.Trim <> "" Then
                    WHERECOMANDO(5, 1) = "@portador"
                    c.Parameters.Add("@portador", OleDbType.Integer).Value = portador
                Else
                    WHERECOMANDO(5, 1) = ""
                End If
            End If


            WHERECOMANDO(6, 0) = "CCor Like "
            If conta.Trim <> "" Then
                WHERECOMANDO(6, 1) = "@conta"
                c.Parameters.Add("@conta", OleDbType.Char).Value = "%" & conta.Trim & "%"
            Else
                WHERECOMANDO(6, 1) = ""
            End If

            WHERECOMANDO(7, 0) = "NDest Like "
            If destinatario.Trim <> "" Then
                WHERECOMANDO(7, 1) = "@destinatario"
                c.Parameters.Add("@destinatario", OleDbType.Char).Value = "%" & destinatario.Trim & "%"
            Else
                WHERECOMANDO(7, 1) = ""
            End If

            If desabilitado IsNot Nothing Then
                WHERECOMANDO(8, 0) = "[Desab] = "
                WHERECOMANDO(8, 1) = "@desabilitado"
                c.Parameters.Add("@destinatario", OleDbType.Boolean).Value = desabilitado
            Else
                WHERECOMANDO(8, 1) = ""
            End If
            WHERECOMANDO(9, 0) = "Obs Like "
            If obs.Trim <> "" Then
                WHERECOMANDO(9, 1) = "@Obs"
                c.Parameters.Add("@Obs", OleDbType.Char).Value = "%" & obs.Trim & "%"
            Else
                WHERECOMANDO(9, 1) = ""
            End If
            WHERECOMANDO(10, 0) = "NEmit Like "
            If NEmit.Trim <> "" Then
                WHERECOMANDO(10, 1) = "@NEmit"
                c.Parameters.Add("@NEmit", OleDbType.Char).Value = "%" & NEmit.Trim & "%"
            Else
                WHERECOMANDO(10, 1) = ""
            End If
            WHERECOMANDO(11, 0) = "id= "
            If Val(id) > 0 Then
                WHERECOMANDO(11, 1) = "@id"
                c.Parameters.Add("@id", OleDbType.Double).Value = id
            Else
                WHERECOMANDO(11, 1) = ""
            End If
            WHERECOMANDO(12, 0) = "Venda Like "
            If venda.Trim <> "" Then
                WHERECOMANDO(12, 1) = "@venda"
                c.Parameters.Add("@venda", OleDbType.Char).Value = "%" & venda.Trim & "%"
            Else
                WHERECOMANDO(12, 1) = ""
            End If
            ' Any non-null naoEnviados, whether True or False, limits the result to cheques with
            ' no DEnv value. The whole condition sits in column 1 with an empty prefix, and no
            ' parameter is added for it.
            If naoEnviados IsNot Nothing Then
                WHERECOMANDO(13, 0) = ""
                WHERECOMANDO(13, 1) = "DEnv Is Null "
            Else
                WHERECOMANDO(13, 1) = ""
            End If


            'AND RESTO DO WHERE
            For i = 0 To 14
                ' Each active slot is appended with " And ", and those five characters are removed
                ' again after the loop.
                If WHERECOMANDO(i, 1) <> "" Then
                    CONTAWHERE = CONTAWHERE + 1
                    WHERECOMANDOLIGADO = WHERECOMANDOLIGADO & WHERECOMANDO(i, 0) & WHERECOMANDO(i, 1) & " And "
                End If
            Next

            ' With no active filter the WHERE clause stays empty and every cheque is returned.
            If WHERECOMANDOLIGADO.ToString <> "" Then WHERECOMANDOLIGADO = "WHERE " & Left(WHERECOMANDOLIGADO, Len(WHERECOMANDOLIGADO) - 5)
            sql = "Select  *  FROM CX_CHEQUE " & WHERECOMANDOLIGADO & " order by DOC DESC"
            c.CommandText = sql
            ' This clears only the local alias; the Command field, which the adapter uses, is left
            ' as it is.
            c = Nothing
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' Errors reach the caller as a plain Exception that holds only the original message.
            Throw New Exception(ex.Message)
        Finally
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            ' The shared connection is closed whether the query succeeded or failed.
            Conexao.Desconectar()

        End Try
    End Function
End Class
