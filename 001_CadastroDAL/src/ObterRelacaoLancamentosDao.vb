Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Cadastro.Entidades
Public Class ObterRelacaoLancamentosDao
    Dim Dt As DataTable
    Dim ds As DataSet
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter
    Private _transacao As OleDbTransaction = Nothing

    ''' <summary>
    ''' Lists the payments (LancamentoSenso) with the villager's name, account and family and the
    ''' village's name (NomeAldeia), ordered by ID, so the newest comes last. Each filter applies
    ''' only when given: idLancamento above zero; the names, family and notes match any part of the
    ''' text; valor is matched exactly; periodo by its exact name; ano by the year of emissao;
    ''' dtInicio and dtFim bound emissao by whole days. With chart, one row per period holds the
    ''' total paid (periodo, valor).
    ''' </summary>
    Public Function ObterRelacaoLancamentos(Optional ByVal nomeAldeao As String = "", Optional ByVal idLancamento As Integer = 0, Optional ByVal dtInicio? As Date = Nothing,
                                            Optional ByVal dtFim? As Date = Nothing, Optional ByVal nomealdeia As String = "", Optional ByVal familia As String = "", Optional ByVal observacao As String = "",
                                            Optional ByVal valor As Double = 0, Optional ByVal periodo As String = "", Optional ByVal chart As Boolean = False, Optional ByVal ano As String = "") As DataTable
        Try
            Conectar()
            Command.Connection = connection
            Command.CommandType = CommandType.Text
            Dim strWhere As String = ""
            ' OleDb binds "?" by position, so each condition adds its parameter in the same order.
            If nomeAldeao.Trim <> "" Then
                strWhere = strWhere & "ALDEOES.Nomealdeao Like ? AND "
                Command.Parameters.AddWithValue("?", "%" & nomeAldeao.Trim & "%")
            End If
            If idLancamento > 0 Then
                strWhere = strWhere & "LancamentoSenso.ID=? AND "
                Command.Parameters.AddWithValue("?", idLancamento)
            End If
            If dtInicio.HasValue Then
                strWhere = strWhere & "LancamentoSenso.emissao>=? AND "
                Command.Parameters.AddWithValue("?", dtInicio.Value.Date)
            End If
            If dtFim.HasValue Then
                ' Before the next day, so entries at any hour of the last day are kept.
                strWhere = strWhere & "LancamentoSenso.emissao<? AND "
                Command.Parameters.AddWithValue("?", dtFim.Value.Date.AddDays(1))
            End If
            If nomealdeia.Trim <> "" Then
                strWhere = strWhere & "ALDEIA.Nome Like ? AND "
                Command.Parameters.AddWithValue("?", "%" & nomealdeia.Trim & "%")
            End If
            If familia.Trim <> "" Then
                strWhere = strWhere & "ALDEOES.familia Like ? AND "
                Command.Parameters.AddWithValue("?", "%" & familia.Trim & "%")
            End If
            If observacao.Trim <> "" Then
                strWhere = strWhere & "LancamentoSenso.OBS Like ? AND "
                Command.Parameters.AddWithValue("?", "%" & observacao.Trim & "%")
            End If
            If valor > 0 Then
                strWhere = strWhere & "LancamentoSenso.valor=? AND "
                Command.Parameters.AddWithValue("?", valor)
            End If
            If periodo.Trim <> "" Then
                strWhere = strWhere & "LancamentoSenso.periodo=? AND "
                Command.Parameters.AddWithValue("?", periodo.Trim)
            End If
            If ano.Trim <> "" Then
                strWhere = strWhere & "Year(LancamentoSenso.emissao)=? AND "
                Command.Parameters.AddWithValue("?", CInt(Val(ano)))
            End If
            If strWhere <> "" Then strWhere = " WHERE " & Left(strWhere, Len(strWhere) - 5)

            Dim strFrom As String = " FROM (LancamentoSenso LEFT JOIN ALDEOES ON LancamentoSenso.id_aldeao = ALDEOES.id_aldeao) " &
                                    "LEFT JOIN ALDEIA ON LancamentoSenso.id_aldeia = ALDEIA.ID"
            If chart Then
                Command.CommandText = "SELECT LancamentoSenso.periodo, Sum(LancamentoSenso.valor) AS valor" & strFrom & strWhere &
                                      " GROUP BY LancamentoSenso.periodo ORDER BY LancamentoSenso.periodo"
            Else
                Command.CommandText = "SELECT LancamentoSenso.*, ALDEIA.Nome AS NomeAldeia, ALDEOES.Nomealdeao, ALDEOES.conta, ALDEOES.familia" &
                                      strFrom & strWhere & " ORDER BY LancamentoSenso.ID"
            End If
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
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
            Desconectar()
        End Try
    End Function

    ''' <summary>
    ''' The dashboard's totals, one table each: ALDEOES (villagers registered), ALDEIAS (villages
    ''' registered) and PAGO (sum of every payment), each holding its value in the first cell.
    ''' </summary>
    Public Function ObterContagem() As DataSet
        Try
            Conectar()
            Command.Connection = connection
            Command.CommandType = CommandType.Text
            da = New OleDbDataAdapter(Command)
            ds = New DataSet
            Command.CommandText = "SELECT Count(*) AS Total FROM ALDEOES"
            da.Fill(ds, "ALDEOES")
            Command.CommandText = "SELECT Count(*) AS Total FROM ALDEIA"
            da.Fill(ds, "ALDEIAS")
            Command.CommandText = "SELECT Sum(valor) AS Total FROM LancamentoSenso"
            da.Fill(ds, "PAGO")
            Return ds
        Catch ex As Exception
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
            Desconectar()
        End Try
    End Function
End Class
