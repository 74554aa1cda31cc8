' Builds and runs one filtered query over CX_CAIXA and returns the matching rows in a DataTable.
' Each optional argument that carries a value fills one row of a two-column condition array, with
' the column and operator in one column and a placeholder or literal in the other. Where a
' placeholder is used, one OLE DB parameter is added at the same point in the code. Empty strings,
' zero or negative numbers and unset nullables leave their row blank, so it is skipped. The
' non-blank rows are joined with And into a WHERE clause and appended to one of four SELECT
' statements, chosen by the cheque, bank and TUDOMESMO arguments.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL
Public Class ObterRelacaoCX_CaixaDao

    ''' <summary>
    ''' Receives the result of the query; a new table is created on every call.
    ''' </summary>
    Private Dt As DataTable
    ''' <summary>
    ''' Created once per instance, then disposed and set to Nothing in the Finally block, so one
    ''' instance runs one query.
    ''' </summary>
    Private Command As New OleDbCommand
    ''' <summary>
    ''' Fills Dt from Command; it is disposed and cleared in Finally.
    ''' </summary>
    Private da As OleDbDataAdapter = Nothing
    ''' <summary>
    ''' PESQUISA CX_CAIXA
    ''' </summary>
    Public Function ObterRelacaoCX_Caixa(Optional ByVal origem1 As String = "",
                                         Optional ByVal Doc As String = "",
                                         Optional ByVal dtInicio? As DateTime = Nothing, Optional ByVal dtFim? As DateTime = Nothing,
                                         Optional ByVal CConta As Integer = 0, Optional ByVal NConta As String = "", Optional ByVal Natu As String = "", Optional Valor As Double = 0,
                                         Optional ByVal CClifor As Integer = 0, Optional ByVal NClifor As String = "",
                                         Optional ByVal OBS As String = "", Optional ByVal ID As Integer = 0, Optional ByVal Status As String = "", Optional CCx As Integer = Nothing, Optional CDestino As Integer = Nothing,
                                         Optional ByVal Forma As String = "", Optional ByVal CUsuario As Integer = Nothing,
                                         Optional ByVal diferenteAbertura As Boolean = Nothing,
                                         Optional ByVal diferenteEncerramento As Boolean = Nothing,
                                         Optional ByVal _Tipo As String = "",
                                         Optional ByVal _CaixaAberto As Boolean? = Nothing,
                                         Optional TUDOMESMO As Boolean = Nothing,
                                         Optional _Banco As VariantType? = Nothing,
                                         Optional _cheque As Boolean? = Nothing,
                                         Optional porOnde As String = "DEmis",
                                         Optional _VENDA As String = "",
                                        Optional _hmovas As String = "",
                                        Optional apenasaCONCILIAR As Boolean? = Nothing,
                                         Optional refinar As Boolean = True) As DataTable
        Try

            Dim xSQL As String = ""
            ' Alias of Me.Command, so every parameter added through it lands on the command the
            ' adapter later runs.
            Dim xrecordCOMMAND As OleDbCommand = Me.Command
            ' Conectar has to run before Conexao.connection is read on the next line.
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            xrecordCOMMAND.CommandType = CommandType.Text
            ' Rows 0 to 23 each hold one condition: column 0 holds the column and operator, and
            ' column 1 holds a placeholder, a literal, or "" meaning skip. Row 23 is never
            ' assigned, and rows left as Nothing compare equal to "" in the loop below, so they
            ' are skipped as well.
            Dim MAtrix(23, 1)
            Dim SobraZero As Int32 = 0
            Dim xFiltro As Object = ""
            ' With refinar the origem1 filter is a substring match, so "AB" becomes the pattern
            ' %AB%; without it the trimmed text must equal the column exactly.
            If refinar = True Then
                MAtrix(0, 0) = "CX_CAIXA.origem1 Like "
            Else

                MAtrix(0, 0) = "CX_CAIXA.origem1 = "
            End If

            If origem1.Trim <> "" Then
                MAtrix(0, 1) = "@origem1"

                If refinar = True Then
                    xrecordCOMMAND.Parameters.Add("@origem1", OleDbType.Char).Value = "%" & origem1.Trim & "%"
                Else
                    xrecordCOMMAND.Parameters.Add("@origem1", OleDbType.Char).Value = origem1.Trim
                End If
            Else
                MAtrix(0, 1) = ""
            End If


            ' OLE DB binds these placeholders by position, not by name, so each Parameters.Add
            ' must happen in the same order as its row appears in the WHERE clause; an out-of-step
            ' row shifts every later value.
            MAtrix(1, 0) = "CX_CAIXA.CClifor= "
            ' A zero or negative code means no filter.
            If Val(CClifor) > 0 Then
                MAtrix(1, 1) = "@CClifor"
                xrecordCOMMAND.Parameters.Add("@CClifor", OleDb.OleDbType.Integer).Value = CClifor
            Else
                MAtrix(1, 1) = ""
            End If
            MAtrix(2, 0) = "CX_CAIXA.Doc  Like "
            If Doc.Trim <> "" Then
                MAtrix(2, 1) = "@Doc"
                xrecordCOMMAND.Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Doc.Trim & "%"
            Else
                MAtrix(2, 1) = ""
            End If

            MAtrix(3, 0) = "CX_CONTA.NConta Like "
            If NConta.Trim <> "" Then
                MAtrix(3, 1) = "@NConta"
                xrecordCOMMAND.Parameters.Add("@NConta", OleDbType.Char).Value = "%" & NConta.Trim & "%"
            Else
                MAtrix(3, 1) = ""
            End If

            MAtrix(4, 0) = "CX_CAIXA.CConta= "
            If Val(CConta) > 0 Then
                MAtrix(4, 1) = "@CConta"
                xrecordCOMMAND.Parameters.Add("@CConta", OleDbType.Integer).Value = CConta
            Else
                MAtrix(4, 1) = ""
            End If

            MAtrix(5, 0) = "CX_CAIXA.Natu Like "
            If Natu.Trim <> "" Then
                MAtrix(5, 1) = "@Natu"
                xrecordCOMMAND.Parameters.Add("@Natu", OleDbType.Char).Value = "%" & Natu.Trim & "%"
            Else
                MAtrix(5, 1) = ""
            End If
            MAtrix(6, 0) = "CX_CAIXA.Valor= "
            ' Zero is the no-filter marker here, so a movement worth exactly zero cannot be
            ' searched for.
            If Val(Valor) > 0 Then
                MAtrix(6, 1) = "@Valor"
                xrecordCOMMAND.Parameters.Add("@Valor", OleDbType.Double).Value = Valor
            Else
                MAtrix(6, 1) = ""
            End If

            ' The range needs both ends; if either is missing the date condition is dropped
            ' entirely.
            If dtInicio.HasValue = True AndAlso dtFim.HasValue = True Then
                ' porOnde is spliced into the SQL as a column name, so only a single word of
                ' letters, digits or underscores is accepted; anything else falls back to DEmis.
                If porOnde IsNot Nothing AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(porOnde, "^\w+$") Then
                    porOnde = "DEmis"
                End If
                MAtrix(7, 0) = "CX_CAIXA." & porOnde & " Between "
                'pega a data inicial ou da requisição ... 
                Dim DtInicialString = "" : Dim dtInicioDate As DateTime = CDate(FormatDateTime(dtInicio,
                                                           DateFormat.ShortDate))
                ' Formatting to a short date and parsing it back drops the time of day, so each
                ' bound sits at midnight.
                Dim DtFinalString As String = "" : Dim DtFimDate As DateTime = CDate(FormatDateTime(dtFim,
                                                           DateFormat.ShortDate))
                ' Dates go in as Access-style literals, month first, between # signs, rather than
                ' as parameters, so this row adds nothing to the parameter list and does not shift
                ' positions.
                DtInicialString = "#" + dtInicioDate.ToString("MM/dd/yyyy") + "#"
                DtFinalString = "#" + DtFimDate.ToString("MM/dd/yyyy") + "#"
                MAtrix(7, 1) = DtInicialString & " and " & DtFinalString
            Else
                MAtrix(7, 1) = ""
            End If

            MAtrix(8, 0) = "CX_CAIXA.CDestino ="
            If Val(CDestino) > 0 Then
                MAtrix(8, 1) = "@CDestino"
                xrecordCOMMAND.Parameters.Add("@CDestino", OleDb.OleDbType.Integer).Value = CDestino
            Else
                MAtrix(8, 1) = ""
            End If

            MAtrix(9, 0) = "Forma Like "
            If Forma.Trim <> "" Then
                MAtrix(9, 1) = "@Forma"
                xrecordCOMMAND.Parameters.Add("@Forma", OleDb.OleDbType.Char).Value = "%" & Forma.Trim & "%"
            Else
                MAtrix(9, 1) = ""
            End If
            MAtrix(10, 0) = "CCx ="
            If Val(CCx) > 0 Then
                MAtrix(10, 1) = "@CCx"
                xrecordCOMMAND.Parameters.Add("@CCx", OleDb.OleDbType.Integer).Value = CCx
            Else
                MAtrix(10, 1) = ""
            End If
            MAtrix(11, 0) = "Status Like "
            ' When apenasaCONCILIAR has any value, True or False, the Status argument is ignored
            ' and the row matches CONCILIAÇÃO exactly, because that pattern has no wildcards.
            If apenasaCONCILIAR.HasValue = False Then
                If Status.Trim <> "" Then
                    MAtrix(11, 1) = "@Status"
                    xrecordCOMMAND.Parameters.Add("@Status", OleDb.OleDbType.Char).Value = "%" & Status.Trim & "%"
                Else
                    MAtrix(11, 1) = ""
                End If
            Else
                MAtrix(11, 1) = "@Status"
                xrecordCOMMAND.Parameters.Add("@Status", OleDb.OleDbType.Char).Value = "CONCILIAÇÃO"
            End If


            MAtrix(12, 0) = "CX_CAIXA.OBS lIKE "
            If OBS.Trim <> "" Then
                MAtrix(12, 1) = "@OBS"
                xrecordCOMMAND.Parameters.Add("@OBS", OleDb.OleDbType.Char).Value = "%" & OBS.Trim & "%"
            Else
                MAtrix(12, 1) = ""
            End If
            MAtrix(13, 0) = "CX_CAIXA.ID = "
            If Val(ID) > 0 Then
                MAtrix(13, 1) = "@ID"
                xrecordCOMMAND.Parameters.Add("@ID", OleDb.OleDbType.Integer).Value = ID
            Else
                MAtrix(13, 1) = ""
            End If
            MAtrix(14, 0) = "CUsuario ="
            If Val(CUsuario) > 0 Then
                MAtrix(14, 1) = "@CUsuario"
                xrecordCOMMAND.Parameters.Add("@CUsuario", OleDb.OleDbType.Integer).Value = CUsuario
            Else
                MAtrix(14, 1) = ""
            End If
            ' Rows 15 and 16 are set only when their flag is True; otherwise both columns stay
            ' Nothing and the row is skipped.
            If diferenteAbertura = True Then
                MAtrix(15, 0) = "CX_CAIXA.origem1 <> "
                MAtrix(15, 1) = "@abert"
                xrecordCOMMAND.Parameters.Add("@abert", OleDb.OleDbType.Char).Value = "ABERTURA"
            End If
            If diferenteEncerramento = True Then
                MAtrix(16, 0) = "CX_CAIXA.origem1 <> "
                MAtrix(16, 1) = "@encerr"
                xrecordCOMMAND.Parameters.Add("@encerr", OleDb.OleDbType.Char).Value = "FECHAMENTO"
            End If

            ' Any non-empty Tipo other than BB must match the column exactly; the BB branch binds
            ' BOLETO to the placeholder instead of the argument.
            If _Tipo.Trim <> "BB" Then
                MAtrix(17, 0) = "CX_CAIXA.Tipo = "
                If _Tipo.Trim <> "" Then
                    MAtrix(17, 1) = "@Tipo"
                    xrecordCOMMAND.Parameters.Add("@Tipo", OleDb.OleDbType.Char).Value = _Tipo.Trim
                Else
                    MAtrix(17, 1) = ""
                End If
            Else
                MAtrix(17, 0) = "CX_CAIXA.Tipo = BANCO OR "
                If _Tipo.Trim <> "" Then
                    MAtrix(17, 1) = "@Tipo"
                    xrecordCOMMAND.Parameters.Add("@Tipo", OleDb.OleDbType.Char).Value = "BOLETO"
                Else
                    MAtrix(17, 1) = ""
                End If
            End If

            ' The open-balance filter uses a literal 0 and adds no parameter: True keeps rows with
            ' SaldoAbertura above zero, and False keeps zero or below.
            If _CaixaAberto.HasValue = True Then
                If _CaixaAberto = True Then
                    MAtrix(18, 0) = "SaldoAbertura > "
                    MAtrix(18, 1) = "0"
                Else
                    MAtrix(18, 0) = "SaldoAbertura <= "
                    MAtrix(18, 1) = "0"
                End If

            Else
                MAtrix(18, 1) = ""
            End If
            ' A nonzero bank value chooses between a code match on Bco.CBCO and a name match on
            ' Bco.NBCO; the BCo table is joined only in the bank variant of the SELECT below.
            If _Banco.HasValue AndAlso _Banco <> 0 Then
                If IsNumeric(_Banco) Then
                    If Val(_Banco) > 0 Then
                        MAtrix(19, 0) = "Bco.CBCO = "
                        xrecordCOMMAND.Parameters.Add("@CBCO", OleDb.OleDbType.Integer).Value = _Banco

                    Else
                        MAtrix(19, 1) = ""
                    End If
                Else
                    MAtrix(19, 0) = "Bco.NBCO Like "
                    xrecordCOMMAND.Parameters.Add("@NBCO", OleDb.OleDbType.Char).Value = "%" & _Banco.ToString.Trim & "%"
                End If
            Else
                MAtrix(19, 1) = ""
            End If
            ' CX_BANCO is joined only when a bank value is given, so this filter depends on _Banco
            ' being set.
            MAtrix(20, 0) = "CX_BANCO.Venda Like "
            If _VENDA.Trim <> "" Then
                MAtrix(20, 1) = "@Venda"
                xrecordCOMMAND.Parameters.Add("@Venda", OleDb.OleDbType.Char).Value = "%" & _VENDA.Trim & "%"
            Else
                MAtrix(20, 1) = ""
            End If
            MAtrix(21, 0) = "CX_CAIXA.HMOv = "
            If _hmovas.Trim <> "" Then
                MAtrix(21, 1) = "@_hmovas"
                xrecordCOMMAND.Parameters.Add("@_hmovas", OleDb.OleDbType.Char).Value = _hmovas.Trim
            Else
                MAtrix(21, 1) = ""
            End If
            ' CLI is the alias for CLIFOR only in the two SELECTs used when neither cheque nor
            ' bank is requested.
            MAtrix(22, 0) = "CLI.NCLIFOR Like "
            If NClifor.Trim <> "" Then
                MAtrix(22, 1) = "@NCLIFOR"
                xrecordCOMMAND.Parameters.Add("@NCLIFOR", OleDb.OleDbType.Char).Value = "%" & NClifor.Trim & "%"
            Else
                MAtrix(22, 1) = ""
            End If

            ' Walks the rows in index order, which is also the order in which the placeholders
            ' appear in the final SQL.
            For X As Integer = 0 To 23
                If MAtrix(X, 1) <> "" Then
                    SobraZero = SobraZero + 1
                    xFiltro = xFiltro & MAtrix(X, 0) & MAtrix(X, 1) & " And "
                End If
            Next

            ' Removes the trailing five-character " And ", so "CX_CAIXA.ID = @ID And " becomes
            ' "WHERE CX_CAIXA.ID = @ID"; with no conditions xFiltro stays empty and the query has
            ' no WHERE.
            If xFiltro.ToString <> "" Then
                xFiltro = "WHERE " & Left(xFiltro, Len(xFiltro) - 5)
            End If
            ' _cheque takes precedence over a bank value, and a Nothing _cheque does not count as
            ' True; this variant joins cheques whose Venda equals the movement's Origem1.
            If _cheque = True Then
                xSQL = "Select DISTINCT CX_CAIXA.*,CX_CHEQUE.NPort,CX_CHEQUE.CEmit, CX_CHEQUE.NEmit,CX_CHEQUE.CPort,CX_CHEQUE.DOC as CHEQUE,CX_CHEQUE.Agencia,CX_CHEQUE.CCor,CLIFOR.NCLIFOR " &
                    "FROM ((CX_CAIXA LEFT JOIN CX_CONTA ON CX_CAIXA.CCONTA=CX_CONTA.CCONTA) LEFT JOIN CLIFOR ON CX_CAIXA.CCLIFOR=CLIFOR.CCLIFOR)  LEFT JOIN CX_CHEQUE ON CX_CAIXA.Origem1=CX_CHEQUE.Venda  " & xFiltro & " ORDER BY CX_CAIXA.Dmov, CX_CAIXA.Tipo, CX_CAIXA.CCx, CX_CAIXA.Id, CX_CAIXA.SaldoAbertura"
            Else
                ' The bank variant pairs CX_BANCO rows on equal Valor, Doc and Origem1, then joins
                ' BCo by bank code.
                If _Banco.HasValue AndAlso _Banco <> 0 Then
                    xSQL = "Select DISTINCT CX_CAIXA.*,CX_BANCO.COrigem as COrigemBCO, CX_BANCO.CDestino as CDestinoiBCO, CX_BANCO.NOrigem as NOrigemBCO, CX_BANCO.NDestino as NDestinoBCO,CX_BANCO.ID as idCaixabanco, CX_BANCO.venda,CLIFOR.NCLIFOR " &
                    "FROM (((CX_CAIXA LEFT JOIN CX_CONTA ON CX_CAIXA.CCOnta = CX_CONTA.CConta) LEFT JOIN CLIFOR ON CX_CAIXA.CCliFor = CLIFOR.CCliFor) LEFT JOIN CX_BANCO ON (CX_CAIXA.Valor = CX_BANCO.Valor) AND (CX_CAIXA.Doc = CX_BANCO.DOC) AND (CX_CAIXA.Origem1 = CX_BANCO.Origem)) LEFT JOIN BCo ON CX_BANCO.CBco = BCo.CBco " & xFiltro & " ORDER BY CX_CAIXA.Dmov, CX_CAIXA.Tipo, CX_CAIXA.CCx, CX_CAIXA.Id, CX_CAIXA.SaldoAbertura  "

                Else
                    ' With TUDOMESMO, the second copy of CLIFOR (FUN) joins on CCx and ordering
                    ' uses five columns. Otherwise FUN joins on the same CCLIFOR as CLI and
                    ' ordering uses only Dmov and id.
                    If TUDOMESMO = True Then
                        xSQL = "Select DISTINCT CX_CAIXA.*,CLI.NCLIFOR,FUN.FANT FROM ((CX_CAIXA LEFT JOIN CX_CONTA ON CX_CAIXA.CCONTA=CX_CONTA.CCONTA) LEFT JOIN CLIFOR as CLI ON CX_CAIXA.CCLIFOR=CLI.CCLIFOR)  LEFT JOIN CLIFOR as FUN ON CX_CAIXA.CCx=FUN.CCLIFOR " & xFiltro & " ORDER BY CX_CAIXA.Dmov, CX_CAIXA.Tipo, CX_CAIXA.CCx, CX_CAIXA.Id, CX_CAIXA.SaldoAbertura"
                    Else
                        xSQL = "Select DISTINCT CX_CAIXA.*,CLI.NCLIFOR,FUN.FANT FROM ((CX_CAIXA LEFT JOIN CX_CONTA ON CX_CAIXA.CCONTA=CX_CONTA.CCONTA) LEFT JOIN CLIFOR as CLI ON CX_CAIXA.CCLIFOR=CLI.CCLIFOR ) LEFT JOIN CLIFOR as FUN ON CX_CAIXA.CCLIFOR=FUN.CCLIFOR " & xFiltro & " order by CX_CAIXA.Dmov, CX_CAIXA.id"
                    End If
                End If
            End If

            xrecordCOMMAND.CommandText = xSQL
            ' Only the alias is cleared; Me.Command still holds the text and parameters.
            xrecordCOMMAND = Nothing
            da = New OleDbDataAdapter(Me.Command)

            Dt = New DataTable

            ' DISTINCT in every variant removes rows that are identical across all selected
            ' columns, which the left joins can produce.
            da.Fill(Dt)

            Return Dt

        Catch ex As Exception
            ' Callers receive a plain Exception carrying only the original message.
            Throw New Exception(ex.Message)

        Finally
            ' Runs on success and on failure alike, so the adapter, the command and the connection
            ' are released even when Fill throws.
            If Not da Is Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Not Me.Command Is Nothing Then
                Me.Command.Cancel()
                Me.Command.Dispose()
                Me.Command = Nothing
            End If

            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
End Class
