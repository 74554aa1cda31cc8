' Lists rows of ANEXOS newest first by DMov. The rows can be filtered by any mix of document,
' origin, path, movement date or date range, and attachment type, plus an optional fixed set of
' TipoAnexo values chosen through GrupoAnexo. Each non-blank argument fills one row of the WHERES
' array with a column test and its placeholder, and a loop then joins the filled rows with AND.
' The command, adapter and table live in fields and are disposed in Finally, which also
' disconnects.
Imports Key.Entidades
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterRelacaoAnexoDao
    Public Enum GrupoAnexo As Integer
        Todos
        Frete
        Financeiro
    End Enum
    Dim Dt As DataTable
    Dim _oledap As OleDbDataAdapter = Nothing
    Dim Command As New OleDbCommand
    Public Function ObterRelacaoAnexos(
        Optional ByVal Doc As String = "",
        Optional ByVal Origem As String = "",
        Optional ByVal caminho As String = "",
        Optional ByVal Dmov As Date? = Nothing,
        Optional ByVal TipoAnexo As String = "",
        Optional ByVal operador As String = " Like ",
        Optional ByVal dtFim As Date? = Nothing,
        Optional ByVal GrupoAnexo As ObterRelacaoAnexoDao.GrupoAnexo = ObterRelacaoAnexoDao.GrupoAnexo.Todos
        ) As DataTable
        Try
            Command = New OleDbCommand ' Definindo que a Conexão será em um Banco de Dados
            'Definindo que os Comandos SQL serão do Tipo Text
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            '------------------------------------------------------------
            'Fazendo mais de uma coluna da Grid para campor de pesquisa
            '------------------------------------------------------------
            Dim WHERES(5, 1)
            Dim Quant_Campos As Integer = 0
            Dim MARCA_WHERE As Object = ""
            Dim sSql As String = ""
            WHERES(0, 0) = "Doc Like"
            If Doc.Trim <> "" Then
                WHERES(0, 1) = "@Doc"
                ' OleDb ignores these "@" names and binds by position, so parameters must be added
                ' in the same order as their placeholders appear in WHERES.
                Command.Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Doc.Trim & "%"
            Else
                WHERES(0, 1) = ""
            End If
            ' operador is pasted into the SQL text as is. Only when it trims to "Like" is the
            ' value wrapped in %; otherwise Origem is compared exactly, so "=" yields "Origem
            ' =@Origem".
            WHERES(1, 0) = "Origem " & operador
            If Origem.Trim <> "" Then
                WHERES(1, 1) = "@Origem"
                If operador.Trim = "Like" Then
                    Command.Parameters.Add("@Origem", OleDbType.Char).Value = "%" & Origem.Trim & "%"
                Else
                    Command.Parameters.Add("@Origem", OleDbType.Char).Value = Origem.Trim & ""
                End If
            Else
                WHERES(1, 1) = ""
            End If

            WHERES(2, 0) = "caminho Like"
            If caminho.Trim <> "" Then
                WHERES(2, 1) = "@caminho"
                Command.Parameters.Add("@caminho", OleDbType.Char).Value = "%" & caminho.Trim & "%"
            Else
                WHERES(2, 1) = ""
            End If

            WHERES(3, 0) = "Dmov Like"
            If Dmov IsNot Nothing Then
                If IsDate(Dmov) Then
                    If Not IsDate(dtFim) Then
                        ' With no end date the match is on Dmov alone; formatting to minutes and
                        ' parsing back drops the seconds and milliseconds before binding.
                        Dim DT_MOV As Date = Date.ParseExact(Dmov.Value.ToString("yyyy-MM-dd HH:mm", Globalization.CultureInfo.InvariantCulture), "yyyy-MM-dd HH:mm", Globalization.CultureInfo.InvariantCulture)
                        WHERES(3, 1) = "@Dmov"
                        Command.Parameters.Add("@Dmov", OleDbType.Date).Value = DT_MOV
                    Else
                        Dim Dt1 As String = ""
                        Dim Dt2 As String = ""
                        Dim dti, Dtf As Date
                        If Dmov IsNot Nothing Then
                            dti = FormatDateTime(Dmov.Value, DateFormat.ShortDate)
                            Dtf = FormatDateTime(dtFim.Value, DateFormat.ShortDate)
                        End If

                        ' With an end date the range uses Access #MM/dd/yyyy# literals written
                        ' into the SQL instead of parameters, and the ShortDate formatting above
                        ' strips the time, so both ends are whole days.
                        Dt1 = "#" & dti.ToString("MM/dd/yyyy") & "#"
                        Dt2 = "#" & Dtf.ToString("MM/dd/yyyy") & "#"
                        WHERES(3, 0) = "Dmov Between "
                        WHERES(3, 1) = Dt1 & " and " & Dt2
                    End If
                Else
                    WHERES(3, 1) = ""
                End If

            Else
                WHERES(3, 1) = ""
            End If


            WHERES(4, 0) = "TipoAnexo Like"
            If TipoAnexo.Trim <> "" Then
                WHERES(4, 1) = "@TipoAnexo"
                Command.Parameters.Add("@TipoAnexo", OleDbType.Char).Value = "%" & TipoAnexo.Trim & "%"
            Else
                WHERES(4, 1) = ""
            End If

            Dim Ordenacao As String = ""
            Select Case GrupoAnexo
                Case Cadastro.DAL.ObterRelacaoAnexoDao.GrupoAnexo.Frete
                    Ordenacao = " AND (TipoAnexo ='COMPROVANTE PGTO' or TipoAnexo ='NOTA FISCAL' or TipoAnexo ='CONH.DE FRETE' or TipoAnexo ='GUIA IMPOSTO' or TipoAnexo ='GUIA COM COMPROVANTE')"
                Case Cadastro.DAL.ObterRelacaoAnexoDao.GrupoAnexo.Financeiro
                    Ordenacao = " AND (TipoAnexo ='COMPROVANTE PGTO'   or TipoAnexo ='GUIA IMPOSTO' or TipoAnexo ='GUIA COM COMPROVANTE')"

            End Select


            'once the search criteria including OR if any is built
            'now we should check if it has any value in it or not

            Dim i As Integer
            ' Row 5 of WHERES is never set and stays Nothing, which compares equal to "" and is
            ' skipped.
            For i = 0 To 5
                If WHERES(i, 1) <> "" Then
                    Quant_Campos = Quant_Campos + 1
                    MARCA_WHERE = MARCA_WHERE & WHERES(i, 0) & WHERES(i, 1) & " AND "
                End If
            Next

            If MARCA_WHERE.ToString <> "" Then
                MARCA_WHERE = "WHERE " & Left(MARCA_WHERE, Len(MARCA_WHERE) - 5)
            ElseIf Ordenacao <> "" Then
                ' Ordenacao holds an extra filter, not a sort, and begins with " AND ". With no
                ' other filter, Substring(5) drops that prefix so the filter can follow WHERE;
                ' Financeiro alone gives " WHERE (TipoAnexo ='COMPROVANTE PGTO' ...)".
                Ordenacao = " WHERE " & Ordenacao.Substring(5)
            End If
            sSql = "Select * From ANEXOS " & MARCA_WHERE & Ordenacao & " order by DMov DESC"
            Command.CommandText = sSql
            _oledap = New OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)
            Command.Dispose()
            Return Dt
        Catch ex As Exception
            ' Rethrows with only the message, so the caller loses the original exception type and
            ' stack trace.
            Throw New Exception(ex.Message)
        Finally
            If _oledap IsNot Nothing Then
                _oledap.Dispose()
                _oledap = Nothing
            End If
            If Not (Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()

        End Try
    End Function
End Class
