' Queries the CX_CONTA table with any mix of optional filters and returns the rows as a DataTable.
' Each supplied filter adds a condition and a matching OleDb parameter to a table, which is then
' folded into a WHERE clause. The caller may also pass its own column list in query; it replaces
' the fixed column list and changes how grouping is applied. The finally block disposes the
' adapter and command and disconnects, so an instance serves one call.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL

Public Class ObterRelacaoContaGerenciaDao

    Dim Dt As DataTable
    Private Command As New OleDb.OleDbCommand
    Private da As New OleDb.OleDbDataAdapter

    Public Function ObterRelacaoContaGerencial(Optional ByVal Id As Integer = 0 _
                              , Optional ByVal CConta As Integer = 0 _
                              , Optional ByVal NCOnta As String = "" _
                              , Optional ByVal Class1 As String = "" _
                              , Optional ByVal Class2 As String = "" _
                              , Optional ByVal Class3 As String = "" _
                              , Optional ByVal Class4 As String = "" _
                              , Optional ByVal Natu As String = "" _
                              , Optional ByVal Tipo As String = "" _
                              , Optional ByVal query As String = "" _
                              , Optional BCo As Boolean? = Nothing _
                              , Optional ByVal ordemOriginal As String = "") As DataTable


        Try
            Dim sql As String = ""

            With Me.Command
                Conectar()
                .Connection = connection
                .CommandType = CommandType.Text

                ' Rows 0 to 8 hold a condition prefix in column 0 and a placeholder in column 1.
                ' Rows never assigned hold Nothing and are skipped along with blank ones.
                Dim Filtro As Object(,) = New Object(10, 1) {}

                Dim iX As Integer = 0
                Dim sWhere As Object = ""

                Filtro(0, 0) = "id="
                ' Zero or negative values mean no filter on id; the same holds for CConta below.
                If Id > 0 Then
                    Filtro(0, 1) = "@id"
                    .Parameters.Add("@id", OleDb.OleDbType.Integer).Value = Id
                Else
                    Filtro(0, 1) = ""
                End If

                Filtro(1, 0) = "CConta="
                If CConta > 0 Then
                    Filtro(1, 1) = "@CConta"
                    .Parameters.Add("@CConta", OleDb.OleDbType.Integer).Value = CConta
                Else
                    Filtro(1, 1) = ""
                End If

                ' Text filters are trimmed and wrapped in % so they match anywhere in the column.
                ' A blank or all-space value adds no condition.
                Filtro(2, 0) = "NCOnta Like"
                If NCOnta.Trim <> "" Then
                    Filtro(2, 1) = "@NCOnta"
                    .Parameters.Add("@NCOnta", OleDb.OleDbType.Char).Value = "%" & NCOnta.Trim & "%"
                Else
                    Filtro(2, 1) = ""
                End If


                Filtro(3, 0) = "Class1 Like"
                If Class1.Trim <> "" Then
                    Filtro(3, 1) = "@Class1"
                    .Parameters.Add("@Class1", OleDb.OleDbType.Char).Value = "%" & Class1.Trim & "%"
                Else
                    Filtro(3, 1) = ""
                End If

                Filtro(4, 0) = "Class2 Like"
                If Class2.Trim <> "" Then
                    Filtro(4, 1) = "@Class2"
                    .Parameters.Add("@Class2", OleDb.OleDbType.Char).Value = "%" & Class2.Trim & "%"
                Else
                    Filtro(4, 1) = ""
                End If

                Filtro(5, 0) = "Class3 Like"
                If Class3.Trim <> "" Then
                    Filtro(5, 1) = "@Class3"
                    .Parameters.Add("@Class3", OleDb.OleDbType.Char).Value = "%" & Class3.Trim & "%"
                Else
                    Filtro(5, 1) = ""
                End If

                Filtro(6, 0) = "Class4 Like"
                If Class4.Trim <> "" Then
                    Filtro(6, 1) = "@Class4"
                    .Parameters.Add("@Class4", OleDb.OleDbType.Char).Value = "%" & Class4.Trim & "%"
                Else
                    Filtro(6, 1) = ""
                End If


                Filtro(7, 0) = "Natu Like"
                If Natu.Trim <> "" Then
                    Filtro(7, 1) = "@Natu"
                    .Parameters.Add("@Natu", OleDb.OleDbType.Char).Value = "%" & Natu.Trim & "%"
                Else
                    Filtro(7, 1) = ""
                End If

                Filtro(8, 0) = "Tipo Like"
                If Tipo.Trim <> "" Then
                    Filtro(8, 1) = "@Tipo"
                    .Parameters.Add("@Tipo", OleDb.OleDbType.Char).Value = "%" & Tipo.Trim & "%"
                Else
                    Filtro(8, 1) = ""
                End If

                If BCo IsNot Nothing Then
                    Filtro(9, 0) = "Bco ="
                    .Parameters.Add("@BCo", OleDb.OleDbType.Boolean).Value = BCo
                End If


                ' OleDb binds parameters by position, so the order in which conditions are
                ' appended here must match the order of the Parameters.Add calls above; both
                ' follow the row order. For example, CConta 5 and Natu "D" give CConta=@CConta AND
                ' Natu Like@Natu with values 5 and %D%.
                For w = 0 To 10
                    If Filtro(w, 1) <> "" Then
                        iX = iX + 1
                        sWhere = sWhere & Filtro(w, 0) & Filtro(w, 1) & " AND "
                    End If
                Next

                If sWhere.ToString <> "" Then
                    ' Left drops the trailing five-character " AND " before the WHERE keyword is
                    ' added. With no filters, sWhere stays empty and all rows are read.
                    sWhere = "WHERE " & Left(sWhere, Len(sWhere) - 5)
                End If

                ' Without a custom column list, every selected column is also listed in GROUP BY,
                ' so identical rows are returned once. No ORDER BY is given, so row order is not
                ' set by the query.
                If query.Trim = "" Then


                    sql = "SELECT CX_CONTA.ID,CX_CONTA.Class1, CX_CONTA.Class2, CX_CONTA.Class3, CX_CONTA.Class4, CX_CONTA.CConta, CX_CONTA.NConta, CX_CONTA.Natu, CX_CONTA.Tipo, " &
                    " CX_CONTA.CX, CX_CONTA.PAP, CX_CONTA.PAV, CX_CONTA.RAP, CX_CONTA.RAV, CX_CONTA.Bco, CX_CONTA.Folha, CX_CONTA.Veic, CX_CONTA.DPDesc, CX_CONTA.CC, " &
                    " CX_CONTA.CXV, CX_CONTA.Rel, CX_CONTA.Rd, CX_CONTA.CFolha, CX_CONTA.Obs, CX_CONTA.Dica, CX_CONTA.Titulo1, CX_CONTA.Titulo2, CX_CONTA.Titulo3, " &
                    " CX_CONTA.Titulo4, CX_CONTA.Valor1, CX_CONTA.Valor2, CX_CONTA.Valor3, CX_CONTA.Empres, CX_CONTA.Valor4, CX_CONTA.Desab, CX_CONTA.CContaX " &
                    " FROM CX_CONTA " & sWhere &
                    " GROUP BY CX_CONTA.ID,CX_CONTA.Class1, CX_CONTA.Class2, CX_CONTA.Class3, CX_CONTA.Class4, CX_CONTA.CConta, CX_CONTA.NConta, CX_CONTA.Natu, " &
                    " CX_CONTA.Tipo, CX_CONTA.CX, CX_CONTA.PAP, CX_CONTA.PAV, CX_CONTA.RAP, CX_CONTA.RAV, CX_CONTA.Bco, CX_CONTA.Folha, CX_CONTA.Veic, " &
                    " CX_CONTA.DPDesc, CX_CONTA.CC, CX_CONTA.CXV, CX_CONTA.Rel, CX_CONTA.Rd, CX_CONTA.CFolha, CX_CONTA.Obs, CX_CONTA.Dica, CX_CONTA.Titulo1, " &
                    " CX_CONTA.Titulo2, CX_CONTA.Titulo3, CX_CONTA.Titulo4, CX_CONTA.Valor1, CX_CONTA.Valor2, CX_CONTA.Valor3, CX_CONTA.Empres, CX_CONTA.Valor4, CX_CONTA.Desab, " &
                    "CX_CONTA.CContaX "


                Else

                    ' Only the exact text original, after trimming, returns the custom columns
                    ' without grouping.
                    If ordemOriginal.Trim = "original" Then
                        sql = "SELECT " & query & " FROM CX_CONTA " & sWhere
                    Else

                        ' Grouping by the same text as the select list only works when query is a
                        ' plain comma-separated list of columns. For example, CConta, NConta gives
                        ' GROUP BY CConta, NConta.
                        sql = "SELECT " & query & " FROM CX_CONTA " & sWhere &
                            " GROUP BY " & query
                    End If

                End If

                .CommandText = sql


            End With


            da = New OleDb.OleDbDataAdapter(Command)

            Dt = New DataTable()
            da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            ' The caller receives a plain Exception carrying only the original message.
            Throw New Exception(ex.Message)
        Finally

            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If

            ' Command is set to Nothing here, so a second call on the same instance has no command
            ' to configure.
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
