' Counts Apagar rows against a reference day and returns one row with the overall count and how
' many fall due before, on and after that day. When no date is passed, the reference is today.
Imports System.Data.OleDb
Imports Key_Entidades.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL
Public Class ObterPagarVencido_VenceHoje_AvencerDao
    Dim dt As DataTable
    Dim Command As New OleDbCommand
    Dim _oledap As OleDbDataAdapter = Nothing

    ''' <summary>
    ''' The reference day is inlined as a month-first # literal with its time dropped. Only the Else
    ''' branch uses dataParametro, and the If branch uses Date.Now.
    ''' </summary>
    Public Function ObterPagarVencido_VenceHoje_Avencer(Optional dataParametro As Date? = Nothing) As DataTable


        Try
            dt = Nothing
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sql As String = ""
            If Not dataParametro.HasValue Then
                Dim ssData As String = ""
                Dim Data As Date = FormatDateTime(Date.Now, DateFormat.ShortDate)
                ssData = "#" & Data.ToString("MM/dd/yyyy") & "#"
                ' Each IIf yields 1 or 0 per row and Sum adds them up. Three rows due earlier, two
                ' on the day and five later therefore give 3, 2 and 5, alongside a TOTAL GERAL of
                ' 10.
                sql = "SELECT Count(*) AS [TOTAL GERAL], Sum(IIf([Apagar].[DVenc]<" & ssData & ",1,0)) AS [TOTAL VENCIDO],  Sum(IIf([Apagar].[DVenc]=" & ssData & ",1,0)) AS [VENCE HOJE], Sum(IIf([Apagar].[DVenc]>" & ssData & ",1,0)) AS [A VENCER] " &
                       " FROM Apagar;"
            Else
                Dim ssData As String = ""
                Dim Data As Date = FormatDateTime(dataParametro.Value, DateFormat.ShortDate)
                ssData = "#" & Data.ToString("MM/dd/yyyy") & "#"
                sql = "SELECT Count(*) AS [TOTAL GERAL], Sum(IIf([Apagar].[DVenc]< " & ssData & ",1,0)) AS [TOTAL VENCIDO],  Sum(IIf([Apagar].[DVenc]= " & ssData & " ,1,0)) AS [VENCE HOJE], Sum(IIf([Apagar].[DVenc]> " & ssData & " ,1,0)) AS [A VENCER] " &
                       " FROM Apagar;"
            End If


            Command.CommandText = (sql)

            _oledap = New OleDbDataAdapter(Command)
            dt = New DataTable
            _oledap.Fill(dt)
            Command.Dispose()
            Return dt

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not _oledap Is Nothing Then
                _oledap.Dispose()
                _oledap = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            System.GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
End Class
