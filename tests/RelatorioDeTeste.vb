Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' What the report tests share: a database made from the schema, rows written into it, the tables
''' that the open report viewer shows, and the message boxes that a report job opens.
''' </summary>
Public MustInherit Class RelatorioDeTeste
    Implements IDisposable
    Protected ReadOnly banco As New BancoDeTeste()
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        banco.Dispose()
    End Sub

    Protected Sub Inserir(sql As String, ParamArray valores() As Object)
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & banco.Arquivo)
            cn.Open()
            Dim cmd = New OleDbCommand With {.Connection = cn, .CommandText = sql}
            For Each v In valores
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The rows of a table that the open report viewer shows, by the table's name.</summary>
    Protected Shared Function Relatorio(tabela As String, Optional c As Control = Nothing) As DataTable
        If c Is Nothing Then c = Application.OpenForms.Cast(Of Form).SingleOrDefault(Function(f) f.GetType().Name Like "frmPrinter*")
        Assert.True(c IsNot Nothing, "The report viewer did not open.")
        If TypeOf c Is TabPage AndAlso c.Text = tabela Then Return CType(CType(c.Controls(0), DataGridView).DataSource, DataTable)
        Return c.Controls.Cast(Of Control).Select(Function(x) Relatorio(tabela, x)).FirstOrDefault(Function(t) t IsNot Nothing)
    End Function

    ''' <summary>Runs acao; each message box it opens is closed, and the boxes' texts are returned.</summary>
    Protected Shared Function Avisos(acao As Action) As List(Of String)
        Dim lista As New List(Of String)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each m In Application.OpenForms.OfType(Of Solar.Core.MetroMessageBox).ToList()
                                       lista.Add(String.Join(" ", m.Controls(0).Controls.OfType(Of Label).Select(Function(l) l.Text)))
                                       m.Close()
                                   Next
                               End Sub
            t.Start()
            acao()
        End Using
        Return lista
    End Function
End Class
