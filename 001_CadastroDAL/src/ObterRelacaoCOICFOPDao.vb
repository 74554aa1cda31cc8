' Reads the COICFOP table, left-joined to CFOPX so each row also carries the NCFOP of its CCFOPDE
' code, and sorts the result by CST. The method fills a slot table with column/placeholder pairs
' and adds each OleDb parameter alongside its slot. The filled slots are then joined into a WHERE
' clause. The shared connection is opened first and closed in Finally.
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL
Imports System.Data.OleDb

Public Class ObterRelacaoCOICFOPDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    ''' <summary>
    ''' Empty strings and a CCoi of zero or less mean no filter on that column, so calling with all
    ''' defaults returns every row.
    ''' </summary>
    Public Function ObterRelacaoCOICFOP(Optional CST As String = "", Optional CCoi As Integer = 0 _
                                        , Optional CCFOPDE As String = "", Optional CCFOPFE As String = "") As DataTable

        Try
            Dim sql As String = ""
            Dim c = Command
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            c.CommandType = CommandType.Text
            ' Column 0 of each row holds the column and operator, and column 1 holds the
            ' placeholder or an empty string. OleDb binds parameters by position, so parameters
            ' are added in the same order as their slots appear in the WHERE text.
            Dim WHERECOMANDO(4, 1) As Object
            Dim CONTAWHERE = 0
            Dim WHERECOMANDOLIGADO As Object = ""
            WHERECOMANDO(0, 0) = "CST Like"
            If CST.Trim <> "" Then
                WHERECOMANDO(0, 1) = "@CST"
                ' Text filters are substring matches, because the trimmed value is wrapped in %
                ' wildcards.
                c.Parameters.Add("@CST", OleDbType.Char).Value = "%" & CST.Trim & "%"
            Else
                WHERECOMANDO(0, 1) = ""
            End If

            WHERECOMANDO(1, 0) = "CCoi ="
            If Val(CCoi) > 0 Then
                WHERECOMANDO(1, 1) = "@CCoi"
                c.Parameters.Add("@CCoi", OleDbType.Integer).Value = (CCoi)
            Else
                WHERECOMANDO(1, 1) = ""
            End If

            WHERECOMANDO(2, 0) = "CCFOPDE Like"
            If CCFOPDE.Trim <> "" Then
                WHERECOMANDO(2, 1) = "@CCFOPDE"
                c.Parameters.Add("@CCFOPDE", OleDbType.Char).Value = "%" & CCFOPDE.Trim & "%"
            Else
                WHERECOMANDO(2, 1) = ""
            End If

            WHERECOMANDO(3, 0) = "CCFOPFE Like"
            If CCFOPFE.Trim <> "" Then
                WHERECOMANDO(3, 1) = "@CCFOPFE"
                c.Parameters.Add("@CCFOPFE", OleDbType.Char).Value = "%" & CCFOPFE.Trim & "%"
            Else
                WHERECOMANDO(3, 1) = ""
            End If


            'AND RESTO DO WHERE
            For i = 0 To 4
                ' Row 4 is never assigned, and under late binding its Nothing compares equal to an
                ' empty string, so it is skipped.
                If WHERECOMANDO(i, 1) <> "" Then
                    CONTAWHERE = CONTAWHERE + 1
                    WHERECOMANDOLIGADO = WHERECOMANDOLIGADO & WHERECOMANDO(i, 0) & WHERECOMANDO(i, 1) & " AND "
                End If
            Next

            ' Dropping the last five characters removes the trailing " AND ". For example, "CST
            ' Like@CST AND CCoi =@CCoi AND " becomes "CST Like@CST AND CCoi =@CCoi".
            If WHERECOMANDOLIGADO.ToString <> "" Then WHERECOMANDOLIGADO = "WHERE " & Left(WHERECOMANDOLIGADO, Len(WHERECOMANDOLIGADO) - 5)
            sql = "SELECT COICFOP.*,CFOPX.NCFOP FROM COICFOP LEFT JOIN CFOPX ON COICFOP.CCFOPDE = CFOPX.CCFOP " & WHERECOMANDOLIGADO & "  ORDER BY COICFOP.CST  "
            c.CommandText = sql
            c = Nothing
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' Callers receive a plain Exception that carries only the original message.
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
            Conexao.Desconectar()

        End Try
    End Function

End Class
