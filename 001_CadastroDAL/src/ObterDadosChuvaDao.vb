' Reads rain records from Pluvi, ordered by Data_Chuva and optionally limited to a date range and
' to a talhao text. The WHERE clause is built from pairs of column text and value in arrCampos. An
' adapter then fills a DataTable on the shared Loguin.DAL connection, and Finally releases the
' adapter, command and connection.
Imports System.Data.OleDb
Public Class ObterDadosChuvaDao
    Dim Dt As DataTable
    Private Command As New OleDbCommand
    Dim da As New OleDbDataAdapter
    Public Function ObterDadosChuva(Optional ByVal talhao As String = "", Optional ByVal dInicio As Date? = Nothing, Optional ByVal dTFim As Date? = Nothing) As DataTable
        Try
            Dim strSQL As String = ""
            With Command
                Loguin.DAL.Conexao.Conectar()
                Command.Connection = Loguin.DAL.Conexao.connection
                .CommandType = CommandType.Text
                Dim arrCampos(14, 1)
                Dim Contador As Integer = 0
                Dim Filtro As Object = ""
                ' The date range applies only when both ends are given; if either end is missing,
                ' no date filter is added.
                If (dTFim.HasValue AndAlso dInicio.HasValue) Then
                    Dim Data_Inicio As String = ""
                    ' Going through FormatDateTime and back to Date keeps just the day, so the
                    ' range compares whole days.
                    Dim DataI As Date = FormatDateTime(dInicio.Value, vbShortDate)
                    Dim Data_Fim As String = ""
                    Dim DataF As Date = FormatDateTime(dTFim.Value, vbShortDate)
                    arrCampos(0, 0) = "Data_Chuva Between "
                    If (IsDate(dInicio) AndAlso IsDate(dTFim)) Then
                        arrCampos(0, 1) = ""
                        ' The dates are written into the SQL as Access #month/day/year# literals
                        ' rather than as parameters, and Between includes both ends.
                        Data_Inicio = "#" & DataI.ToString("MM/dd/yyyy") & "#"
                        Data_Fim = "#" & DataF.ToString("MM/dd/yyyy") & "#"
                        arrCampos(0, 1) = Data_Inicio & " and " & Data_Fim
                    Else
                        arrCampos(0, 1) = ""
                        arrCampos(1, 1) = ""
                    End If
                Else
                    arrCampos(0, 1) = ""
                    arrCampos(1, 1) = ""
                End If

                arrCampos(1, 0) = "TALHAO like "
                If talhao.Trim <> "" Then
                    arrCampos(1, 1) = "@TALHAO"
                    ' OleDb binds by position and ignores the @TALHAO name. This is the only
                    ' parameter, so the date literal before it does not shift the binding. The
                    ' value is wrapped in % for a contains match.
                    .Parameters.Add("@TALHAO", OleDbType.Char).Value = "%" & talhao.ToString & "%"
                Else
                    arrCampos(1, 1) = ""
                End If

                Dim l As Integer
                For l = 0 To 2
                    If arrCampos(l, 1) <> "" Then
                        Contador = Contador + 1
                        Filtro = Filtro & arrCampos(l, 0) & arrCampos(l, 1) & " And "
                    End If
                Next
                If Filtro.ToString <> "" Then
                    ' The five characters removed are the trailing " And " left by the loop.
                    Filtro = "WHERE " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Filtro, Len(Filtro) - 5)
                End If
                strSQL = "Select * from Pluvi " & Filtro & " order by Data_Chuva ASC"
                .CommandText = strSQL
            End With
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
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
            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function
End Class
