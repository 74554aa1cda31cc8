' Updates one Manutencao_Meu_Veic record, found by its ID, with only the fields the caller
' supplied. Each optional argument is tested against its own "not set" rule. When an argument
' passes, a column fragment and an OleDb parameter are added together. The filled fragments are
' then joined into the SET list. The update runs in a ReadCommitted transaction on the shared
' Conexao connection, and the command and transaction fields are released in Finally before the
' connection closes.
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class AlterarMovimento_ControleFrotaDao

    Private _transacao As OleDbTransaction = Nothing

    Private Command As OleDbCommand = New OleDbCommand()

    ''' <summary>
    ''' An argument counts as unset if it is an empty or blank string, a number of zero or less, a
    ''' DMov left at its default, or a DGarantia with no value. Unset arguments keep the stored
    ''' value, so this method cannot write a zero or clear a date. Returns True after the commit;
    ''' failures are rethrown as a plain Exception with only the message.
    ''' </summary>
    Public Function AlterarMovimento_ControleFrota(ByVal id As Integer, ByVal CVeic As Integer, Optional ByVal DMov As Date = Nothing, Optional ByVal Doc As String = "", Optional ByVal Tipo As String = "", Optional ByVal KM_U As Double = 0, Optional ByVal KM_R As Double = 0, Optional ByVal HR_U As String = "", Optional ByVal HR_R As String = "", Optional ByVal Produto_Servico As String = "", Optional ByVal UN As String = "", Optional ByVal VUN As Double = 0, Optional ByVal VTot As Double = 0, Optional ByVal DGarantia As Date? = Nothing, Optional ByVal CFunc As Integer = 0, Optional ByVal Quant As Double = 0) As Boolean

        Dim OKEx As Boolean = False

        Try

            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = Conexao.connection
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim strSql As String = ""


                ' Rows 0 to 14 map to columns. Row 15 is never filled, stays Nothing, and is
                ' skipped because VB compares Nothing as equal to an empty string.
                Dim cSql(15, 1) As Object


                Dim foloup As Integer = 0
                Dim sqlVerifica As Object = ""
                Dim sqlinsert As Object = ""
                cSql(0, 0) = "CVeic="
                If CVeic > 0 Then

                    cSql(0, 1) = "?"
                    .Parameters.AddWithValue("?", CVeic)

                Else
                    cSql(0, 1) = ""

                End If
                cSql(1, 0) = "DMov="
                ' An omitted Date argument arrives as Date.MinValue, and IsDate is true for any
                ' Date value. So the MinValue comparison is what decides whether DMov is written.
                If IsDate(DMov) AndAlso DMov <> Date.MinValue Then

                    cSql(1, 1) = "?"
                    .Parameters.AddWithValue("?", DMov)

                Else
                    cSql(1, 1) = ""

                End If
                cSql(2, 0) = "Doc="
                If Doc.Trim <> "" Then

                    cSql(2, 1) = "?"
                    ' The value is trimmed and cut to 20 characters, so a 25-character document
                    ' number keeps its first 20.
                    .Parameters.AddWithValue("?", Left(Doc.ToString.Trim, 20))

                Else
                    cSql(2, 1) = ""

                End If
                cSql(3, 0) = "Tipo="
                If Tipo.Trim <> "" Then

                    cSql(3, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Tipo.ToString.Trim, 20))

                Else
                    cSql(3, 1) = ""

                End If
                cSql(4, 0) = "Produto_Servico="
                If Produto_Servico.Trim <> "" Then

                    cSql(4, 1) = "?"
                    ' This value is only trimmed and has no length cap, unlike the other text
                    ' fields.
                    .Parameters.AddWithValue("?", Produto_Servico.ToString.Trim)

                Else
                    cSql(4, 1) = ""

                End If
                cSql(5, 0) = "UN="
                If UN.Trim <> "" Then

                    cSql(5, 1) = "?"
                    .Parameters.AddWithValue("?", Left(UN.ToString.Trim, 5))

                Else
                    cSql(5, 1) = ""

                End If
                cSql(6, 0) = "HR_U="
                If HR_U.Trim <> "" Then

                    cSql(6, 1) = "?"
                    .Parameters.AddWithValue("?", Left(HR_U.ToString.Trim, 20))

                Else
                    cSql(6, 1) = ""

                End If
                cSql(7, 0) = "HR_R="
                If HR_R.Trim <> "" Then

                    cSql(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(HR_R.ToString.Trim, 20))

                Else
                    cSql(7, 1) = ""

                End If
                cSql(8, 0) = "KM_U="
                If KM_U > 0 Then

                    cSql(8, 1) = "?"
                    .Parameters.AddWithValue("?", KM_U)

                Else
                    cSql(8, 1) = ""

                End If
                cSql(9, 0) = "KM_R="
                If KM_R > 0 Then

                    cSql(9, 1) = "?"
                    .Parameters.AddWithValue("?", KM_R)

                Else
                    cSql(9, 1) = ""

                End If
                cSql(10, 0) = "VUN="
                If VUN > 0 Then

                    cSql(10, 1) = "?"
                    .Parameters.AddWithValue("?", VUN)

                Else
                    cSql(10, 1) = ""

                End If
                cSql(11, 0) = "VTot="
                If VTot > 0 Then

                    cSql(11, 1) = "?"
                    .Parameters.AddWithValue("?", VTot)

                Else
                    cSql(11, 1) = ""

                End If
                cSql(12, 0) = "DGarantia="
                ' Only a guarantee date that was actually passed gets bound; a nullable argument
                ' left as Nothing keeps the stored date.
                If DGarantia.HasValue Then

                    cSql(12, 1) = "?"
                    .Parameters.AddWithValue("?", DGarantia)

                Else
                    cSql(12, 1) = ""

                End If
                cSql(13, 0) = "CFunc="
                If CFunc > 0 Then

                    cSql(13, 1) = "?"
                    .Parameters.AddWithValue("?", CFunc)

                Else
                    cSql(13, 1) = ""

                End If
                cSql(14, 0) = "Quant="
                If Quant > 0 Then

                    cSql(14, 1) = "?"
                    .Parameters.AddWithValue("?", Quant)

                Else
                    cSql(14, 1) = ""

                End If
                ' Walking the rows in index order keeps the SET fragments in the same order as the
                ' parameters, which OleDb binds by position. For example, with only Doc and KM_U
                ' set, the list becomes "Doc=?,KM_U=?", bound to those two values in that order.
                For foloup = 0 To 15

                    If cSql(foloup, 1) <> "" Then

                        sqlVerifica = sqlVerifica & cSql(foloup, 0) & cSql(foloup, 1) & ","

                    End If

                Next
                Dim sqlAte As Integer = sqlVerifica.ToString.Length - 1
                If Right(sqlVerifica, 1) = "," Then
                    ' This removes the final comma left by the loop.
                    sqlVerifica = Left(sqlVerifica, sqlAte)
                End If
                ' id is an Integer and is appended as digits, so the SET parameters are the only
                ' bound values.
                strSql = "UPDATE Manutencao_Meu_Veic SET " & sqlVerifica & " Where ID=" & id
                .CommandText = strSql
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()
            OKEx = True

            Return OKEx
        Catch ex As Exception
            _transacao.Rollback()

            Throw New Exception(ex.Message)


        Finally
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()

            Conexao.Desconectar()

        End Try

    End Function


End Class
