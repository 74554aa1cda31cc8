' Searches the NCM table by substring on code, description and the PIS and COFINS code columns,
' returning matching rows as a DataTable ordered by NCM. Each non-blank filter adds a LIKE
' condition and a positional parameter. The finally block disposes the adapter and command and
' disconnects, so an instance handles one call.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL

Public Class ObterRelacaoNCMDao

    Dim Dt As DataTable
    Private Command As New OleDb.OleDbCommand
    Private da As New OleDb.OleDbDataAdapter

    ''' <summary>
    ''' NCM has no default and is trimmed, so callers must pass a string, possibly empty, rather
    ''' than Nothing. The other filters default to empty and then add no condition.
    ''' </summary>
    Public Function ObterRelacaoNCM(NCM As String, Optional NNCM As String = "", Optional CSTPIS As String = "", Optional CSTCOFINS As String = "") As DataTable
        Dim Ok As Boolean = False
        Try
            Dim sql As String = ""

            With Me.Command
                Conectar()
                .Connection = connection
                .CommandType = CommandType.Text

                Dim Filtro As Object(,) = New Object(4, 1) {}

                Dim iX As Integer = 0
                Dim sWhere As Object = ""

                Filtro(0, 0) = "NCM Like"
                If NCM.Trim <> "" Then
                    Filtro(0, 1) = "@NCM"
                    .Parameters.Add("@NCM", OleDb.OleDbType.Char).Value = "%" & NCM.Trim & "%"
                Else
                    Filtro(0, 1) = ""
                End If

                Filtro(1, 0) = "NNCM Like"
                If NNCM.Trim <> "" Then
                    Filtro(1, 1) = "@NNCM"
                    .Parameters.Add("@NNCM", OleDb.OleDbType.Char).Value = "%" & NNCM.Trim & "%"
                Else
                    Filtro(1, 1) = ""
                End If

                Filtro(2, 0) = "CPis Like"
                If CSTPIS.Trim <> "" Then
                    Filtro(2, 1) = "@CSTPIS"
                    .Parameters.Add("@CSTPIS", OleDb.OleDbType.Char).Value = "%" & CSTPIS.Trim & "%"
                Else
                    Filtro(2, 1) = ""
                End If

                Filtro(3, 0) = "CCofins Like"
                If CSTCOFINS.Trim <> "" Then
                    Filtro(3, 1) = "@CSTCOFINS"
                    .Parameters.Add("@CSTCOFINS", OleDb.OleDbType.Char).Value = "%" & CSTCOFINS.Trim & "%"
                Else
                    Filtro(3, 1) = ""
                End If

                ' Row 4 is never set, so at most four conditions are joined. For example, NCM 1234
                ' and CSTPIS 01 give WHERE NCM Like@NCM AND CPis Like@CSTPIS with values %1234%
                ' and %01%, bound in that order.
                For w = 0 To 4
                    If Filtro(w, 1) <> "" Then
                        iX = iX + 1
                        sWhere = sWhere & Filtro(w, 0) & Filtro(w, 1) & " AND "
                    End If
                Next

                If sWhere.ToString <> "" Then
                    sWhere = "WHERE " & Left(sWhere, Len(sWhere) - 5)
                End If


                ' With every filter blank, the WHERE clause is omitted and the whole table is
                ' returned.
                sql = "Select * From NCM " & sWhere &
                          " order By NCM.NCM"

                .CommandText = sql


            End With


            da = New OleDb.OleDbDataAdapter(Command)

            Dt = New DataTable()
            da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            ' Only the message survives into the rethrown plain Exception.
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
            Desconectar()

        End Try

    End Function




End Class
