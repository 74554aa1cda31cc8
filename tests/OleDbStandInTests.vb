' Creates a small VENDA table in a temporary .mdb file and runs Jet-style SQL on it through
' OleDbConnection, checking the rows that come back for each construct. The constructor opens one
' connection that all the helpers share. Comando binds values by position, Executar runs
' statements and Consultar fills a DataTable. Dispose closes the connection and deletes every file
' that shares the temporary name.
Imports System.Data.OleDb
Imports System.IO
Imports Xunit

''' <summary>
''' The Jet SQL that the program writes, run through the OleDb stand-in (stubs/OleDb) on a SQLite
''' file: one test for each Jet construct that the stand-in turns into SQLite SQL.
''' </summary>
Public Class OleDbStandInTests
    Implements IDisposable

    ''' <summary>
    ''' A new GUID name for each instance, so each fact works on its own file.
    ''' </summary>
    Private ReadOnly arquivo As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".mdb")
    Private ReadOnly cn As OleDbConnection

    Public Sub New()
        File.WriteAllBytes(arquivo, New Byte() {})
        cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & arquivo)
        cn.Open()
        Executar("CREATE TABLE VENDA (ID AUTOINCREMENT PRIMARY KEY, Doc TEXT(15), NClifor TEXT(50), DEmis DATETIME, VDoc DOUBLE, Desab BIT)")
        ' The two rows differ in every way the queries below test. Row 1 is NF1 with a name, VDoc
        ' 10 and not disabled, written with ? placeholders. Row 2 is NC2 with a null name, VDoc 20
        ' and disabled, written with @names.
        Executar("INSERT INTO VENDA (Doc, NClifor, DEmis, VDoc, Desab) VALUES (?, ?, ?, ?, ?)", "NF1", "ANA", #3/5/2024#, 10.0, False)
        Executar("INSERT INTO VENDA (Doc, NClifor, DEmis, VDoc, Desab) VALUES (@Doc, @NClifor, @DEmis, @VDoc, @Desab)", "NC2", DBNull.Value, #4/1/2024#, 20.0, True)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cn.Close()
        ' The pattern is the file name followed by *, so any file whose name extends the
        ' database's is removed with it.
        For Each f In Directory.GetFiles(Path.GetDirectoryName(arquivo), Path.GetFileName(arquivo) & "*")
            File.Delete(f)
        Next
    End Sub

    Private Function Comando(sql As String, valores() As Object) As OleDbCommand
        Dim cmd As New OleDbCommand()
        cmd.Connection = cn
        cmd.CommandText = sql
        For Each v In valores
            ' Every value is added under the name ?, so binding depends on order alone.
            cmd.Parameters.AddWithValue("?", v)
        Next
        Return cmd
    End Function

    Private Sub Executar(sql As String, ParamArray valores() As Object)
        Comando(sql, valores).ExecuteNonQuery()
    End Sub

    Private Function Consultar(sql As String, ParamArray valores() As Object) As DataTable
        Dim dt As New DataTable()
        Call New OleDbDataAdapter(Comando(sql, valores)).Fill(dt)
        Return dt
    End Function

    <Fact>
    Public Sub AutoIncrementNumbersTheRows()
        Dim dt = Consultar("SELECT ID FROM VENDA ORDER BY ID")
        Assert.Equal(GetType(Integer), dt.Columns("ID").DataType)
        ' AUTOINCREMENT gives Integer IDs 1 and 2, in insertion order.
        Assert.Equal({1, 2}, dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))))
    End Sub

    <Fact>
    Public Sub CommandKeepsRunningAfterItsTransactionIsCommitted()
        Dim cmd = Comando("UPDATE VENDA SET VDoc = 30 WHERE Doc = 'NF1'", {})
        cmd.Transaction = cn.BeginTransaction()
        cmd.ExecuteNonQuery()
        cmd.Transaction.Commit()
        ' The same command object is reused after its transaction was committed. Reading back 40
        ' shows that this second update was applied.
        cmd.CommandText = "UPDATE VENDA SET VDoc = 40 WHERE Doc = 'NF1'"
        cmd.ExecuteNonQuery()
        Assert.Equal(40.0, CDbl(Consultar("SELECT VDoc FROM VENDA WHERE Doc = 'NF1'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ParametersBindInOrderOfAppearanceWhateverTheirNames()
        ' The first placeholder is named @Doc but receives 20.0 and is compared with VDoc. Binding
        ' goes by position, so only row 2 (VDoc 20, NC2) matches.
        Dim cmd = Comando("SELECT Doc, Desab FROM VENDA WHERE VDoc = @Doc AND Doc = ?", {20.0, "NC2"})
        Using r = cmd.ExecuteReader()
            Assert.True(r.Read())
            Assert.Equal("NC2", r("Doc"))
            Assert.Equal(True, r("Desab"))
            Assert.False(r.Read())
        End Using
    End Sub

    <Fact>
    Public Sub DateLiteralsCompareWithStoredDates()
        ' Both literal layouts are accepted. The month-first one equals row 2's date and the
        ' year-first one is later than row 1's, so both rows come back. The second query keeps
        ' only row 2.
        Dim dt = Consultar("SELECT Doc, DEmis FROM VENDA WHERE DEmis = #04/01/2024# OR DEmis < #2024/3/6#")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal(#4/1/2024#, Consultar("SELECT DEmis FROM VENDA WHERE DEmis > #03/05/2024#").Rows(0)("DEmis"))
    End Sub

    <Fact>
    Public Sub TopLimitsTheRows()
        ' DISTINCT with TOP 1, sorted descending, keeps only NF1, which sorts after NC2.
        Dim dt = Consultar("SELECT DISTINCT TOP 1 Doc FROM VENDA ORDER BY Doc DESC")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("NF1", dt.Rows(0)("Doc"))
    End Sub

    <Fact>
    Public Sub IifChoosesByTheCondition()
        ' Row 1 is not disabled and has VDoc 10 > 5, so the inner IIf gives N. Row 2 is disabled,
        ' so the outer IIf gives S.
        Dim dt = Consultar("SELECT IIf(Desab = True, 'S', IIF(VDoc > 5, 'N', '?')) AS X FROM VENDA ORDER BY ID")
        Assert.Equal({"N", "S"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("X"))))
    End Sub

    <Fact>
    Public Sub AmpersandAndPlusJoinTexts()
        ' & treats row 2's null NClifor as empty text and gives NC2/04. + propagates the null, so
        ' P is DBNull for row 2. VDoc + 1 stays numeric, so row 1 gives 11.
        Dim dt = Consultar("SELECT Doc & '/' & Format(Month(DEmis),'00') & NClifor AS A, (Doc + ',' + NClifor) AS P, VDoc + 1 AS S FROM VENDA ORDER BY ID")
        Assert.Equal("NF1/03ANA", dt.Rows(0)("A"))
        Assert.Equal("NC2/04", dt.Rows(1)("A"))
        Assert.Equal("NF1,ANA", dt.Rows(0)("P"))
        Assert.Equal(DBNull.Value, dt.Rows(1)("P"))
        Assert.Equal(11.0, CDbl(dt.Rows(0)("S")))
    End Sub
End Class
