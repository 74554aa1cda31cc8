' Builds and runs a filtered query over CX_CARTAO and returns every column of the matching rows in
' a DataTable, highest ID first. Each optional argument with a value fills one row of a two-column
' condition array, plus one OLE DB parameter added in the same order where a placeholder is used.
' Blank rows are skipped, and the rest are joined with And into a WHERE clause. The command uses
' Conexao.connection after Conexao.Conectar. Finally disposes the adapter and command and calls
' Conexao.Desconectar on success and failure.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL
Public Class ObterRelacaoCX_CartaoDao

    Private Dt As DataTable
    ''' <summary>
    ''' Built once per instance, then disposed and cleared at the end of the call, so an instance
    ''' runs one query.
    ''' </summary>
    Private Command As New OleDbCommand
    Private da As OleDbDataAdapter = Nothing

    Public Function ObterRelacaoCX_Cartao(Optional ByVal Origem As String = "",
                                          Optional ByVal NBCO As String = "",
                                          Optional ByVal Doc As String = "",
                                          Optional ByVal dtInicio? As DateTime = Nothing, Optional ByVal dtFim? As DateTime = Nothing,
                                          Optional ByVal NBand As String = "", Optional ByVal CBand As Integer = 0,
                                          Optional ByVal Valor As Double = 0,
                                          Optional DCompBco? As DateTime = Nothing, Optional ByVal COmp? As Boolean =
                                          Nothing, Optional ByVal CCLifor As Integer = 0, Optional ByVal NClifor As String _
                                          = "",
                                          Optional ByVal OBS As String = "", Optional ByVal ID As Integer = 0,
                                          Optional ByVal porOnde As String = "DVenc",
                                          Optional ByVal cbco As Integer = 0) As DataTable
        Try

            Dim xSQL As String = ""
            ' Alias of Me.Command, so parameters added through it go to the command the adapter
            ' runs.
            Dim xrecordCOMMAND As OleDbCommand = Me.Command
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            xrecordCOMMAND.CommandType = CommandType.Text
            ' Rows 0 to 16: column 0 holds the column and operator, and column 1 holds a
            ' placeholder, a date literal, or "" to skip. Row 16 is never set, and as Nothing it
            ' compares equal to "" and is skipped.
            Dim MAtrix(16, 1)
            Dim SobraZero As Int32 = 0
            Dim xFiltro As Object = ""

            ' Text filters match substrings, so NBCO "X" becomes %X%. Parameters bind by position,
            ' so each Add must follow the row order used by the loop below.
            MAtrix(0, 0) = "Origem Like "
            If Origem.Trim <> "" Then
                MAtrix(0, 1) = "@Origem"
                xrecordCOMMAND.Parameters.Add("@Origem", OleDbType.Char).Value = "%" & Origem.Trim & "%"
            Else
                MAtrix(0, 1) = ""
            End If

            MAtrix(1, 0) = "NBCO Like "
            If NBCO.Trim <> "" Then
                MAtrix(1, 1) = "@NBCO"
                xrecordCOMMAND.Parameters.Add("@NBCO", OleDbType.Char).Value = "%" & NBCO.Trim & "%"
            Else
                MAtrix(1, 1) = ""
            End If
            MAtrix(2, 0) = "Doc Like "
            If Doc.Trim <> "" Then
                MAtrix(2, 1) = "@Doc"
                xrecordCOMMAND.Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Doc.Trim & "%"
            Else
                MAtrix(2, 1) = ""
            End If

            MAtrix(3, 0) = "NBand Like "
            If NBand.Trim <> "" Then
                MAtrix(3, 1) = "@NBand"
                xrecordCOMMAND.Parameters.Add("@NBand", OleDbType.Char).Value = "%" & NBand.Trim & "%"
            Else
                MAtrix(3, 1) = ""
            End If

            MAtrix(4, 0) = "CBand= "
            ' A zero or negative code or value means no filter, so a Valor of exactly zero cannot
            ' be searched for.
            If Val(CBand) > 0 Then
                MAtrix(4, 1) = "@CBand"
                xrecordCOMMAND.Parameters.Add("@CBand", OleDb.OleDbType.Integer).Value = CBand
            Else
                MAtrix(4, 1) = ""
            End If
            MAtrix(5, 0) = "NClifor  Like "
            If NClifor.Trim <> "" Then
                MAtrix(5, 1) = "@NClifor"
                xrecordCOMMAND.Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & NClifor.Trim & "%"
            Else
                MAtrix(5, 1) = ""
            End If
            MAtrix(6, 0) = "Valor= "
            If Val(Valor) > 0 Then
                MAtrix(6, 1) = "@Valor"
                xrecordCOMMAND.Parameters.Add("@Valor", OleDbType.Double).Value = Valor
            Else
                MAtrix(6, 1) = ""
            End If


            ' Both ends are required. porOnde is inserted as a column name and must be a single
            ' word of letters, digits or underscores, otherwise it reverts to DVenc.
            If dtInicio.HasValue = True AndAlso dtFim.HasValue = True Then
                If porOnde IsNot Nothing AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(porOnde, "^\w+$") Then
                    porOnde = "DVenc"
                End If
                MAtrix(7, 0) = "" & porOnde & " Between "
                'pega a data inicial ou da requisição ... 
                Dim DtInicialString = "" : Dim dtInicioDate As DateTime = CDate(FormatDateTime(dtInicio,
                                                           DateFormat.ShortDate))
                ' The time of day is dropped and the dates become month-first # literals, so this
                ' row adds no parameter and does not shift the positions.
                Dim DtFinalString As String = "" : Dim DtFimDate As DateTime = CDate(FormatDateTime(dtFim,
                                                           DateFormat.ShortDate))
                DtInicialString = "#" + dtInicioDate.ToString("MM/dd/yyyy") + "#"
                DtFinalString = "#" + DtFimDate.ToString("MM/dd/yyyy") + "#"
                MAtrix(7, 1) = DtInicialString & " and " & DtFinalString
            Else
                MAtrix(7, 1) = ""
            End If
            MAtrix(8, 0) = "ID ="
            If Val(ID) > 0 Then
                MAtrix(8, 1) = "@ID"
                xrecordCOMMAND.Parameters.Add("@ID", OleDb.OleDbType.Integer).Value = ID
            Else
                MAtrix(8, 1) = ""
            End If

            MAtrix(9, 0) = "OBS Like "
            If OBS.Trim <> "" Then
                MAtrix(9, 1) = "@OBS"
                xrecordCOMMAND.Parameters.Add("@OBS", OleDbType.Char).Value = "%" & OBS.Trim & "%"
            Else
                MAtrix(9, 1) = ""
            End If

            MAtrix(10, 0) = "CCLifor ="
            If Val(CCLifor) > 0 Then
                MAtrix(10, 1) = "@CCLifor"
                xrecordCOMMAND.Parameters.Add("@CCLifor", OleDb.OleDbType.Integer).Value = CCLifor
            Else
                MAtrix(10, 1) = ""
            End If

            MAtrix(11, 0) = "COmp = "
            ' COmp can filter on True or on False; only Nothing skips it.
            If COmp.HasValue = True Then
                MAtrix(11, 1) = "@COmp"
                xrecordCOMMAND.Parameters.Add("@COmp", OleDb.OleDbType.Boolean).Value = COmp
            Else
                MAtrix(11, 1) = ""
            End If

            ' Repeats the OBS condition of row 9 with a second parameter holding the same value,
            ' so positions still line up; rows 8 and 13 do the same for ID.
            MAtrix(12, 0) = "OBS lIKE "
            If OBS.Trim <> "" Then
                MAtrix(12, 1) = "@OBS"
                xrecordCOMMAND.Parameters.Add("@OBS", OleDb.OleDbType.Char).Value = "%" & OBS.Trim & "%"
            Else
                MAtrix(12, 1) = ""
            End If
            MAtrix(13, 0) = "ID = "
            If Val(ID) > 0 Then
                MAtrix(13, 1) = "@ID"
                xrecordCOMMAND.Parameters.Add("@ID", OleDb.OleDbType.Integer).Value = ID
            Else
                MAtrix(13, 1) = ""
            End If

            ' Matches a single DCompBco day as a literal, again without a parameter.
            If DCompBco.HasValue = True Then
                MAtrix(14, 0) = "DCompBco = "
                Dim DtString = "" : Dim dtx As DateTime = CDate(FormatDateTime(DCompBco,
                                                           DateFormat.ShortDate))
                DtString = "#" + dtx.ToString("MM/dd/yyyy") + "#"
                MAtrix(14, 1) = DtString
            Else
                MAtrix(14, 1) = ""
            End If
            MAtrix(15, 0) = "cbco= "
            If Val(cbco) > 0 Then
                MAtrix(15, 1) = "@cbco"
                xrecordCOMMAND.Parameters.Add("@cbco", OleDb.OleDbType.Integer).Value = cbco
            Else
                MAtrix(15, 1) = ""
            End If
            ' Scans the rows in index order, the same order in which the placeholders appear in
            ' the SQL.
            For X As Integer = 0 To 16
                If MAtrix(X, 1) <> "" Then
                    SobraZero = SobraZero + 1
                    xFiltro = xFiltro & MAtrix(X, 0) & MAtrix(X, 1) & " And "

                End If
            Next

            ' Strips the final five-character " And ", so "ID =@ID And " becomes "WHERE ID =@ID";
            ' with no filters the whole table is read.
            If xFiltro.ToString <> "" Then
                xFiltro = "WHERE " & Left(xFiltro, Len(xFiltro) - 5)
            End If
            xSQL = "Select * FROM CX_CARTAO " & xFiltro & " order by id DESC"
            xrecordCOMMAND.CommandText = xSQL
            xrecordCOMMAND = Nothing
            da = New OleDbDataAdapter(Me.Command)

            Dt = New DataTable

            da.Fill(Dt)

            Return Dt

        Catch ex As Exception
            ' Callers get a plain Exception carrying only the original message.
            Throw New Exception(ex.Message)

        Finally
            ' Releases the adapter, the command and the connection whether or not Fill succeeded;
            ' afterwards Command is Nothing.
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
