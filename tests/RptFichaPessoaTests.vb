' Builds the person-card print form directly from in-memory tables, with no database, and checks
' which contact lines reach its dtEmail table. Tabela makes tables whose columns are all strings
' from names and row arrays. Relatorio searches the form's control tree for the TabPage titled
' with the table name and returns its first control's data source. Dispose disposes every open
' form.
Imports System.Windows.Forms
Imports Xunit

Public Class RptFichaPessoaTests
    Implements IDisposable
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>The rows of a table that the report viewer inside c shows, by the table's name.</summary>
    Private Shared Function Relatorio(tabela As String, c As Control) As DataTable
        ' Returns Nothing when no page below c has that title, and the FirstOrDefault one level up
        ' skips those results.
        If TypeOf c Is TabPage AndAlso c.Text = tabela Then Return CType(CType(c.Controls(0), DataGridView).DataSource, DataTable)
        Return c.Controls.Cast(Of Control).Select(Function(x) Relatorio(tabela, x)).FirstOrDefault(Function(t) t IsNot Nothing)
    End Function

    ''' <summary>
    ''' Every column is String, so each row array must hold as many values as there are column
    ''' names.
    ''' </summary>
    Private Shared Function Tabela(colunas As String(), ParamArray linhas As Object()()) As DataTable
        Dim dt As New DataTable
        For Each c In colunas
            dt.Columns.Add(c, GetType(String))
        Next
        For Each l In linhas
            dt.Rows.Add(l)
        Next
        Return dt
    End Function

    <Fact>
    Public Sub CardListsTypedEmailsAndPhonesAndSkipsUntypedOnes()
        Dim pessoa = Tabela({"CClifor", "NClifor", "Foto"}, New Object() {"7", "ANA", ""})
        ' The second email has an empty type.
        Dim emails = Tabela({"TipoEmail", "Email"}, New Object() {"PESSOAL", "ana@exemplo.example"}, New Object() {"", "sem@exemplo.example"})
        Dim fones = Tabela({"TipoFone", "Fone"}, New Object() {"CELULAR", "65999990000"})
        Dim frm As New RPT.Ficha.Pessoa.frmPrint("", New Loguin.Entidades.Key_Usuario With {.NUsuario = "ADMIN"},
            New Key.Entidades.Key_Empresa With {.NEmpr = "EMPRESA", .Fant = "EMP", .End = "RUA", .Bair = "B", .Cid = "C", .UF = "MT", .Cep = "78000000", .Fone = "", .email = "", .CGC = "11222333000181", .IE = ""},
            "", "FICHA", "7", "FICHA", True, "", pessoa, emails, fones)
        ' The form's own constructor builds the viewer, so the search starts at the form itself.
        Dim dt = Relatorio("dtEmail", frm)
        Assert.True(dt IsNot Nothing, "The report viewer shows no dtEmail table.")
        ' Only the typed email and the typed phone come out, each labeled with its kind, and both
        ' under the TipoEmail column. The email with an empty type is left out.
        Assert.Equal({"Email : PESSOAL", "Telefone : CELULAR"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("TipoEmail").ToString()))
    End Sub
End Class
