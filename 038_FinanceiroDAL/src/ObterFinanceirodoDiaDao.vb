' Builds the day's financial summary for charts: one row each for amounts payable and receivable
' falling due today, and for amounts paid and received today, each labelled in XValor. Today's
' date is written as an Access #MM/dd/yyyy# literal into all four branches of a UNION. The result
' is filled into a DataSet.
Imports System.Data.OleDb
Imports Loguin.DAL
Public Class ObterFinanceirodoDiaDao

    Private Ds As DataSet
    Private _oledap As OleDbDataAdapter = Nothing
    Private Command As New OleDbCommand

    Public Function ObterFinanceiroDiaGraficos() As DataSet

        Try

            Dim DataMov As String = ""
            ' DateValue keeps only the date part of the current time, so the literal names today's
            ' date.
            Dim DDataServ As Date = DateValue(Date.Now)
            DataMov = "#" & DDataServ.ToString("MM/dd/yyyy") & "#"

            Command = New OleDb.OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sqlstr As String = ""

            ' The four labels differ, so UNION keeps all four rows. A table with no matching rows
            ' gives Null in Valor rather than 0, since Sum over no rows is Null.
            sqlstr = " Select Sum(Apagar.Saldo) as Valor,'A Pagar' as XValor " & _
                     " from APAGAR WHERE Apagar.DVenc = " & DataMov & _
                     " UNION Select Sum(AReceber.Saldo) as Valor, 'A Receber' as XValor " & _
                     " from AReceber WHERE AReceber.DVenc = " & DataMov & _
                     " UNION Select Sum(CX_PAGAS.Pago) as Valor, 'Pagas' as XValor" & _
                     " from CX_PAGAS WHERE CX_PAGAS.DMov = " & DataMov & _
                     " UNION Select Sum(CX_RECEBIDAS.Recebido) as Valor,'Recebidas' as XValor  " & _
                     " from CX_RECEBIDAS WHERE CX_RECEBIDAS.DMov = " & DataMov

            Command.CommandText = sqlstr
            _oledap = New OleDbDataAdapter(Command)
            Ds = New DataSet
            _oledap.Fill(Ds)
            Command.Dispose()
            Return Ds

        Catch ex As Exception
            ' Callers receive a new Exception holding only the original message.
            Throw New Exception(ex.Message)

        Finally
            If Not IsNothing(_oledap) Then
                _oledap.Dispose()
                _oledap = Nothing
            End If
            If Not IsNothing(Command) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try

    End Function

End Class
