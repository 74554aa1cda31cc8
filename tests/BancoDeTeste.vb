Imports System.Data.OleDb
Imports System.IO
Imports StringDeConecao
Imports Xunit

' Windows Forms under Mono runs on one X connection: the tests that open forms run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A new database made from the schema that ships with the program (053_Solar/src/Banco), set as
''' the system's connection string the way the program sets it after a company is chosen.
''' </summary>
Public Class BancoDeTeste
    Implements IDisposable

    Public ReadOnly Arquivo As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".mdb")

    Public Sub New()
        File.WriteAllBytes(Arquivo, New Byte() {})
        Dim linha As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Arquivo
        Using cn As New OleDbConnection(linha)
            cn.Open()
            Dim schema As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql"))
            For Each comando In schema.Split(";"c).Where(Function(s) s.Contains("CREATE")).Select(Function(s) s.Substring(s.IndexOf("CREATE")))
                Using cmd As New OleDbCommand With {.CommandText = comando, .Connection = cn}
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Call New LinhaDeConexao().ConnectionString(linha)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Loguin.DAL.Conexao.Desconectar()
        For Each f In Directory.GetFiles(Path.GetDirectoryName(Arquivo), Path.GetFileName(Arquivo) & "*")
            File.Delete(f)
        Next
    End Sub
End Class
