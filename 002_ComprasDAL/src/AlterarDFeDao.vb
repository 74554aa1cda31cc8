' Updates DFe rows matched by chave_acesso, writing only the columns whose arguments carry a
' value. AlterarDFe pairs each column name with a "?" placeholder in a two-column array, adds the
' matching OleDb parameter in the same order, then joins the filled pairs into the SET list. The
' work runs in a ReadCommitted transaction on the connection prepared by Conectar. Success
' commits, failure rolls back and rethrows, and Finally disposes the transaction and command and
' calls Desconectar.
Imports System.Data.OleDb
Imports Key.Entidades
Imports System.Runtime.InteropServices.Marshal
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Windows.Forms

Public Class AlterarDFeDao
    Private _transacao As OleDbTransaction = Nothing

    ''' <summary>
    ''' Created once with the instance and set to Nothing in Finally, so each instance can run
    ''' AlterarDFe only once.
    ''' </summary>
    Private Command As New OleDbCommand


    ''' <summary>
    ''' A column is left untouched when its argument is at its default: blank or whitespace-only
    ''' text, a Nothing DMov or flag, or Valor or cSitNFe at zero or below. Returns True after
    ''' commit; failures surface only as exceptions.
    ''' </summary>
    Public Function AlterarDFe(Optional nsu_usado As String = "", Optional chave_acesso As String = "", Optional XMlPath As String = "", Optional DMov As Date? = Nothing, Optional ModeloDocumento As String = "", Optional TipoDocumento As String = "", Optional xmlString As String = "", Optional nuvem As Boolean? = Nothing, Optional download As Boolean? = Nothing, Optional ciencia As Boolean? = Nothing, Optional confirma_operacao As Boolean? = Nothing, Optional desconhecimento As Boolean? = Nothing, Optional operacao_nao_realisada As Boolean? = Nothing, Optional minhasnotas As Boolean? = Nothing, Optional nNF As String = "", Optional Serie As String = "", Optional Modelo As String = "", Optional IE As String = "", Optional CNPJ As String = "", Optional Valor As Double? = 0, Optional EMITENTE As String = "", Optional cSitNFe As Integer? = 0) As Boolean

        Dim strSql As String
        ' Row i holds a prefix such as "nsu_usado=" in column 0 and "?" or "" in column 1; rows 0
        ' to 21 are the columns, and row 22 is never assigned.
        Dim aux(22, 1)
        Dim conta = 0
        Dim str_after_vars_values As Object = ""
        Dim str_after_vars_values2 As Object = ""
        Dim Validate As Boolean = False

        Dim L As Integer
        Dim Alterar As Boolean = False

        Try

            Conectar()

            ' BeginTransaction needs connection open, so Conectar must come first; _transacao is
            ' kept in a field so Catch and Finally can reach it.
            _transacao = connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

            Command.Connection = connection

            With Command
                .Connection = connection

                .CommandType = CommandType.Text

                '####################################################################################################
                '! ATENCAO !
                'Sempre de nomear os campos da tabela nas colunas aux(y,0) sem espaços depois do igual.
                'Alterar somente "aux(y,1)" que eh onde somente eh montado para fazer as alteraçoes e nao possui nome da tabela.
                'NUNCA altere os valores em aux(y,0).
                '####################################################################################################


                aux(0, 0) = "nsu_usado="

                ' The same rule holds for every text column below: the trimmed value decides, so "
                ' " counts as empty, and the trimmed value is what gets stored. A parameter is
                ' added only when "?" is set, which keeps parameters and placeholders equal in
                ' number.
                If nsu_usado.Trim = "" Then

                    aux(0, 1) = ""
                Else

                    aux(0, 1) = "?"

                    .Parameters.AddWithValue("?", nsu_usado.ToString.Trim)
                End If

                aux(1, 0) = "chave_acesso="

                If chave_acesso.Trim = "" Then

                    aux(1, 1) = ""
                Else

                    aux(1, 1) = "?"

                    .Parameters.AddWithValue("?", chave_acesso.ToString.Trim)
                End If

                aux(2, 0) = "XMlPath="

                If XMlPath.Trim = "" Then

                    aux(2, 1) = ""
                Else

                    aux(2, 1) = "?"

                    .Parameters.AddWithValue("?", XMlPath.ToString.Trim)
                End If

                aux(3, 0) = "DMov="

                ' IsDate is False for a Nothing DMov, so a missing date leaves the column
                ' unchanged.
                If IsDate(DMov) Then

                    aux(3, 1) = "?"

                    .Parameters.AddWithValue("?", DMov)
                Else

                    aux(3, 1) = ""
                End If

                aux(4, 0) = "ModeloDocumento="

                If ModeloDocumento.Trim = "" Then

                    aux(4, 1) = ""
                Else

                    aux(4, 1) = "?"

                    .Parameters.AddWithValue("?", ModeloDocumento.ToString.Trim)
                End If

                aux(5, 0) = "TipoDocumento="

                If TipoDocumento.Trim = "" Then

                    aux(5, 1) = ""
                Else

                    aux(5, 1) = "?"

                    .Parameters.AddWithValue("?", TipoDocumento.ToString.Trim)
                End If

                aux(6, 0) = "xmlString="

                If xmlString.Trim = "" Then

                    aux(6, 1) = ""
                Else

                    aux(6, 1) = "?"

                    .Parameters.AddWithValue("?", xmlString.ToString.Trim)
                End If

                ' For the nullable flags the prefix is only set when a value exists; False is
                ' stored just like True, and only Nothing skips the column.
                If nuvem.HasValue = True Then

                    aux(7, 0) = "nuvem="

                    aux(7, 1) = "?"

                    .Parameters.AddWithValue("?", nuvem)

                End If


                If download.HasValue = True Then

                    aux(8, 0) = "download="

                    aux(8, 1) = "?"

                    .Parameters.AddWithValue("?", download)

                End If

                If ciencia.HasValue = True Then

                    aux(9, 0) = "ciencia="

                    aux(9, 1) = "?"

                    .Parameters.AddWithValue("?", ciencia)

                End If

                If confirma_operacao.HasValue = True Then

                    aux(10, 0) = "confirma_operacao="

                    aux(10, 1) = "?"

                    .Parameters.AddWithValue("?", confirma_operacao)

                End If

                If desconhecimento.HasValue = True Then

                    aux(11, 0) = "desconhecimento="

                    aux(11, 1) = "?"

                    .Parameters.AddWithValue("?", desconhecimento)


                End If

                If operacao_nao_realisada.HasValue = True Then

                    aux(12, 0) = "operacao_nao_realisada="

                    aux(12, 1) = "?"

                    .Parameters.AddWithValue("?", operacao_nao_realisada)

                End If

                If minhasnotas.HasValue = True Then

                    aux(13, 0) = "minhasnotas="

                    aux(13, 1) = "?"

                    .Parameters.AddWithValue("?", minhasnotas)

                End If

                aux(14, 0) = "nNF="

                If nNF.Trim = "" Then

                    aux(14, 1) = ""
                Else

                    aux(14, 1) = "?"

                    .Parameters.AddWithValue("?", nNF.ToString.Trim)
                End If

                aux(15, 0) = "Serie="

                If Serie.Trim = "" Then

                    aux(15, 1) = ""
                Else

                    aux(15, 1) = "?"

                    .Parameters.AddWithValue("?", Serie.ToString.Trim)
                End If

                aux(16, 0) = "Modelo="

                If Modelo.Trim = "" Then

                    aux(16, 1) = ""
                Else

                    aux(16, 1) = "?"

                    .Parameters.AddWithValue("?", Modelo.ToString.Trim)
                End If

                aux(17, 0) = "IE="

                If IE.Trim = "" Then

                    aux(17, 1) = ""
                Else

                    aux(17, 1) = "?"

                    .Parameters.AddWithValue("?", IE.ToString.Trim)
                End If

                aux(18, 0) = "CNPJ="

                If CNPJ.Trim = "" Then

                    aux(18, 1) = ""
                Else

                    aux(18, 1) = "?"

                    .Parameters.AddWithValue("?", CNPJ.ToString.Trim)
                End If

                aux(19, 0) = "EMITENTE="

                If EMITENTE.Trim = "" Then

                    aux(19, 1) = ""
                Else

                    aux(19, 1) = "?"

                    .Parameters.AddWithValue("?", EMITENTE.ToString.Trim)
                End If

                aux(20, 0) = "Valor="

                ' Zero and negative amounts count as not given, so this method cannot set Valor to
                ' 0.
                If (Val(Valor)) > 0 Then

                    aux(20, 1) = "?"

                    .Parameters.AddWithValue("?", Valor)
                Else

                    aux(20, 1) = ""
                End If

                aux(21, 0) = "cSitNFe="

                ' The same holds for cSitNFe: a status of 0 is never written.
                If (Val(cSitNFe)) > 0 Then

                    aux(21, 1) = "?"

                    .Parameters.AddWithValue("?", cSitNFe)
                Else

                    aux(21, 1) = ""
                End If



                ' Walks rows in index order, the same order in which the parameters were added;
                ' OleDb binds "?" by position, so this keeps each value on its column. Rows left
                ' as Nothing compare equal to "" under late binding and are skipped.
                For conta = 0 To 22

                    If aux(conta, 1) <> "" Then

                        str_after_vars_values = str_after_vars_values & aux(conta, 0) & aux(conta, 1) & ","

                    End If

                Next

                ' L is the length minus one, used to cut the trailing comma. Example: nsu_usado
                ' "12" and chave_acesso "K1" build "nsu_usado=?,chave_acesso=?," which becomes
                ' "nsu_usado=?,chave_acesso=?".
                L = CInt(str_after_vars_values.ToString.Length - 1)

                If Right(str_after_vars_values, 1) = "," Then

                    str_after_vars_values = Left(str_after_vars_values, L)
                End If

                ' With that example the SQL is "UPDATE  DFe SET nsu_usado=?,chave_acesso=? Where
                ' chave_acesso LIKE ?" and the parameters are "12", "K1", "K1".
                strSql = "UPDATE  DFe SET " & str_after_vars_values & " Where chave_acesso LIKE ?"

                ' Added last to bind the final "?"; it is added even when chave_acesso was blank
                ' and therefore not part of the SET list.
                .Parameters.AddWithValue("?", chave_acesso.Trim)

                .CommandText = strSql


                ' OleDb will not execute a command on a connection with a pending transaction
                ' unless the command is enlisted in that transaction.
                .Transaction = _transacao

                .ExecuteNonQuery()

                .Parameters.Clear()

            End With

            _transacao.Commit()


            Alterar = True

            Return Alterar


        Catch ex As Exception

            ' Only the message is passed on; callers lose the original exception type and stack
            ' trace.
            _transacao.Rollback()

            Throw New System.Exception(ex.Message)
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


    End Function

End Class
