' Returns technician service records from Servicos_Tecnico as a DataTable, after first making sure
' the table exists. A first unfiltered SELECT acts as a probe, and any exception it raises
' triggers a CREATE TABLE inside a committed transaction. A second block builds the real query.
' Each supplied argument fills one row of the metodos array with a fragment and a placeholder or
' literal, and its OleDb parameter is added in the same order. The non-empty rows are joined with
' And into a WHERE clause over a six-way LEFT JOIN. The Finally block disposes the command and
' adapter and disconnects, while the probe's own Catch leaves the connection to the second block.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterServicos_TecnicoDao
    ''' <summary>
    ''' Declared As Object, so every member call on Command is late-bound and resolved at run time.
    ''' </summary>
    Private Command As Object = New System.Data.OleDb.OleDbCommand

    Private da As New System.Data.OleDb.OleDbDataAdapter
    Private Dt As DataTable
    ''' <summary>
    ''' Only used for the CREATE TABLE in the probe's Catch; it is committed there and never rolled
    ''' back.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing

    ''' <summary>
    ''' Integer and Double arguments default to 0 and act as filters only when greater than 0;
    ''' strings act only when non-blank and Situacao only when not Nothing.
    ''' </summary>
    Public Function ObterServicos_Tecnico(Optional ByVal dIni As Date? = Nothing, Optional ByVal dFin As Date? = Nothing, Optional ByVal cTec As Integer = Nothing, Optional ByVal nTec As String = "", Optional ByVal Doc As String = "", Optional ByVal Situacao As Boolean? = Nothing, Optional ByVal CProd As Integer = Nothing, Optional ByVal CCLifor As Integer = Nothing, Optional ByVal CVeic As Integer = Nothing, Optional ByVal CEqp As Integer = Nothing, Optional ByVal nCLifor As String = "", Optional ByVal nServ As String = "", Optional ByVal VServ As Double = Nothing, Optional ByVal id As Integer = Nothing, Optional ByVal nVeic As String = "") As DataTable

        Try
            ' Probe: any failure of this plain SELECT, not only a missing table, leads to the
            ' CREATE TABLE below.
            Command = New OleDbCommand

            Conexao.Conectar()
            Command.Connection = Conexao.connection

            Dim zCommandStr As String = ""

            zCommandStr = "SELECT * from Servicos_Tecnico"

            Command.CommandText = zCommandStr

            da = New System.Data.OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)

        Catch ex As Exception
            Command = New OleDbCommand

            Conexao.Conectar()

            Command.Connection = Conexao.connection
            ' The table creation runs in its own ReadCommitted transaction and is committed before
            ' filtering starts, so the SELECT below sees the new table.
            _transacao = Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

            Dim sqlstr As String = ""


            sqlstr = "CREATE TABLE Servicos_Tecnico (id AUTOINCREMENT PRIMARY KEY ,Dmov Date  NOT NULL,cTec Integer NOT NULL,Doc VARCHAR(15) NOT NULL, Situacao byte, CServ INTEGER NOT NULL, VServ DOUBLE NOT NULL, CCLifor INTEGER NOT NULL, CVEIC INTEGER , CEqp INTEGER)"

            Command.CommandText = sqlstr
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            ' Leaves the reused Command with no parameters, so the filter parameters below start
            ' at position one.
            Command.Parameters.Clear()

            _transacao.Commit()

        End Try

        Try
            Dim zCommandStr As String = ""
            ' cmd and Command point to the same object: the probe's command, whether or not it was
            ' recreated in the Catch.
            Dim cmd = Command
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            cmd.CommandType = CommandType.Text

            Dim metodos(14, 1) As Object
            Dim i As Integer = 0
            Dim sValores As Object = ""

            Dim data_Inicio = ""
            Dim data_inicio_i As Date

            Dim data_Final = ""
            Dim data_final_f As Date
            metodos(0, 0) = "Servicos_Tecnico.DMov Between "

            ' The date filter needs both ends; a single bound is ignored.
            If dIni Is Nothing = False AndAlso dFin Is Nothing = False Then


                data_Inicio = ""
                ' FormatDateTime returns a string, and assigning it to a Date converts it back
                ' without the time part.
                data_inicio_i = FormatDateTime(dIni.Value, DateFormat.ShortDate)

                data_Final = ""
                data_final_f = FormatDateTime(dFin.Value, DateFormat.ShortDate)

                metodos(0, 1) = ""

                ' Dates are embedded as Jet #MM/dd/yyyy# literals and take no parameter position.
                data_Inicio = "#" & data_inicio_i.ToString("MM/dd/yyyy") & "#"
                data_Final = "#" & data_final_f.ToString("MM/dd/yyyy") & "#"


                metodos(0, 1) = data_Inicio & " and " & data_Final

            Else
                metodos(0, 1) = ""
            End If


            metodos(1, 0) = "Servicos_Tecnico.Doc Like"
            If Doc.Trim() <> "" Then

                metodos(1, 1) = "@Doc"
                cmd.Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Doc.Trim() & "%"

            Else
                metodos(1, 1) = ""
            End If

            metodos(2, 0) = "C.nCLifor Like "
            If nCLifor.Trim() <> "" Then

                metodos(2, 1) = "@nCLifor"
                cmd.Parameters.Add("@nCLifor", OleDbType.Char).Value = "%" & nCLifor.Trim() & "%"

            Else
                metodos(2, 1) = ""
            End If

            metodos(3, 0) = "V.NClifor Like "
            If nTec.Trim() <> "" Then

                metodos(3, 1) = "@nTec"
                cmd.Parameters.Add("@nTec", OleDbType.Char).Value = "%" & nTec.Trim() & "%"

            Else
                metodos(3, 1) = ""
            End If

            metodos(4, 0) = "Produto.NProd Like "
            If nServ.Trim() <> "" Then

                metodos(4, 1) = "@nServ"
                cmd.Parameters.Add("@nServ", OleDbType.Char).Value = "%" & nServ.Trim() & "%"


            Else
                metodos(4, 1) = ""
            End If

            ' Situacao goes in as the literal 1 or 0, not as a parameter, so it takes no place in
            ' the positional parameter list.
            If Situacao Is Nothing = False Then

                metodos(5, 0) = "Situacao = "

                metodos(5, 1) = If(Situacao.Value = True, "1", "0")
            Else
                metodos(5, 1) = ""
            End If


            metodos(6, 0) = "CEqp ="
            ' CEqp = 0, the default, skips the filter; only positive codes filter. The same rule
            ' holds for the other integer codes below.
            If Val(CEqp) > 0 Then

                metodos(6, 1) = "@CEqp"


                cmd.Parameters.Add("@CEqp", OleDbType.Integer).Value = CEqp


            Else
                metodos(6, 1) = ""
            End If


            metodos(7, 0) = "Servicos_Tecnico.CCLifor ="
            If Val(CCLifor) > 0 Then

                metodos(7, 1) = "@CCLifor"


                cmd.Parameters.Add("@CCLifor", OleDbType.Integer).Value = CCLifor


            Else
                metodos(7, 1) = ""
            End If


            metodos(8, 0) = "Servicos_Tecnico.CVEIC ="
            If Val(CVeic) > 0 Then

                metodos(8, 1) = "@CVEIC"


                cmd.Parameters.Add("@CVEIC", OleDbType.Integer).Value = CVeic


            Else
                metodos(8, 1) = ""
            End If

            metodos(9, 0) = "Servicos_Tecnico.cTec ="
            If Val(cTec) > 0 Then

                metodos(9, 1) = "@cTec"


                cmd.Parameters.Add("@cTec", OleDbType.Integer).Value = cTec


            Else
                metodos(9, 1) = ""
            End If

            metodos(10, 0) = "CProd ="
            If Val(CProd) > 0 Then

                metodos(10, 1) = "@CProd"


                cmd.Parameters.Add("@CProd", OleDbType.Integer).Value = CProd


            Else
                metodos(10, 1) = ""
            End If

            metodos(11, 0) = "VServ ="
            ' VServ is compared exactly, so a value with a different fraction matches nothing.
            If VServ > 0 Then

                metodos(11, 1) = "@VServ"


                cmd.Parameters.Add("@VServ", OleDbType.Double).Value = VServ


            Else
                metodos(11, 1) = ""
            End If

            metodos(12, 0) = "Servicos_Tecnico.ID ="
            If Val(id) > 0 Then

                metodos(12, 1) = "@id"
                cmd.Parameters.Add("@id", OleDbType.Integer).Value = id


            Else
                metodos(12, 1) = ""
            End If

            metodos(13, 0) = "CLI_VEIC.MVeic Like "
            If nVeic.Trim() <> "" Then

                metodos(13, 1) = "@nVeic"
                ' OleDb binds by position, so this value fills the @nVeic placeholder that comes
                ' last in the WHERE clause, whatever name it is added under.
                cmd.Parameters.Add("@nTec", OleDbType.Char).Value = "%" & nVeic.Trim() & "%"

            Else
                metodos(13, 1) = ""
            End If


            ' Scans rows 0 to 14; row 14 is never assigned, and its Nothing compares equal to "",
            ' so it is skipped.
            Dim y As Integer = 0
            Do
                If metodos(y, 1) <> "" Then
                    i += 1
                    sValores = sValores & metodos(y, 0) & metodos(y, 1) & " And "
                End If
                y += 1
                If y > 14 Then Exit Do
            Loop

            ' Drops the final " And ": "Doc Like@Doc And Situacao = 1 And " becomes "WHERE Doc
            ' Like@Doc And Situacao = 1".
            If sValores.ToString <> "" Then sValores = "WHERE " & sValores.ToString.Left(Len(sValores) - 5)

            ' VV and TT are Null when the Doc has no row in VENDA or TMP_DOS, which shows which of
            ' the two tables the service document belongs to. The nested parentheses are required
            ' by Jet for chained joins.
            zCommandStr = "Select Servicos_Tecnico.*,V.NCLifor as NTec,C.NClifor ,PRODUTO.NProd ,  VENDA.Doc  as VV,  TMP_DOS.Doc as TT
FROM  (((((Servicos_Tecnico LEFT JOIN CLIFOR as C ON Servicos_Tecnico.CCLifor = C.CClifor) LEFT JOIN CLIFOR AS V ON Servicos_Tecnico.CTec = V.CCLifor) LEFT JOIN PRODUTO ON Servicos_Tecnico.CServ = PRODUTO.CProd) LEFT JOIN CLI_VEIC ON Servicos_Tecnico.CVeic =  CLI_VEIC.CVeic )  LEFT JOIN VENDA ON Servicos_Tecnico.Doc = VENDA.Doc) LEFT JOIN TMP_DOS ON Servicos_Tecnico.Doc = TMP_DOS.Doc  " & sValores & " order By Servicos_Tecnico.ID,Servicos_Tecnico.Doc ASC"

            cmd.CommandText = zCommandStr
            cmd = Nothing

            da = New System.Data.OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)

            Return Dt


        Catch ex As Exception

            ' Only the message is kept; callers receive a plain Exception.
            Throw New Exception(ex.Message)

        Finally

            ' Runs whether the query succeeded or failed, releasing the adapter and command before
            ' the connection is closed.
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If

            If (Not Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If


            GC.Collect()
            Conexao.Desconectar()

        End Try



    End Function

End Class
