' Lists open cash-register days of type CAIXA, for one register or for all, with their credit and
' debit totals and the balance to close. One grouped query over CX_CAIXA is built with today's
' date as a #MM/dd/yyyy# literal. The result is filled into a DataTable and returned, and the
' connection, adapter and command are released in Finally.
Imports System.Data.OleDb
Public Class VerificaCaixasAbertoUsuarioDao
    Dim dt As DataTable


    Dim Command As New OleDbCommand
    Dim _oledap As OleDbDataAdapter = Nothing

    ''' <summary>
    ''' By default only days before today are returned; passing any deHoje value, True or False,
    ''' includes today, because the code tests only whether a value is present.
    ''' </summary>
    Public Function VerificaCaixasAbertoUsuarioBo(ByVal CCx As Integer, Optional deHoje As Boolean? = Nothing) As DataTable
        Try
            dt = Nothing
            Command = New OleDbCommand
            Loguin.DAL.Conexao.Conectar()
            Command.Connection = Loguin.DAL.Conexao.connection
            Dim Sql As String = ""
            Dim datapesquisa As String = ""

            Dim dataFinal As Date = FormatDateTime(Date.Now, DateFormat.ShortDate)
            datapesquisa = "#" & dataFinal.ToString("MM/dd/yyyy") & "#"
            Dim Operador As String = " < "
            If deHoje IsNot Nothing Then
                Operador = " <= "
            End If

            ' A CCx of zero or less drops the register filter and returns open days for every
            ' register.
            If CCx > 0 Then
                ' Rows are grouped per register, movement date, Desab and Tipo; SALDO_FECHAR is
                ' opening plus credits minus debits, e.g. 100 opening, 50 credit and 30 debit give
                ' 120, and Desab = False keeps only days still open.
                Sql = "SELECT CX_CAIXA.CCx, CX_CAIXA.DMOv, CX_CAIXA.Desab, Sum(CX_CAIXA.Credito) AS SomaDeCredito, Sum(CX_CAIXA.Debito) AS SomaDeDebito,  " & _
                                  " (Sum(CX_CAIXA.SaldoAbertura) +  (Sum(CX_CAIXA.Credito)  - Sum(CX_CAIXA.Debito))) as SALDO_FECHAR, First(CX_CAIXA.Id) AS PrimeiroDeId, (Sum([CX_CAIXA].[SaldoAbertura])) AS SALDO_ABERTURA, CX_CAIXA.Tipo " & _
                                  " From CX_CAIXA " & _
                                  " Group By CX_CAIXA.CCx, CX_CAIXA.DMOv, CX_CAIXA.Desab, CX_CAIXA.Tipo " & _
                                  " HAVING(((CX_CAIXA.CCx) = " & CCx & " ) And ((CX_CAIXA.DMOv) " & Operador & datapesquisa & ") And ((CX_CAIXA.Desab) = False)  AND ((CX_CAIXA.Tipo)='CAIXA'))"
            Else
                Sql = "SELECT CX_CAIXA.CCx, CX_CAIXA.DMOv, CX_CAIXA.Desab, Sum(CX_CAIXA.Credito) AS SomaDeCredito, Sum(CX_CAIXA.Debito) AS SomaDeDebito,  " & _
                                  " (Sum(CX_CAIXA.SaldoAbertura) +  (Sum(CX_CAIXA.Credito)  - Sum(CX_CAIXA.Debito))) as SALDO_FECHAR, First(CX_CAIXA.Id) AS PrimeiroDeId, (Sum([CX_CAIXA].[SaldoAbertura])) AS SALDO_ABERTURA, CX_CAIXA.Tipo " & _
                                  " From CX_CAIXA " & _
                                  " Group By CX_CAIXA.CCx, CX_CAIXA.DMOv, CX_CAIXA.Desab, CX_CAIXA.Tipo " & _
                                  " HAVING((CX_CAIXA.DMOv) " & Operador & datapesquisa & ") And ((CX_CAIXA.Desab) = False)  AND ((CX_CAIXA.Tipo)='CAIXA')"

            End If
            Command.CommandText = Sql
            _oledap = New OleDbDataAdapter(Command)
            dt = New DataTable
            _oledap.Fill(dt)
            Command.Dispose()
            Return dt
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
