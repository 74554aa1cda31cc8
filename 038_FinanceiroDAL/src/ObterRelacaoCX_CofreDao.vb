' Reads cash-safe movements from CX_COFRE, optionally left-joined with CX_CAIXA and CLIFOR, and
' returns them as a DataTable. Each optional argument fills one row of a condition array with a
' prefix and a placeholder, a date literal, or an empty string. A loop joins the filled rows with
' " And " into the WHERE clause, and the parameters are added in that same row order. JoinComCaixa
' picks between a plain select and the join. ordemMenorParaoMaior switches to ascending ID order
' only in the plain branch. The shared connection is opened at the start and closed in Finally.
Imports Solar.Core.Interfaces
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterRelacaoCX_CofreDao

    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As OleDbDataAdapter = Nothing


    ''' <summary>
    ''' fechado is three-state: Nothing leaves it out, while True or False both filter. ID filters
    ''' the CX_COFRE row and IDCX the joined CX_CAIXA row. Integer and Double arguments count as off
    ''' at zero or below.
    ''' </summary>
    Public Function ObterRelacaoCX_Caixa_Cofre(Optional ByVal Origem1 As String = "", Optional ByVal Origem2 As String = _
                                                    "", Optional ByVal dtInicio As Date? = Nothing, Optional ByVal dtFim As Date? = Nothing, _
                                                    Optional ByVal CClifor As Integer = Nothing, Optional ByVal NClifor As String = "", Optional ByVal fechado As Boolean? = Nothing, _
                                                    Optional ByVal Valor As Double = Nothing, Optional ByVal OBS As String = "", Optional ByVal ID As Integer = 0, Optional ByVal DC As String = "", _
                                                    Optional ByVal JoinComCaixa As Boolean = False, Optional ByVal CCx As Integer = 0, Optional ByVal CUsuario As Integer = 0, _
                                                    Optional ByVal Status As String = "", Optional ByVal IDCX As Integer = 0, _
                                                    Optional ByVal ordemMenorParaoMaior As Boolean = False) As DataTable


        Try

            Dim strsql As String = ""
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text

                ' Bounds of 14 and 1 give rows 0 to 14. Row 14 is never filled, stays Nothing, and
                ' is skipped by the loop because VB compares Nothing equal to "".
                Dim array(,) As Object = New Object(14, 1) {}
                Dim intEntrouWhere As Integer = 0
                Dim stringWhere As Object = ""

                array(0, 0) = "origem1 Like "
                If Origem1.Trim <> "" Then
                    array(0, 1) = "@origem1"
                    ' OLE DB binds parameters by position, so each Add must follow the row order
                    ' used when the placeholders are written. The % wrapping makes Like a contains
                    ' match.
                    .Parameters.Add("@origem1", OleDbType.Char).Value = "%" & Origem1.Trim & "%"
                Else
                    array(0, 1) = ""
                End If
                array(1, 0) = "CClifor= "
                If Val(CClifor) > 0 Then
                    array(1, 1) = "@CClifor"
                    .Parameters.Add("@CClifor", OleDbType.Integer).Value = CClifor
                Else
                    array(1, 1) = ""
                End If
                array(2, 0) = "Origem2 Like "
                If Origem2.Trim <> "" Then
                    array(2, 1) = "@Origem2"
                    .Parameters.Add("@Origem2", OleDbType.Char).Value = "%" & Origem2.Trim & "%"
                Else
                    array(2, 1) = ""
                End If

                array(3, 0) = "NClifor Like "
                If NClifor.Trim <> "" Then
                    array(3, 1) = "@NClifor"
                    .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & NClifor.Trim & "%"
                Else
                    array(3, 1) = ""
                End If
                ' Qualified with the table name because both CX_COFRE and CX_CAIXA have an ID
                ' column in the join.
                array(4, 0) = "CX_COFRE.ID= "
                If Val(ID) > 0 Then
                    array(4, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value = ID
                Else
                    array(4, 1) = ""
                End If
                array(5, 0) = "DC Like "
                If DC.Trim <> "" Then
                    array(5, 1) = "@DC"
                    .Parameters.Add("@DC", OleDbType.Char).Value = "%" & DC.Trim & "%"
                Else
                    array(5, 1) = ""
                End If
                array(6, 0) = "Valor= "
                If Val(Valor) > 0 Then
                    array(6, 1) = "@Valor"
                    .Parameters.Add("@Valor", OleDbType.Double).Value = Valor
                Else
                    array(6, 1) = ""
                End If

                If dtInicio IsNot Nothing AndAlso dtFim IsNot Nothing Then
                    ' The range is added only when both dates are given. Each end is reduced to
                    ' its date part and written as a #MM/dd/yyyy# literal, so it adds no
                    ' parameter.
                    array(7, 0) = "CX_COFRE.DMov Between "
                    Dim txt As String = ""
                    Dim dtInicio1 As Date = FormatDateTime(dtInicio, DateFormat.ShortDate)

                    Dim txt1 As String = ""
                    Dim dtFim1 As Date = FormatDateTime(dtFim, DateFormat.ShortDate)

                    txt = "#" & dtInicio1.ToString("MM/dd/yyyy") & "#"
                    txt1 = "#" & dtFim1.ToString("MM/dd/yyyy") & "#"
                    array(7, 1) = txt & " and " & txt1
                Else
                    array(7, 1) = ""
                End If
                array(8, 0) = "fechado ="
                ' Unlike the numeric filters, False still adds a condition, so passing False
                ' selects only rows with the flag off.
                If fechado IsNot Nothing Then
                    array(8, 1) = "@fechado"
                    .Parameters.Add("@fechado", OleDbType.Boolean).Value = fechado
                Else
                    array(8, 1) = ""
                End If
                array(9, 0) = "OBS Like "
                If OBS.Trim <> "" Then
                    array(9, 1) = "@OBS"
                    .Parameters.Add("@OBS", OleDbType.Char).Value = "%" & OBS.Trim & "%"
                Else
                    array(9, 1) = ""
                End If

                ' Rows 10 to 13 name CX_CAIXA columns, which the FROM clause brings in only when
                ' JoinComCaixa is True.
                array(10, 0) = "CX_CAIXA.Status Like "
                If Status.Trim <> "" Then
                    array(10, 1) = "@Status"
                    .Parameters.Add("@Status", OleDbType.Char).Value = "%" & Status.Trim & "%"
                Else
                    array(10, 1) = ""
                End If
                array(11, 0) = "CX_CAIXA.CCx = "
                If Val(CCx) > 0 Then
                    array(11, 1) = "@CCx"
                    .Parameters.Add("@CCx", OleDbType.Integer).Value = CCx
                Else
                    array(11, 1) = ""
                End If
                array(12, 0) = "CX_CAIXA.CUsuario = "
                If Val(CUsuario) > 0 Then
                    array(12, 1) = "@CUsuario"
                    .Parameters.Add("@CUsuario", OleDbType.Integer).Value = CUsuario
                Else
                    array(12, 1) = ""
                End If
                array(13, 0) = "CX_CAIXA.ID= "
                If Val(IDCX) > 0 Then
                    ' The placeholder text repeats @ID from row 4. Binding is by position, so this
                    ' second parameter still receives IDCX at its own place in the clause.
                    array(13, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value = IDCX
                Else
                    array(13, 1) = ""
                End If

                ' Worked example: with only CClifor 5 and fechado True given, this yields
                ' "CClifor= @CClifor And fechado =@fechado And ".
                For i As Integer = 0 To 14 Step 1
                    If array(i, 1) <> "" Then
                        intEntrouWhere += 1
                        stringWhere = stringWhere & array(i, 0) & array(i, 1) & " And "
                    End If
                Next

                If stringWhere.ToString <> "" Then
                    ' The length passed is five short, which drops the trailing " And ", giving
                    ' "WHERE CClifor= @CClifor And fechado =@fechado". An empty string means no
                    ' WHERE at all.
                    stringWhere = "WHERE " & ExtencaoSolar.Left(stringWhere, Len(stringWhere) - 5)
                End If

                If JoinComCaixa = False Then

                    If ordemMenorParaoMaior = False Then
                        strsql = "Select * FROM CX_COFRE  " & _
                            " " & stringWhere & " order by CX_COFRE.id DESC"

                    Else
                        strsql = "Select * FROM CX_COFRE  " & _
                        " " & stringWhere & " order by CX_COFRE.id ASC"

                    End If
                Else
                    ' Each CX_COFRE row is matched to the CX_CAIXA row that agrees on Origem2/Doc,
                    ' DC/Natu, Origem1, Valor and CCliFor. LEFT JOIN keeps cofre rows without a
                    ' match, with the caixa columns null. A second join adds FUN.Fant, looked up
                    ' by the caixa's CCx. Jet needs the first join in parentheses to chain
                    ' another, and this branch always orders by descending ID.
                    strsql = "Select CX_COFRE.*,CX_CAIXA.CCx, CX_CAIXA.Cusuario, " & _
                         "CX_CAIXA.CConta,CX_CAIXA.Forma, CX_CAIXA.Status, CX_CAIXA.ID as IDCX , CX_CAIXA.HMOv, FUN.Fant FROM (CX_COFRE   " & _
                         " LEFT JOIN CX_CAIXA ON (CX_Cofre.Origem2 = CX_CAIXA.Doc) AND (CX_Cofre.DC = CX_CAIXA.Natu) " & _
                         "AND (CX_Cofre.Origem1 = CX_CAIXA.Origem1) AND (CX_Cofre.Valor = CX_CAIXA.Valor) " & _
                         "  AND (CX_Cofre.CCLifor = CX_CAIXA.CCliFor)) LEFT JOIN CLIFOR as FUN ON CX_CAIXA.CCx=FUN.CCLifor" & _
                        " " & stringWhere & " order by CX_COFRE.id DESC"
                End If

                .CommandText = strsql
            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)

            Return Dt

        Catch ex As Exception
            ' Callers receive a new plain Exception carrying only the original message.
            Throw New Exception(ex.Message)
        Finally
            ' Runs on success and on failure, releasing the adapter and the command and closing
            ' the shared connection.
            If da IsNot Nothing Then da.Dispose() : da = Nothing
            If Command IsNot Nothing Then Command.Cancel() : Command.Dispose() : Command = Nothing
            GC.Collect()
            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function

End Class
