' Reads the closing balance of the most recently closed cash record for one register and returns
' 0.0 when none exists.
Imports System.Data.OleDb
Public Class UltimoCaixaFechadoUsuarioDao
    Dim Command As New OleDbCommand


    ''' <summary>
    ''' Because of TOP 1 the loop runs at most once, so the starting 0.0 is returned when no closed
    ''' record matches.
    ''' </summary>
    Public Function UltimoCaixaFechadoUsuario(ByVal CCx As Integer) As Double
        Dim SaldoTotalEncerramento As Double = 0.0
        Try
            Command = New OleDbCommand
            Loguin.DAL.Conexao.Conectar()
            Command.Connection = Loguin.DAL.Conexao.connection
            Dim Sql As String = ""
            ' Desab=True marks a closed record, and ordering by Id descending with TOP 1 picks the
            ' newest; a Null SaldoTotalEncerramento makes CDbl throw, and that error is rethrown
            ' with its message.
            Sql = "SELECT TOP 1 CX_CAIXA.CCx, CX_CAIXA.Desab, CX_CAIXA.Id, CX_CAIXA.SaldoTotalEncerramento  as SomaDeSaldoTotalEncerramento FROM CX_CAIXA WHERE (((CX_CAIXA.CCx)=" & CCx & ") AND ((CX_CAIXA.Desab)=True))  ORDER BY CX_CAIXA.Id DESC"
            Command.CommandText = Sql
            Dim dr As OleDbDataReader = Command.ExecuteReader()
            Do While dr.Read
                SaldoTotalEncerramento = CDbl(dr("SomaDeSaldoTotalEncerramento"))
            Loop
            dr.Close()
            Command.Dispose()
            Return SaldoTotalEncerramento
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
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
