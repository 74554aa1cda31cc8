' Runs one job of several programs through their own classes on the test database, then checks the
' result directly in the tables. Consultar opens a new connection on BancoDeTeste's file for each
' call. CxBancoSemVenda rebuilds CX_BANCO without its Venda column, so that both column tests
' start from the state an older database has.
Imports System.Data.OleDb
Imports System.Reflection
Imports System.Runtime.Serialization
Imports Xunit

''' <summary>One job of each program, through its own code, on a new database.</summary>
<Collection("Banco")>
Public Class ProgramasTests
    Implements IDisposable
    Private ReadOnly banco As New BancoDeTeste()
    Public Sub Dispose() Implements IDisposable.Dispose
        banco.Dispose()
    End Sub

    Private Function Consultar(sql As String, ParamArray valores() As Object) As DataTable
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & banco.Arquivo)
            cn.Open()
            Using cmd As New OleDbCommand With {.CommandText = sql, .Connection = cn}
                For Each v In valores
                    cmd.Parameters.AddWithValue("?", v)
                Next
                Dim dt As New DataTable()
                ' Only statements that start with SELECT fill the table. DDL and other statements
                ' are executed and return an empty table.
                If sql.TrimStart().StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) Then
                    Call New OleDbDataAdapter(cmd).Fill(dt)
                Else
                    cmd.ExecuteNonQuery()
                End If
                Return dt
            End Using
        End Using
    End Function

    ''' <summary>CX_BANCO as an older database has it, without the Venda column.</summary>
    Private Sub CxBancoSemVenda()
        ' Dropping and recreating the table also discards any rows already in CX_BANCO.
        Consultar("DROP TABLE CX_BANCO")
        Consultar("CREATE TABLE CX_BANCO (ID AUTOINCREMENT PRIMARY KEY, DOC TEXT(100))")
        Assert.False(Consultar("SELECT * FROM CX_BANCO").Columns.Contains("Venda"))
    End Sub

    <Fact>
    Public Sub FecharSolarAddsTheSaleColumnToTheBankMovementsOnce()
        CxBancoSemVenda()
        Dim sql = "ALTER TABLE CX_BANCO ADD COLUMN Venda Text(15)"
        Assert.True(New Key.BLL.QueryCriarOuAltearCamposBo().CriarouAlterarCamposQuery(sql))
        Assert.True(Consultar("SELECT * FROM CX_BANCO").Columns.Contains("Venda"))
        ' Running the same ALTER a second time, once the column exists, raises an exception that
        ' reaches the caller instead of a False result.
        Assert.ThrowsAny(Of Exception)(Function() New Key.BLL.QueryCriarOuAltearCamposBo().CriarouAlterarCamposQuery(sql))
    End Sub

    <Fact>
    Public Sub LiberaReleasesAPendingRequest()
        ' A pending request: Status False and TipoRecado &DESCONTO, from user 4.
        Consultar("INSERT INTO SOLICIT (Controle, CUsuario, DMov, DOC, NUsuario, Recado, Status, TipoRecado) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                  "C123", 4, Date.Today, "NF9", "VENDEDOR", "DESCONTO ACIMA", False, "&DESCONTO")
        Assert.Equal(1, New Vendas.BLL.ObterSolicitPendentesBo().ObterSolicitPendentes(False).Select("Controle = 'C123'").Length)

        ' The release rewrites the request's row. The checks below read back the new type, status,
        ' note, and the releasing user's code and name in place of the requester's.
        Assert.True(New Vendas.BLL.AlterarSolicitBo().AlterarSolicit("C123", "&LIBERADO", True, "pode dar", "1", "ADMIN", "segredo"))

        Dim linha = Assert.Single(Consultar("SELECT * FROM SOLICIT WHERE Controle = ?", "C123").Rows.Cast(Of DataRow))
        Assert.Equal("&LIBERADO", CStr(linha("TipoRecado")))
        Assert.True(CBool(linha("Status")))
        Assert.Equal("pode dar", CStr(linha("obs")))
        Assert.Equal("ADMIN", CStr(linha("NUsuario")))
        Assert.Equal(1, CInt(linha("CUsuario")))
        ' Once released, the request no longer appears among the pending ones.
        Assert.Empty(New Vendas.BLL.ObterSolicitPendentesBo().ObterSolicitPendentes(False).Select("Controle = 'C123'"))
    End Sub

    <Fact>
    Public Sub MonitorPutsBackAMissingColumn()
        CxBancoSemVenda()
        ' The form itself is not built (its timers and browser are not part of this job): the
        ' column job uses no state of the form.
        Dim monitor = FormatterServices.GetUninitializedObject(GetType(View.Monitor.frmMonitor))
        ' The work handler is private, so it is found by reflection and invoked with a null sender
        ' and empty event arguments.
        Dim trabalho = GetType(View.Monitor.frmMonitor).GetMethod("BacCriarAlterarCampos_DoWork", BindingFlags.Instance Or BindingFlags.NonPublic)
        trabalho.Invoke(monitor, {Nothing, New ComponentModel.DoWorkEventArgs(Nothing)})
        Assert.True(Consultar("SELECT * FROM CX_BANCO").Columns.Contains("Venda"))
    End Sub

    <Fact>
    Public Sub ComandaWindowBecomesVisibleWhenLoaded()
        ' The window starts fully transparent. After Show and one pass of the message loop, its
        ' Opacity has reached 1.
        Using janela As New View_COMANDA_2018.frmGerenciar()
            Assert.Equal(0.0, janela.Opacity)
            janela.Show()
            Application.DoEvents()
            Assert.Equal(1.0, janela.Opacity)
        End Using
    End Sub
End Class
