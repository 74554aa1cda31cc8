' Searches client vehicles with a SELECT over CLI_VEIC left-joined to CLI_LOCAL, returning the
' rows as a DataTable ordered by CVeic. The WHERE clause holds only the filters the caller filled
' in. The caller sets _Pessoa, _Cli_Veic and _Cli_Local before calling ObterVeiculosCliente.
' Positive ids become equality tests, and non-blank texts become LIKE substring tests. A filter
' table pairs each condition with its placeholder, parameters are added in that same order, and an
' OleDbDataAdapter fills the result.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Public Class ObterVeiculosClienteDao
    Private Dt As DataTable
    ''' <summary>
    ''' Criteria objects read by ObterVeiculosCliente. All three must be set before the call, and
    ''' their text properties must not be Nothing, because Trim is called on each.
    ''' </summary>
    Public _Pessoa As Pessoa
    Public _Cli_Veic As CLI_VEIC
    Public _Cli_Local As CLI_LOCAL

    Private Command As OleDbCommand = New OleDbCommand
    Private da As OleDbDataAdapter = New OleDbDataAdapter

    Public Function ObterVeiculosCliente() As DataTable



        Dim resultado As Boolean = False
        Try

            Dim SQL As String = ""
            Dim cmd As OleDbCommand
            ' cmd is a second reference to the same Command object, so the parameters added
            ' through cmd are the ones the adapter later executes.
            cmd = Command
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            cmd.CommandType = CommandType.Text
            'QDTDE de Filtos
            Dim co As Integer = 10


            ' Row i holds the column condition in column 0 and the placeholder in column 1, or an
            ' empty string when that filter is inactive. Rows 0 to 9 are filled; row 10 is left
            ' unset.
            Dim Filtros = New Object(co, 1) {}
            Dim CountFiltrosAtivos As Integer = 0
            Dim filtroAtivoNomes As Object = ""
            '-------- CLI_VEIC.CClifor----------------------------
            Filtros(0, 0) = "CLI_VEIC.CClifor="
            If _Pessoa.IdClifor > 0 Then
                Filtros(0, 1) = "@CClifor"
                ' OleDb binds parameters by position, not by name. Each Add therefore happens in
                ' the same 0-to-9 order in which the placeholders are joined into the WHERE
                ' clause.
                cmd.Parameters.Add("@CClifor", OleDbType.Integer).Value = _Pessoa.IdClifor
            Else
                Filtros(0, 1) = ""
            End If

            '-------- CVeic----------------------------

            Filtros(1, 0) = "CVeic="
            If _Cli_Veic.CVeic > 0 Then
                Filtros(1, 1) = "@CVeic"
                cmd.Parameters.Add("@CVeic", OleDbType.Integer).Value = _Cli_Veic.CVeic
            Else
                Filtros(1, 1) = ""
            End If

            '-------- NVeic----------------------------

            Filtros(2, 0) = "NVeic Like"
            If _Cli_Veic.NVeic.Trim <> "" Then
                Filtros(2, 1) = "@NVeic"
                ' The value is wrapped in % on both sides so LIKE matches the text anywhere in the
                ' column. A blank or whitespace-only value leaves this filter off.
                cmd.Parameters.Add("@NVeic", OleDbType.Char).Value = ("%" & _Cli_Veic.NVeic & "%")
            Else
                Filtros(2, 1) = ""
            End If
            '-------- Placa----------------------------

            Filtros(3, 0) = "Placa Like"
            If _Cli_Veic.Placa.Trim <> "" Then
                Filtros(3, 1) = "@Placa"
                cmd.Parameters.Add("@Placa", OleDbType.Char).Value = ("%" & _Cli_Veic.Placa & "%")
            Else
                Filtros(3, 1) = ""
            End If
            '-------- CLI_VEIC.CLocal----------------------------

            Filtros(4, 0) = "CLI_VEIC.CLocal="
            If _Cli_Local.CLocal > 0 Then
                Filtros(4, 1) = "@CLocal"
                cmd.Parameters.Add("@CLocal", OleDbType.Integer).Value = _Cli_Local.CLocal
            Else
                Filtros(4, 1) = ""
            End If
            '-------- Ano----------------------------

            Filtros(5, 0) = "Ano Like"
            If _Cli_Veic.Ano.Trim <> "" Then
                Filtros(5, 1) = "@Ano"
                cmd.Parameters.Add("@Ano", OleDbType.Char).Value = ("%" & _Cli_Veic.Ano & "%")
            Else
                Filtros(5, 1) = ""
            End If
            '-------- NClifor----------------------------

            Filtros(6, 0) = "NClifor Like"
            If _Pessoa.NCliFor.Trim <> "" Then
                Filtros(6, 1) = "@NClifor"
                cmd.Parameters.Add("@NClifor", OleDbType.Char).Value = ("%" & _Pessoa.NCliFor & "%")
            Else
                Filtros(6, 1) = ""
            End If
            '-------- Modelo----------------------------

            Filtros(7, 0) = "Modelo Like"
            If _Cli_Veic.Modelo.Trim <> "" Then
                Filtros(7, 1) = "@Modelo"
                cmd.Parameters.Add("@Modelo", OleDbType.Char).Value = ("%" & _Cli_Veic.Modelo & "%")
            Else
                Filtros(7, 1) = ""
            End If
            '-------- Marca----------------------------

            Filtros(8, 0) = "Marca Like"
            If _Cli_Veic.Marca.Trim <> "" Then
                Filtros(8, 1) = "@Marca"
                cmd.Parameters.Add("@Marca", OleDbType.Char).Value = ("%" & _Cli_Veic.Marca & "%")
            Else
                Filtros(8, 1) = ""
            End If
            '-------- NLocal----------------------------

            Filtros(9, 0) = "NLocal Like"
            If _Cli_Local.NLocal.Trim <> "" Then
                Filtros(9, 1) = "@NLocal"
                cmd.Parameters.Add("@NLocal", OleDbType.Char).Value = ("%" & _Cli_Local.NLocal & "%")
            Else
                Filtros(9, 1) = ""
            End If

            For ii As Integer = 0 To co
                If Filtros(ii, 1) <> "" Then
                    CountFiltrosAtivos += 1
                    ' Example: IdClifor 3 and Placa ABC, with everything else empty, give
                    ' "CLI_VEIC.CClifor=@CClifor AND Placa Like@Placa AND ", with the parameters 3
                    ' and %ABC% added in that order.
                    filtroAtivoNomes = filtroAtivoNomes & Filtros(ii, 0) & Filtros(ii, 1) & " AND "
                End If
            Next

            If filtroAtivoNomes.ToString <> "" Then
                ' Len minus 5 drops the trailing " AND ". When no filter is active the string
                ' stays empty, no WHERE is added, and every vehicle is returned.
                filtroAtivoNomes = "WHERE " & Left(filtroAtivoNomes, Len(filtroAtivoNomes) - 5)

            End If


            ' The LEFT JOIN keeps vehicles that have no matching CLI_LOCAL row; for those rows
            ' NLOCAL comes back null.
            SQL = "Select CLI_VEIC.*,CLI_LOCAL.NLOCAL From CLI_VEIC LEFT JOIN CLI_LOCAL ON CLI_VEIC.CLOCAL = CLI_LOCAL.CLOCAL " & filtroAtivoNomes & " order By CLI_VEIC.CVeic"
            cmd.CommandText = SQL
            ' Clearing cmd only drops the alias. The adapter is built from Command, which still
            ' holds the SQL text and all the added parameters.
            cmd = Nothing
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not da Is Nothing Then
                da.Dispose()
                da = Nothing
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
