Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Updates APAGAR from the fields of _Apagar that are filled in, as AlterarAReceberDao does for
''' ARECEBER. A blank string, a number of 0 or less or a missing date leaves that column unchanged.
''' </summary>
Public Class AlterarAPagarDao
    Dim _transacao As OleDbTransaction = Nothing
    Public _Apagar As Apagar
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Returns True only after the commit. Any failure rolls back and is rethrown as a plain
    ''' Exception carrying only the message.
    ''' </summary>
    Public Function AlterarAPagar() As Boolean
        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                ' Each row holds a "Column=" prefix and either "?" or "". OleDb binds "?" by
                ' position, so the parameters are added in the same order as the rows.
                Dim parm(25, 1) As Object
                Dim strCampos As Object = ""

                parm(0, 0) = "Origem1=" : If _Apagar.Origem1.Trim <> "" Then parm(0, 1) = "?" : .Parameters.AddWithValue("?", Left(_Apagar.Origem1.Trim, 100)) Else parm(0, 1) = ""
                parm(1, 0) = "Origem2=" : If _Apagar.Origem2.Trim <> "" Then parm(1, 1) = "?" : .Parameters.AddWithValue("?", Left(_Apagar.Origem2.Trim, 100)) Else parm(1, 1) = ""
                parm(2, 0) = "JuroM=" : If _Apagar.JuroM > 0 Then parm(2, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.JuroM) Else parm(2, 1) = ""
                parm(3, 0) = "CCliFor=" : If _Apagar.CCliFor > 0 Then parm(3, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.CCliFor) Else parm(3, 1) = ""
                parm(4, 0) = "NCliFor=" : If _Apagar.NCliFor.Trim <> "" Then parm(4, 1) = "?" : .Parameters.AddWithValue("?", Left(_Apagar.NCliFor.Trim, 50)) Else parm(4, 1) = ""
                parm(5, 0) = "Forma=" : If Val(_Apagar.Forma) > 0 Then parm(5, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.Forma) Else parm(5, 1) = ""
                parm(6, 0) = "CConta=" : If _Apagar.CConta > 0 Then parm(6, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.CConta) Else parm(6, 1) = ""
                parm(7, 0) = "CMoeda=" : If _Apagar.CMoeda > 0 Then parm(7, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.CMoeda) Else parm(7, 1) = ""
                parm(8, 0) = "Bco=" : If _Apagar.Bco.Trim <> "" Then parm(8, 1) = "?" : .Parameters.AddWithValue("?", Left(_Apagar.Bco.Trim, 10)) Else parm(8, 1) = ""
                parm(9, 0) = "TDoc=" : If _Apagar.TDoc.Trim <> "" Then parm(9, 1) = "?" : .Parameters.AddWithValue("?", Left(_Apagar.TDoc.Trim, 10)) Else parm(9, 1) = ""
                parm(10, 0) = "Doc=" : If _Apagar.Doc.Trim <> "" Then parm(10, 1) = "?" : .Parameters.AddWithValue("?", Left(_Apagar.Doc.Trim, 100)) Else parm(10, 1) = ""
                parm(11, 0) = "DMov=" : If IsDate(_Apagar.DMov) Then parm(11, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.DMov) Else parm(11, 1) = ""
                parm(12, 0) = "DEmis=" : If IsDate(_Apagar.DEmis) Then parm(12, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.DEmis) Else parm(12, 1) = ""
                parm(13, 0) = "DVenc=" : If IsDate(_Apagar.DVenc) Then parm(13, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.DVenc) Else parm(13, 1) = ""
                parm(14, 0) = "DDesc=" : If IsDate(_Apagar.DDesc) Then parm(14, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.DDesc) Else parm(14, 1) = ""
                parm(15, 0) = "Valor=" : If _Apagar.Valor > 0 Then parm(15, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.Valor) Else parm(15, 1) = ""
                parm(16, 0) = "Saldo=" : If _Apagar.Saldo > 0 Then parm(16, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.Saldo) Else parm(16, 1) = ""
                parm(17, 0) = "Obs1=" : If _Apagar.Obs1.Trim <> "" Then parm(17, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.Obs1.Trim) Else parm(17, 1) = ""
                parm(18, 0) = "CVend=" : If _Apagar.CVend > 0 Then parm(18, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.CVend) Else parm(18, 1) = ""
                parm(19, 0) = "CCusto=" : If _Apagar.CCusto > 0 Then parm(19, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.CCusto) Else parm(19, 1) = ""
                parm(20, 0) = "COutro=" : If _Apagar.COutro > 0 Then parm(20, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.COutro) Else parm(20, 1) = ""
                ' DESC is an SQL keyword, so the column name needs its brackets.
                parm(21, 0) = "[DEsc]=" : If _Apagar.Desc > 0 Then parm(21, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.Desc) Else parm(21, 1) = ""
                parm(22, 0) = "iDesc=" : If _Apagar.iDesc > 0 Then parm(22, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.iDesc) Else parm(22, 1) = ""
                parm(23, 0) = "Juro=" : If _Apagar.Juro > 0 Then parm(23, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.Juro) Else parm(23, 1) = ""
                parm(24, 0) = "Multa=" : If _Apagar.Multa > 0 Then parm(24, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.Multa) Else parm(24, 1) = ""
                ' Desab is always written, so the SET list is never empty.
                parm(25, 0) = "Desab=" : parm(25, 1) = "?" : .Parameters.AddWithValue("?", _Apagar.Desab)

                For i As Integer = 0 To 25
                    If parm(i, 1) <> "" Then strCampos = strCampos & parm(i, 0) & parm(i, 1) & ","
                Next
                If Right(strCampos, 1) = "," Then strCampos = Left(strCampos, strCampos.ToString.Length - 1)

                ' The WHERE parameters come after all SET parameters. A positive ID targets that
                ' row; otherwise rows are matched by Doc, narrowed by CCliFor when it is positive.
                Dim StrSQL As String
                If Val(_Apagar.ID) > 0 Then
                    StrSQL = "UPDATE APAGAR SET " & strCampos & " Where ID=?"
                    .Parameters.AddWithValue("?", _Apagar.ID)
                ElseIf Val(_Apagar.CCliFor) > 0 Then
                    StrSQL = "UPDATE APAGAR SET " & strCampos & " Where DOC=? and APAGAR.CCLifor = ?"
                    .Parameters.AddWithValue("?", _Apagar.Doc)
                    .Parameters.AddWithValue("?", _Apagar.CCliFor)
                Else
                    StrSQL = "UPDATE APAGAR SET " & strCampos & " Where DOC=?"
                    .Parameters.AddWithValue("?", _Apagar.Doc)
                End If
                .CommandText = StrSQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            _transacao.Commit()
            Return True

        Catch ex As Exception
            If _transacao IsNot Nothing Then _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' Command is disposed here, so one instance serves a single call.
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
