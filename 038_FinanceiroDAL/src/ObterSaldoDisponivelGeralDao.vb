' Builds a financial summary as a single DataSet of 19 named tables, all read from one
' Access-style database through the shared Conexao connection. It starts with running balances up
' to a cutoff date for the cash register, safe and bank accounts, plus a count of pending cheques.
' It then adds monthly credit and debit series for the cutoff year, receivable sums split into age
' brackets, payable and receivable totals with their overdue part, and the movements dated after
' the cutoff. Every query reuses one OleDbCommand and a fresh adapter, and the Finally block
' releases both and disconnects on success or failure.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Loguin.DAL


''' <summary>
''' Data-access class with a single entry point; the three fields below are shared by every call on
''' the same instance.
''' </summary>
Public Class ObterSaldoDisponivelGeralDao

    ''' <summary>
    ''' Holds the DataSet returned by the most recent call, which is the same object the method
    ''' returns.
    ''' </summary>
    Dim Ds As DataSet
    ''' <summary>
    ''' Reassigned for each query; the Finally block disposes the last one and sets it back to
    ''' Nothing.
    ''' </summary>
    Dim _oledap As OleDb.OleDbDataAdapter = Nothing
    ''' <summary>
    ''' Replaced at the start of each call, then disposed and cleared in Finally, so a later call
    ''' never reuses a disposed command.
    ''' </summary>
    Dim Command As OleDbCommand = New OleDbCommand

    ''' <summary>
    ''' AteAData is the cutoff date as text parsed under the current culture; cbco is an optional
    ''' bank code, and zero or a negative value means all banks. Callers can read tables by index (0
    ''' to 18) or by the names assigned below.
    ''' </summary>
    Public Function ObterSaldoDisponivelGeral(ByVal AteAData As String, Optional ByVal cbco As Int32 = 0) As DataSet

        Try
            Dim ChamarAteData As String = ""
            Dim DateTeste As DateTime
            ' DateValue throws on text it cannot read as a date; the Catch below turns that into a
            ' plain Exception carrying the same message.
            DateTeste = DateValue(AteAData)

            ' Jet date literals are read month first, whatever the machine's culture, so day 5 of
            ' month 3 becomes #03/05/ followed by the four-digit year and a closing #.
            ChamarAteData = "#" & DateTeste.ToString("MM/dd/yyyy") & "#"

            Dim DsSaldosDisponiveis As New DataSet
            Dim Dt As New DataTable

            ' A new command per call; it is bound to the connection opened just below.
            Command = New OleDbCommand

            'abre conecxao 
            Conexao.Conectar()
            ' Every later query runs on this connection, so Conexao.Conectar has to succeed before
            ' any SQL is set.
            Command.Connection = Conexao.connection

            Dim Sql As String = ""
            'For?ando o Saldo para todos os Caixas j? que SEMPRE ? Caixa 0 o Principal na maioria das vazes.


            '-----------------------------------------------------------
            '-----------------INICIAR QUERYS PARA SALDOS----------------
            '-----------------------------------------------------------
            Sql = "SELECT (Sum(CX_CAIXA.Credito)) AS SomaDeCredito, (Sum(CX_CAIXA.Debito)) AS SomaDeDebito, (SomaDeCredito - SomaDeDebito) as SaldoCaixa" _
       & "  FROM CX_CAIXA where TIPO ='CAIXA'  and DEmis <= " & ChamarAteData
            ' Access lets SaldoCaixa reuse the SomaDeCredito and SomaDeDebito aliases in the same
            ' SELECT. Only rows with TIPO 'CAIXA' dated on or before the cutoff are counted.
            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)
            DsSaldosDisponiveis.Tables.Add(Dt)
            ' Each TableName is set through the index of the table just added, so the Add calls
            ' must keep this order; adding a table earlier would shift every index after it.
            DsSaldosDisponiveis.Tables(0).TableName = "CX_CAIXA"

            '-----------| COFRES |-------------
            Dt = New DataTable
            ' The '0.00' columns only reserve text slots. They are overwritten further down with
            ' the safe's debit sum and balance, which come from a second query.
            Sql = "SELECT Sum(CX_Cofre.Valor) AS SomaDeCredito,'0.00' as SomaDeDebito" & _
            ", '0.00' as SaldoCofre" & _
                    " FROM CX_Cofre" & _
                    " WHERE CX_Cofre.DC='C' and Dmov <= " & ChamarAteData

            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)

            'Retirada dos Cofres do saldo
            Dim DtCofre As New DataTable

            ' Withdrawals from the safe (DC = 'D') up to the cutoff, summed separately and
            ' subtracted from the credits in code.
            Sql = "SELECT Sum(CX_Cofre.Valor) AS SomaDeDebito " & _
                    " FROM CX_Cofre" & _
                    " WHERE CX_Cofre.DC='D' and Dmov <= " & ChamarAteData

            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            DtCofre = New DataTable
            _oledap.Fill(DtCofre)

            Dim SaldoCofreC As Double = 0
            Dim CofreC As Double = 0

            ' An aggregate query with no GROUP BY returns one row even when nothing matches, and
            ' then its sum is Null. ExtencaoSolar.isNumero's result is what gets stored as the
            ' number.
            If Dt.Rows.Count > 0 Then
                CofreC = ExtencaoSolar.isNumero(Dt.Rows(0)("SomaDeCredito").ToString)
            End If
            Dim CofreD As Double = 0

            If DtCofre.Rows.Count > 0 Then
                CofreD = ExtencaoSolar.isNumero(DtCofre.Rows(0)("SomaDeDebito").ToString)

                ' The balance is set only inside this branch, so it stays 0 when DtCofre has no
                ' row. Example: credits 1500 and debits 400 give 1100.
                SaldoCofreC = CofreC - CofreD
            End If

            ' FormatNumber writes the values as text with two decimals in the current culture's
            ' separators, which fits the text columns created by the '0.00' literals.
            Dt.Rows(0)("SomaDeDebito") = FormatNumber(CofreD, 2)
            Dt.Rows(0)("SaldoCofre") = FormatNumber(SaldoCofreC, 2)

            DsSaldosDisponiveis.Tables.Add(Dt)
            ' Table 1 keeps the credit sum from SQL and the debit and balance computed above.
            DsSaldosDisponiveis.Tables(1).TableName = "CX_COFRE"

            '---------------------------
            '-------BANCOS--------------
            '---------------------------
            Dt = New DataTable

            ' Bank balances count only entries whose clearing date DComp is set and on or before
            ' the cutoff. A positive cbco restricts them to that one bank.
            If cbco <= 0 Then

                Sql = "SELECT Sum(CX_BANCO.Credito) AS SomaDeCredito, Sum(CX_BANCO.Debito) AS SomaDeDebito, (SomaDeCredito-SomaDeDebito) AS SaldoBanco " & _
                      " FROM CX_BANCO where DComp <= " & ChamarAteData & " and CX_BANCO.DComp Is Not Null "

            Else

                ' cbco is an Int32 joined straight into the text, so only a number can appear in
                ' the filter.
                Sql = "SELECT Sum(CX_BANCO.Credito) AS SomaDeCredito, Sum(CX_BANCO.Debito) AS SomaDeDebito, (SomaDeCredito-SomaDeDebito) AS SaldoBanco " & _
                         " FROM CX_BANCO where DComp <= " & ChamarAteData & " and CX_BANCO.DComp Is Not Null and CX_BANCO.CBco=" & cbco

            End If


            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)

            DsSaldosDisponiveis.Tables.Add(Dt)
            ' Table 2 holds the bank credit and debit sums and SaldoBanco for the chosen bank or
            ' for all banks.
            DsSaldosDisponiveis.Tables(2).TableName = "CX_BANCO"

            '------------------------------
            '--------PERDAS CHEQUES----------
            '------------------------------

            Dt = New DataTable
            Dim DtPerdidos As New DataTable

            ' Cheques with no DEnv and Desab false give the total still held; the placeholder
            ' column receives the sum of disabled ones below. Neither query depends on the cutoff
            ' date.
            Sql = "SELECT Sum(CX_CHEQUE.Valor) AS SomaDeValorTotal, '0.00' as SomaDeValorPerdido" & _
                "  FROM CX_CHEQUE" & _
                " WHERE CX_CHEQUE.DEnv Is Null and Desab=false"

            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)

            DtPerdidos = New DataTable

            ' The same unsent cheques, but with Desab true, summed as the lost value.
            Sql = "SELECT Sum(CX_CHEQUE.Valor) AS SomaDeValorPerdido" & _
                "  FROM CX_CHEQUE" & _
                " WHERE CX_CHEQUE.DEnv Is Null and Desab=true"

            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            DtPerdidos = New DataTable
            _oledap.Fill(DtPerdidos)

            Dim Perdidos As Double = 0

            If DtPerdidos.Rows.Count > 0 Then
                Perdidos = ExtencaoSolar.isNumero(DtPerdidos.Rows(0)("SomaDeValorPerdido").ToString)
            End If

            ' Row 0 exists because of the ungrouped aggregate, so the lost sum is written into the
            ' first query's row as text with two decimals.
            Dt.Rows(0)("SomaDeValorPerdido") = FormatNumber(Perdidos, 2)

            DsSaldosDisponiveis.Tables.Add(Dt)
            ' From here on, each block follows the same pattern: set the SQL, fill a new table,
            ' add it and name it.
            DsSaldosDisponiveis.Tables(3).TableName = "CX_CHEQUE"

            '------------------------------
            '--------GRAFICO CAIXA----------
            '------------------------------

            Sql = "SELECT Year(DEmis) AS ANO, Month(DEmis) AS MES," & _
                    " Sum(TUDO.TOTAL_CREDITO) AS SOMA_CREDITO," & _
                    " Sum(TUDO.TOTAL_DEBITO) AS SOMA_DEBITO," & _
                    " (SOMA_CREDITO-SOMA_DEBITO) AS CALCULAR_SALDO " & _
                    " FROM [SELECT TIPO, DEmis, SUM(CX_CAIXA.Credito) + SUM(CX_CAIXA.SaldoAbertura) AS TOTAL_CREDITO , SUM(CX_CAIXA.Debito) + SUM(CX_CAIXA.SaldoTotalEncerramento)  AS TOTAL_DEBITO, " & _
                    " ((SUM(CX_CAIXA.Credito)  + SUM(CX_CAIXA.SaldoAbertura)) -  (SUM(CX_CAIXA.Debito) + SUM(CX_CAIXA.SaldoTotalEncerramento))) as CALCULAR_SALDO " & _
                    " FROM CX_CAIXA" & _
                    " GROUP BY DEmis,TIPO]. AS TUDO " & _
                    " GROUP BY TIPO , Year(DEmis), Month(DEmis), Year([DEmis]) " & _
                    " HAVING TIPO ='CAIXA' and (((Year([DEmis]))=" & Year(AteAData.PadRight(4)) & "))"

            ' The bracketed "[...]. AS TUDO" is Jet's derived-table syntax. Each day's credits
            ' include SaldoAbertura and its debits include SaldoTotalEncerramento, then the inner
            ' totals are summed per month of the cutoff year. Year() turns the padded text into a
            ' date and takes its year.
            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)

            DsSaldosDisponiveis.Tables.Add(Dt)
            ' Table 4 has one row per month of the cutoff year that has cash entries, with credit,
            ' debit and the difference.
            DsSaldosDisponiveis.Tables(4).TableName = "CX_CAIXA_GRAFICO"

            '------------------------------
            '--------GRAFICO COFRES-------
            '------------------------------

            Sql = "SELECT DC,Year(DMov) AS ANO, Month(DMov) AS MES," & _
                    " Sum(TUDO.TOTAL_CREDITO) AS SOMA_CREDITO," & _
                     " '0.00' AS SOMA_DEBITO," & _
                    " (SOMA_CREDITO-SOMA_DEBITO) AS CALCULAR_SALDO " & _
                    " FROM [SELECT CX_COFRE.DC, DMov, SUM(CX_COFRE.Valor) AS TOTAL_CREDITO , '0.00' AS TOTAL_DEBITO, " & _
                        "(SUM(CX_COFRE.Valor) - 0) as CALCULAR_SALDO " & _
                    " FROM CX_COFRE" & _
                    " GROUP BY DMov,DC]. AS TUDO " & _
                    " GROUP BY DC,Year(DMov), Month(DMov), Year([DMov]) " & _
                    " HAVING (((Year([DMov]))=" & Year(AteAData.PadRight(4)) & ") and DC ='C');" & _
                      "  UNION " & _
                       " SELECT DC,Year(DMov) AS ANO, Month(DMov) AS MES," & _
                    "  '0.00' AS SOMA_CREDITO," & _
                    "Sum(TUDO.TOTAL_DEBITO) AS SOMA_DEBITO," & _
                    " (SOMA_DEBITO-SOMA_CREDITO) AS CALCULAR_SALDO " & _
                    " FROM [SELECT CX_COFRE.DC, DMov, '0.00' AS TOTAL_CREDITO, SUM(CX_COFRE.Valor) AS TOTAL_DEBITO, " & _
                       "(SUM(CX_COFRE.Valor) - 0) as CALCULAR_SALDO " & _
                    " FROM CX_COFRE" & _
                    " GROUP BY DMov,DC]. AS TUDO " & _
                    " GROUP BY DC,Year(DMov), Month(DMov), Year([DMov]) " & _
                    " HAVING (((Year([DMov]))=" & Year(AteAData.PadRight(4)) & ") and DC ='D');"

            ' Two grouped halves joined by UNION. Safe credits ('C') come back as SOMA_CREDITO
            ' with debit '0.00', and safe debits ('D') come back the other way round, so each
            ' month can give two rows told apart by DC.
            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)

            DsSaldosDisponiveis.Tables.Add(Dt)
            ' For the debit rows, CALCULAR_SALDO is debit minus the '0.00' credit, so it carries
            ' the withdrawn amount itself.
            DsSaldosDisponiveis.Tables(5).TableName = "CX_COFRE_GRAFICO"

            '---------------------------------
            '-----------BANCOS----------------
            '---------------------------------

            Sql = "SELECT Year(DMov) AS ANO, Month(DMov) AS MES," & _
                    " Sum(TUDO.TOTAL_CREDITO) AS SOMA_CREDITO," & _
                    " Sum(TUDO.TOTAL_DEBITO) AS SOMA_DEBITO," & _
                    " (SOMA_CREDITO-SOMA_DEBITO) AS CALCULAR_SALDO " & _
                    " FROM [SELECT  DMov, SUM(CX_BANCO.Credito) AS TOTAL_CREDITO , SUM(CX_BANCO.Debito) AS TOTAL_DEBITO, " & _
                    "(SUM(CX_BANCO.Credito) -  SUM(CX_BANCO.Debito) ) as CALCULAR_SALDO" & _
                    "  FROM CX_BANCO" & _
                    " GROUP BY DMov]. AS TUDO " & _
                    " GROUP BY Year(DMov), Month(DMov), Year([DMov]) " & _
                    " HAVING (((Year([DMov]))=" & Year(AteAData.PadRight(4)) & "));"

            ' Bank movements are grouped by DMov, not by the clearing date DComp that the balance
            ' queries use, and the cbco filter is not applied here.
            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)

            DsSaldosDisponiveis.Tables.Add(Dt)
            ' Table 6 has monthly bank credit, debit and difference for the cutoff year.
            DsSaldosDisponiveis.Tables(6).TableName = "CX_BANCOS_GRAFICO"

            '---------------------------------
            '-----------CAIXA----------------
            '---------------------------------

            Sql = "SELECT Year(DMov) AS ANO, Month(DMov) AS MES," & _
                " Sum(TUDO.TOTAL_CREDITO) AS SOMA_CREDITO," & _
                    " Sum(TUDO.TOTAL_DEBITO) AS SOMA_DEBITO, DC" & _
                            "   FROM [SELECT 'C' as DC, DMov, SUM(CX_RECEBIDAS.Recebido) AS TOTAL_CREDITO ,'0.00' AS TOTAL_DEBITO" & _
                            "  FROM CX_RECEBIDAS" & _
                             " GROUP BY DMov]. AS TUDO " & _
                             "  GROUP BY DC, Month(DMov),Year(DMov)   " & _
                             " HAVING Year(DMov)=" & Year(AteAData.PadRight(4)) _
                             & " UNION  " & _
                             " SELECT Year(DMov) AS ANO, Month(DMov) AS MES," & _
                                         " Sum(TUDO.TOTAL_CREDITO) AS SOMA_CREDITO," & _
                                         " Sum(TUDO.TOTAL_DEBITO) AS SOMA_DEBITO, DC" & _
                                        "   FROM [SELECT 'D' as DC  , DMov, '0.00' AS TOTAL_CREDITO , SUM(CX_PAGAS.pago) AS TOTAL_DEBITO" & _
                                       "  FROM CX_PAGAS" & _
                                        " GROUP BY DMov]. AS TUDO " & _
                                       "  GROUP BY DC, Month(DMov),Year(DMov)   " & _
                                       " HAVING Year(DMov)=" & Year(AteAData.PadRight(4)) & ";"

            ' Amounts received (CX_RECEBIDAS) are tagged 'C' and amounts paid (CX_PAGAS) are
            ' tagged 'D'. The union gives up to two rows per month of the cutoff year, each with
            ' the other side set to the '0.00' text.
            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)

            DsSaldosDisponiveis.Tables.Add(Dt)
            ' Table 7 mixes both kinds of row. Consumers separate receipts from payments by the DC
            ' column.
            DsSaldosDisponiveis.Tables(7).TableName = "RECEITAS_DESPESAS_GRAFICO"

            '------------------------------
            '--------ARECEBER PERIODO------
            '------------------------------
            Dim DataInicialSql As String = ""
            Dim DataDiaUltimoMes As String = ""
            Dim DataDiaPrimeiroAtualMenos30 As String = ""
            Dim DataDiaPrimeiroAtualMenos60 As String = ""
            Dim DataDiaPrimeiroAtualMenos90 As String = ""
            Dim DataDiaPrimeiroAtualMenos120 As String = ""

            ' DateAdd returns a Date that is stored in a String, then reformatted as a short date,
            ' then parsed again by DateValue below; each step uses the current culture's date
            ' format.
            DataDiaPrimeiroAtualMenos30 = DateAdd("d", -30, ExtencaoSolar.PrimeiroDiaMes(CDate(AteAData)))
            DataDiaPrimeiroAtualMenos30 = FormatDateTime(DataDiaPrimeiroAtualMenos30, DateFormat.ShortDate)

            Dim DataInicial1a30 As DateTime
            Dim DataFinal1a30 As DateTime

            DataInicial1a30 = DateValue(DataDiaPrimeiroAtualMenos30)

            DataInicialSql = "#" & DataInicial1a30.ToString("MM/dd/yyyy") & "#"


            ' The end of the first bracket is the last day of the cutoff month, as given by
            ' ExtencaoSolar.UltimoDiaMes.
            DataDiaUltimoMes = ExtencaoSolar.UltimoDiaMes(CDate(AteAData))

            DataDiaUltimoMes = FormatDateTime(DataDiaUltimoMes, DateFormat.ShortDate)

            DataFinal1a30 = DateValue(DataDiaUltimoMes)

            DataDiaUltimoMes = "#" & DataFinal1a30.ToString("MM/dd/yyyy") & "#"

            ' The first column is a constant label named after itself. The sum covers receivables
            ' whose due date falls from 30 days before the first of the cutoff month up to the
            ' month's last day.
            Sql = "SELECT 'De 01 a 30 Dias' as 'De 01 a 30 Dias' , Sum(ARECEBER.Saldo) AS SomaDeSaldo1a30 FROM ARECEBER" & _
                  " HAVING ARECEBER.DVenc Between " & DataInicialSql & " And  " & DataDiaUltimoMes

            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)

            DsSaldosDisponiveis.Tables.Add(Dt)
            ' Tables 8 to 12 are the age brackets in ascending order of age.
            DsSaldosDisponiveis.Tables(8).TableName = "INADI_1_A_30"

            '------------------------------
            '--------ARECEBER 30 - 60------
            '------------------------------

            DataDiaPrimeiroAtualMenos60 = DateAdd("d", -60, ExtencaoSolar.PrimeiroDiaMes(CDate(AteAData)))
            ' Start of the second bracket: 60 days before the first day of the cutoff month.
            DataDiaPrimeiroAtualMenos60 = FormatDateTime(DataDiaPrimeiroAtualMenos60, DateFormat.ShortDate)

            Dim DataInicial31a60 As DateTime
            Dim DataFinal31a60 As DateTime

            DataInicial31a60 = DateValue(DataDiaPrimeiroAtualMenos60)

            DataInicialSql = "#" & DataInicial31a60.ToString("MM/dd/yyyy") & "#"


            ' The end date is 31 days before the first day of the month that holds the start date.
            ' It is worked out from the start, not from the previous bracket.
            DataDiaUltimoMes = DateAdd("d", -31, ExtencaoSolar.PrimeiroDiaMes(CDate(DataDiaPrimeiroAtualMenos60)))

            DataDiaUltimoMes = FormatDateTime(DataDiaUltimoMes, DateFormat.ShortDate)

            DataFinal31a60 = DateValue(DataDiaUltimoMes)

            DataDiaUltimoMes = "#" & DataFinal31a60.ToString("MM/dd/yyyy") & "#"

            Sql = "SELECT 'De 31 a 60 Dias' as 'De 31 a 60 Dias' , Sum(ARECEBER.Saldo) AS SomaDeSaldo31a60 FROM ARECEBER" & _
                  " HAVING ARECEBER.DVenc Between " & DataInicialSql & " And  " & DataDiaUltimoMes

            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)

            DsSaldosDisponiveis.Tables.Add(Dt)
            DsSaldosDisponiveis.Tables(9).TableName = "INADI_31_A_60"

            '------------------------------
            '--------ARECEBER 60-90--------
            '------------------------------

            DataDiaPrimeiroAtualMenos90 = DateAdd("d", -90, ExtencaoSolar.PrimeiroDiaMes(CDate(AteAData)))
            ' Start of the third bracket: 90 days before the first day of the cutoff month.
            DataDiaPrimeiroAtualMenos90 = FormatDateTime(DataDiaPrimeiroAtualMenos90, DateFormat.ShortDate)

            Dim DataInicial61a90 As DateTime
            Dim DataFinal61a90 As DateTime

            DataInicial61a90 = DateValue(DataDiaPrimeiroAtualMenos90)

            DataInicialSql = "#" & DataInicial61a90.ToString("MM/dd/yyyy") & "#"


            ' The end date is 61 days before the first of the month that holds the start, the same
            ' pattern as the 31-day offset above.
            DataDiaUltimoMes = DateAdd("d", -61, ExtencaoSolar.PrimeiroDiaMes(CDate(DataDiaPrimeiroAtualMenos90)))

            DataDiaUltimoMes = FormatDateTime(DataDiaUltimoMes, DateFormat.ShortDate)

            DataFinal61a90 = DateValue(DataDiaUltimoMes)

            DataDiaUltimoMes = "#" & DataFinal61a90.ToString("MM/dd/yyyy") & "#"
            Sql = "SELECT 'De 61 a 90 Dias' as 'De 61 a 90 Dias' , Sum(ARECEBER.Saldo) AS SomaDeSaldo61a90 FROM ARECEBER" & _
                  " HAVING ARECEBER.DVenc Between " & DataInicialSql & " And  " & DataDiaUltimoMes

            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)


            DsSaldosDisponiveis.Tables.Add(Dt)
            DsSaldosDisponiveis.Tables(10).TableName = "INADI_61_A_90"

            '------------------------------
            '--------ARECEBER 90-120-------
            '------------------------------

            Dim DataInicial91a120 As DateTime
            Dim DataFinal91a120 As DateTime

            ' Start of the fourth bracket: 120 days before the first day of the cutoff month.
            DataDiaPrimeiroAtualMenos120 = DateAdd("d", -120, ExtencaoSolar.PrimeiroDiaMes(CDate(AteAData)))
            DataDiaPrimeiroAtualMenos120 = FormatDateTime(DataDiaPrimeiroAtualMenos120, DateFormat.ShortDate)

            DataInicial91a120 = DateValue(DataDiaPrimeiroAtualMenos120)

            DataInicialSql = "#" & DataInicial91a120.ToString("MM/dd/yyyy") & "#"

            ' The end date is 91 days before the first of the month that holds the start.
            DataDiaUltimoMes = DateAdd("d", -91, ExtencaoSolar.PrimeiroDiaMes(CDate(DataDiaPrimeiroAtualMenos120)))

            DataDiaUltimoMes = FormatDateTime(DataDiaUltimoMes, DateFormat.ShortDate)

            DataFinal91a120 = DateValue(DataDiaUltimoMes)

            DataDiaUltimoMes = "#" & DataFinal91a120.ToString("MM/dd/yyyy") & "#"
            Sql = "SELECT 'De 91 a 120 Dias' as 'De 91 a 120 Dias' , Sum(ARECEBER.Saldo) AS SomaDeSaldo91a120 FROM ARECEBER" & _
                  " HAVING ARECEBER.DVenc Between " & DataInicialSql & " And  " & DataDiaUltimoMes

            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)

            DsSaldosDisponiveis.Tables.Add(Dt)
            DsSaldosDisponiveis.Tables(11).TableName = "INADI_91_A_120"

            '------------------------------
            '---------ARECEBER ACIMA-------
            '------------------------------

            Dim DataInicialAcima120 As DateTime

            ' The same 120-day start as the fourth bracket, but used here as an exclusive upper
            ' limit, so this bracket takes everything due strictly before it.
            DataDiaUltimoMes = DateAdd("d", -120, ExtencaoSolar.PrimeiroDiaMes(CDate(AteAData)))
            DataDiaUltimoMes = FormatDateTime(DataDiaUltimoMes, DateFormat.ShortDate)

            DataInicialAcima120 = DateValue(DataDiaUltimoMes)

            DataDiaUltimoMes = "#" & DataInicialAcima120.ToString("MM/dd/yyyy") & "#"
            ' There is no lower limit, so every older receivable is added up.
            Sql = "SELECT 'Acima de 120 Dias' as 'Acima de 120 Dias' , Sum(ARECEBER.Saldo) AS SomaDeSaldoMais120 FROM ARECEBER" & _
                  " HAVING ARECEBER.DVenc < " & DataDiaUltimoMes

            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)

            DsSaldosDisponiveis.Tables.Add(Dt)
            DsSaldosDisponiveis.Tables(12).TableName = "INADI_ACIMA_DE_120"

            '------------------------------
            '--------ARECEBER X APAGAR-----
            '------------------------------


            Dim Data As String = ""
            ' The full cutoff date is re-read after a short-date round trip, so Data ends up
            ' matching ChamarAteData for the same input.
            Dim TmpData As String = AteAData
            TmpData = FormatDateTime(TmpData, DateFormat.ShortDate)

            Dim DateTeste1 As DateTime
            DateTeste1 = DateValue(TmpData)

            Data = "#" & DateTeste1.ToString("MM/dd/yyyy") & "#"
            ' Each half cross-joins two single-row derived tables, the total balance and the
            ' balance due before the cutoff. The APAGAR half and the ARECEBER half each give one
            ' row with TOTAL and VENCIDO.
            Sql = "SELECT Sum(T.SALDO) AS TOTAL, Sum(T2.SALDO2) AS VENCIDO" & _
             " FROM [SELECT SUM(APAGAR.SALDO) AS SALDO " & _
             " FROM APAGAR]. AS T, " & _
             " [SELECT SUM(APAGAR.SALDO) AS SALDO2 FROM APAGAR WHERE APAGAR.DVENC < (" & Data & ")]. AS T2" & _
             " UNION SELECT Sum(T.SALDO) AS TOTAL, Sum(T2.SALDO2) AS VENCIDO" & _
                   " FROM [SELECT SUM(ARECEBER.SALDO) AS SALDO " & _
                    " FROM ARECEBER]. AS T, " & _
                    " [SELECT SUM(ARECEBER.SALDO) AS SALDO2 FROM ARECEBER WHERE ARECEBER.DVENC < (" & Data & ")]. AS T2;"

            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)

            DsSaldosDisponiveis.Tables.Add(Dt)
            ' The statement has no ORDER BY, so nothing fixes which row is payables and which is
            ' receivables.
            DsSaldosDisponiveis.Tables(13).TableName = "PAGAR_X_ARECEBER"


            '-----------------------------------------------------------
            '-----------------Retiradas de Saldo------------------------
            '-----------------------------------------------------------

            '------------------------------
            '----BANCOS Com Pendentes----
            '------------------------------

            Dt = New DataTable

            ' Bank debits whose clearing date falls after the cutoff, meaning money already
            ' committed but not yet reflected in the balance of table 2. The same bank filter
            ' applies.
            If cbco <= 0 Then

                ' DComp Is Not Null is redundant next to the > comparison, because a Null never
                ' passes that comparison.
                Sql = "SELECT   Sum(CX_BANCO.Debito) AS SomaDeDebito" & _
                      "  FROM CX_BANCO where DComp > " & ChamarAteData & " and CX_BANCO.DComp Is Not Null "

            Else

                Sql = "SELECT   Sum(CX_BANCO.Debito) AS SomaDeDebito" & _
                          "  FROM CX_BANCO where DComp > " & ChamarAteData & " and CX_BANCO.DComp Is Not Null and CX_BANCO.CBco=" & cbco

            End If

            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)
  

            DsSaldosDisponiveis.Tables.Add(Dt)
            ' Tables 14 and 15 are the later-clearing debit and credit sums from the banks.
            DsSaldosDisponiveis.Tables(14).TableName = "CX_BANCO_PD"

            '------------------------------
            '----BANCOS Com Compensado----
            '------------------------------

            Dt = New DataTable

            If cbco <= 0 Then

                ' Bank credits that clear after the cutoff, with the same bank filter as the
                ' debits above.
                Sql = "SELECT Sum(CX_BANCO.Credito) AS SomaDeCredito" & _
                      "   FROM CX_BANCO where DComp > " & ChamarAteData & " and CX_BANCO.DComp Is Not Null "

            Else

                Sql = "SELECT Sum(CX_BANCO.Credito) AS SomaDeCredito" & _
                      "   FROM CX_BANCO where DComp > " & ChamarAteData & " and CX_BANCO.DComp Is Not Null and CX_BANCO.CBco=" & cbco

            End If

            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)


            DsSaldosDisponiveis.Tables.Add(Dt)
            DsSaldosDisponiveis.Tables(15).TableName = "CX_BANCO_PC"

            '------------------------------
            '----CAIXA PENDENTES----
            '------------------------------

            Sql = "SELECT Sum(CX_CAIXA.Debito)  AS SomaDeDebito" & _
                  "   FROM CX_CAIXA where TIPO ='CAIXA'  and DEmis > " & ChamarAteData
            ' Cash-register debits dated after the cutoff, which are left out of the balance in
            ' table 0.
            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)


            DsSaldosDisponiveis.Tables.Add(Dt)
            ' Tables 16 and 17 are the later cash-register debits and credits.
            DsSaldosDisponiveis.Tables(16).TableName = "CX_CAIXA_D"

            '------------------------------
            '----CAIXA RECEBIDAS----
            '------------------------------

            Sql = "SELECT  Sum(CX_CAIXA.Credito)  AS SomaDeCredito" & _
                  "  FROM CX_CAIXA where TIPO ='CAIXA'  and DEmis > " & ChamarAteData
            ' Cash-register credits dated after the cutoff.
            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)


            DsSaldosDisponiveis.Tables.Add(Dt)
            DsSaldosDisponiveis.Tables(17).TableName = "CX_CAIXA_C"

            '------------------------------
            '----CAIXA CAIXAS----
            '------------------------------

            Sql = "SELECT CX_CAIXA.CCx, CLIFOR.NCliFor," & _
                    " Sum(CX_CAIXA.Credito) AS SumCredito," & _
                    " Sum(CX_CAIXA.Debito) AS SumDebito, " & _
                    " (SumCredito-SumDebito) AS SaldoCaixa" & _
                    " FROM CX_CAIXA" & _
                    " LEFT JOIN CLIFOR ON CX_CAIXA.CCx = CLIFOR.CCliFor" & _
                    "  WHERE  CX_CAIXA.DEmis <= " & ChamarAteData & _
                    " And  CX_CAIXA.TIPO ='CAIXA'" & _
                    " GROUP BY CX_CAIXA.CCx, CLIFOR.NCliFor "
            ' One row per register code CCx with its balance up to the cutoff. The LEFT JOIN keeps
            ' registers that have no CLIFOR match, and their NCliFor comes back as Null.
            Command.CommandText = Sql

            _oledap = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)


            DsSaldosDisponiveis.Tables.Add(Dt)
            ' Last table: index 18.
            DsSaldosDisponiveis.Tables(18).TableName = "CX_CAIXA_CAIXAS"

            ' The command is disposed here and again in Finally. That second pass also runs when
            ' any query fails before this point.
            Command.Dispose()

            ' The field keeps a reference to the result after the method returns.
            Ds = DsSaldosDisponiveis


            Return Ds
        Catch ex As Exception
            ' Only the message is kept: the original exception type and stack trace are not passed
            ' to the caller.
            Throw New Exception(ex.Message)
        Finally
            ' This runs after the Return and after the Throw, so the adapter and command are
            ' released and their fields cleared on both paths.
            If Not _oledap Is Nothing Then
                _oledap.Dispose() : _oledap = Nothing
            End If
            'FECHA CONEXAO internamente
            If Not Command Is Nothing Then
                ' Cancel before Dispose stops any pending work on the command before it is
                ' released.
                Command.Cancel() : Command.Dispose() : Command = Nothing
            End If
            ' Forces a full garbage collection on every call, success or failure.
            GC.Collect()

            ' The shared connection is closed last, after the command that used it has been
            ' released.
            Conexao.Desconectar()
        End Try
    End Function

End Class
