' Updates one FRETE row, chosen by ID, writing only the columns whose arguments carry a value.
' AlterarFretes pairs each column name with "?" in a two-column array, adds the OleDb parameter in
' the same order after trimming, truncating or converting it, and joins the filled pairs into the
' SET list. It runs in a ReadCommitted transaction on the connection from Conectar and either
' commits or rolls back and rethrows. It then disposes the transaction and command before
' Desconectar.
Imports System.Data.OleDb
Imports Key.Entidades
Imports System.Runtime.InteropServices.Marshal
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Windows.Forms

Public Class AlterarFretesDao
    Private _transacao As OleDbTransaction = Nothing

    Private Command As New OleDbCommand


    ''' <summary>
    ''' Defaults leave a column unchanged: blank text, a Nothing DEMIS, DCONV or FIM, or VALOR at
    ''' zero or below; an omitted id is 0. Returns True after commit, otherwise throws.
    ''' </summary>
    Public Function AlterarFretes(Optional ByVal id As Integer = Nothing, Optional ByVal CONH As String = "", Optional ByVal CTRANS As String = "", Optional ByVal ORIGEM2 As String = "", Optional ByVal NTRANS As String = "", Optional ByVal VALOR As Double = Nothing, Optional ByVal ENTRADA As String = "", Optional ByVal ORIGEM As String = "", Optional ByVal DEMIS As Date? = Nothing, Optional ByVal DCONV As Date? = Nothing, Optional ByVal FIM As Integer? = Nothing) As Boolean

        Dim strSql As String
        ' Rows 0 to 9 are the columns; row 10 is never assigned, stays Nothing and is skipped by
        ' the join loop.
        Dim aux(10, 1)
        Dim conta As Integer = 0
        Dim str_after_vars_values As Object = ""
        Dim str_after_vars_values2 As Object = ""
        Dim Validate As Boolean = False

        Dim L As Integer
        Dim Alterar As Boolean = False

        Try


            Conectar()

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


                aux(0, 0) = "CONH="

                If CONH.Trim = "" Then

                    aux(0, 1) = ""
                Else

                    aux(0, 1) = "?"

                    ' Text is trimmed, then cut with Left to a fixed width: 15 here and for
                    ' ORIGEM2 and ORIGEM, 60 for NTRANS, and 9 for ENTRADA. Longer input is
                    ' shortened without any error.
                    .Parameters.AddWithValue("?", Left(CONH.ToString.Trim, 15))
                End If

                aux(1, 0) = "CTRANS="

                If CTRANS.Trim = "" Then

                    aux(1, 1) = ""
                Else

                    aux(1, 1) = "?"

                    ' CTRANS is cut to 6 characters and stored as a number through Val: "12a3"
                    ' gives 12, and text without leading digits gives 0.
                    .Parameters.AddWithValue("?", Val(Left(CTRANS.ToString.Trim, 6)))
                End If

                aux(2, 0) = "ORIGEM2="

                If ORIGEM2.Trim = "" Then

                    aux(2, 1) = ""
                Else

                    aux(2, 1) = "?"

                    .Parameters.AddWithValue("?", Left(ORIGEM2.ToString.Trim, 15))
                End If

                aux(3, 0) = "DEMIS="

                If IsDate(DEMIS) Then

                    aux(3, 1) = "?"

                    .Parameters.AddWithValue("?", DEMIS)
                Else

                    aux(3, 1) = ""
                End If

                aux(4, 0) = "NTRANS="

                If NTRANS.Trim = "" Then

                    aux(4, 1) = ""
                Else

                    aux(4, 1) = "?"

                    .Parameters.AddWithValue("?", Left(NTRANS.ToString.Trim, 60))
                End If

                aux(5, 0) = "DCONV="

                If DCONV.HasValue = True Then

                    aux(5, 1) = "?"

                    .Parameters.AddWithValue("?", DCONV)
                Else

                    aux(5, 1) = ""
                End If

                aux(6, 0) = "ENTRADA="

                If ENTRADA.Trim = "" Then

                    aux(6, 1) = ""
                Else

                    aux(6, 1) = "?"

                    .Parameters.AddWithValue("?", Left(ENTRADA.ToString.Trim, 9))

                End If

                aux(7, 0) = "ORIGEM="

                If ORIGEM.Trim = "" Then

                    aux(7, 1) = ""
                Else

                    aux(7, 1) = "?"

                    .Parameters.AddWithValue("?", Left(ORIGEM.ToString.Trim, 15))
                End If

                aux(8, 0) = "FIM="

                If FIM.HasValue = True Then

                    aux(8, 1) = "?"

                    ' FIM 0 is a value and is written; only Nothing skips the column.
                    .Parameters.AddWithValue("?", FIM)
                Else

                    aux(8, 1) = ""
                End If

                aux(9, 0) = "VALOR="

                If VALOR > 0 Then

                    aux(9, 1) = "?"

                    .Parameters.AddWithValue("?", VALOR)
                Else

                    aux(9, 1) = ""
                End If



                ' Row order equals parameter order, which OleDb needs because "?" is bound by
                ' position.
                For conta = 0 To 10

                    If aux(conta, 1) <> "" Then

                        str_after_vars_values = str_after_vars_values & aux(conta, 0) & aux(conta, 1) & ","

                    End If

                Next

                ' Cuts the trailing comma. Example: CONH "C1" and VALOR 50 with id 7 give "UPDATE
                ' FRETE SET CONH=?,VALOR=? Where ID =7" with parameters "C1" and 50.
                L = CInt(str_after_vars_values.ToString.Length - 1)

                If Right(str_after_vars_values, 1) = "," Then

                    str_after_vars_values = Left(str_after_vars_values, L)
                End If

                ' id goes into the text instead of a parameter, so the positional list holds only
                ' the SET values.
                strSql = "UPDATE  FRETE SET " & str_after_vars_values & " Where ID =" & id

                .CommandText = strSql


                .Transaction = _transacao

                .ExecuteNonQuery()

                .Parameters.Clear()

            End With

            _transacao.Commit()


            Alterar = True

            Return Alterar


        Catch ex As Exception

            _transacao.Rollback()

            Throw New System.Exception(ex.Message)
        Finally

            If _transacao IsNot Nothing Then

                _transacao.Dispose()

                _transacao = Nothing

            End If

            ' Command exists only from construction and is set to Nothing here, so an instance
            ' runs AlterarFretes once.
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
