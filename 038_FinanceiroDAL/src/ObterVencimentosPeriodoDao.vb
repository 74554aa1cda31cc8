' Totals the Saldo of payables (APAGAR) and receivables (AReceber) that are due today or earlier.
' Both sums come back in one DataSet table, one row labelled 'A Pagar' and one 'A Receber' in
' XValor. Today's date goes into the SQL as a #MM/dd/yyyy# literal, and the connection, adapter
' and command are released in Finally.
Imports System.Data.OleDb
Public Class ObterVencimentosPeriodoDao
    Dim Ds As DataSet
    Dim Command As New OleDbCommand
    Dim _oledap As OleDbDataAdapter = Nothing

    Public Function ObterVencimentoPeriodo() As DataSet
        Try
            Dim datapesquisa As String = ""
            Dim dataFinal As Date = DateValue(Date.Now)
            datapesquisa = "#" & dataFinal.ToString("MM/dd/yyyy") & "#"

            Command = New OleDbCommand
            Loguin.DAL.Conexao.Conectar()
            Command.Connection = Loguin.DAL.Conexao.connection
            Dim Sql As String = ""
            ' A side with no due rows gives a Null Valor, because Sum over no rows is Null.
            Sql = " Select Sum(Apagar.Saldo) as Valor,'A Pagar' as XValor from APAGAR WHERE Apagar.DVenc <= " & datapesquisa & " UNION Select Sum(AReceber.Saldo) as Valor, 'A Receber' as XValor  from AReceber WHERE AReceber.DVenc <= " & datapesquisa
            Command.CommandText = Sql
            _oledap = New OleDbDataAdapter(Command)
            Ds = New DataSet
            _oledap.Fill(Ds)
            Command.Dispose()
            Return Ds
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If _oledap IsNot Nothing Then
                _oledap.Dispose()
                _oledap = Nothing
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
