' Builds and runs a filtered query over the DFe table and returns the matching rows as a
' DataTable, newest first by DMov. The method fills a two-column array of SQL fragments, one row
' per optional filter. The first column holds the column-and-operator text, and the second holds a
' placeholder or literal. Whenever a placeholder is used, a matching OleDb parameter is added. A
' loop then joins the filled rows with And into a WHERE clause. The command, adapter and result
' table are instance fields, and the shared connection comes from the imported Conexao module,
' reached through Conectar before the query and paired with Desconectar afterwards.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Public Class ObterMDFeDao
    ''' <summary>
    ''' Holds the table returned by the most recent call; a new DataTable is created on each call
    ''' rather than reused.
    ''' </summary>
    Private Dt As DataTable
    Private Command As OleDbCommand = New OleDbCommand
    Private da As OleDbDataAdapter = New OleDbDataAdapter

    ''' <summary>
    ''' An argument left at its default adds no condition. A Boolean? set to False still filters,
    ''' matching rows where that flag is False, so only Nothing means any value. Text arguments are
    ''' trimmed and matched anywhere in their column.
    ''' </summary>
    Public Function ObterMDFe(Optional ByVal dInicio As Date? = Nothing,
                          Optional ByVal dTFim As Date? = Nothing,
                          Optional ByVal ciencia As Boolean? = Nothing,
                          Optional ByVal desconhecimento As Boolean? = Nothing,
                          Optional ByVal confirmacao As Boolean? = Nothing,
                          Optional ByVal naorealisada As Boolean? = Nothing,
                          Optional ByVal download As Boolean? = Nothing,
                          Optional ByVal upLoad As Boolean? = Nothing,
                          Optional ByVal partedachave As String = "",
                          Optional ByVal Modelo As String = "",
                          Optional ByVal Tipo As String = "",
                          Optional ByVal Canceladas As Integer? = 0,
                          Optional ByVal Emitente As String = "",
                          Optional ByVal buscaPorNumero As String = "",
                          Optional ByVal minhasNotas As Boolean? = Nothing,
                          Optional ByVal nSerie As String = "",
                          Optional ByVal cnpj As String = ""
                         ) As DataTable
        Try
            Dim Sql As String = ""
            With Command
                Call Conectar()
                ' The command gets the connection only after Conectar has run, and the Finally
                ' block pairs this with Desconectar on every exit path.
                Command.Connection = connection
                .CommandType = CommandType.Text
                ' The order of rows here is also the order the placeholders appear in the SQL.
                ' OleDb binds parameters by position, not by the @ names, so each Parameters.Add
                ' must happen in the same row order as its placeholder.
                Dim Campos(16, 1) As Object
                Dim n As Integer = 0
                Dim str As Object = ""

                ' The date range applies only when both ends are given; one date alone adds no
                ' date filter.
                If dTFim.HasValue AndAlso dInicio.HasValue Then
                    Dim FInicio As String = ""
                    ' Converting through FormatDateTime with format 2 (short date) and back to
                    ' Date drops the time of day, so the range compares whole days.
                    Dim nInicio As Date = FormatDateTime(dInicio, 2)
                    Dim FFim As String = ""
                    Dim nFim As Date = FormatDateTime(dTFim, 2)
                    '01
                    Campos(0, 0) = "DMov Between "
                    If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                        Campos(0, 1) = ""
                        ' Dates are written into the SQL as #MM/dd/yyyy# literals rather than
                        ' parameters, so row 0 takes no parameter slot and leaves the positional
                        ' order of the others unchanged.
                        FInicio = "#" & nInicio.ToString("MM/dd/yyyy") & "#"
                        FFim = "#" & nFim.ToString("MM/dd/yyyy") & "#"
                        Campos(0, 1) = FInicio & " and " & FFim
                    Else
                        Campos(0, 1) = ""
                    End If
                Else
                    Campos(0, 1) = ""
                End If
                Campos(1, 0) = "ciencia ="
                If ciencia.HasValue Then
                    Campos(1, 1) = "@ciencia"
                    ' The nullable value is bound as is, so a True or False request becomes an
                    ' equality test on that flag.
                    .Parameters.Add("@ciencia", OleDbType.Boolean).Value = ciencia
                Else
                    Campos(1, 1) = ""
                End If
                Campos(2, 0) = "operacao_nao_realisada ="
                If naorealisada.HasValue Then
                    Campos(2, 1) = "@naorealisada"
                    .Parameters.Add("@naorealisada", OleDbType.Boolean).Value = naorealisada
                Else
                    Campos(2, 1) = ""
                End If

                Campos(3, 0) = "desconhecimento ="
                If desconhecimento.HasValue Then
                    Campos(3, 1) = "@desconhecimento"
                    .Parameters.Add("@desconhecimento", OleDbType.Boolean).Value = desconhecimento
                Else
                    Campos(3, 1) = ""
                End If

                Campos(4, 0) = "confirma_operacao ="
                If confirmacao.HasValue Then
                    Campos(4, 1) = "@confirmacao"
                    .Parameters.Add("@confirmacao", OleDbType.Boolean).Value = confirmacao
                Else
                    Campos(4, 1) = ""
                End If
                Campos(5, 0) = "download ="
                If download.HasValue Then
                    Campos(5, 1) = "@download"
                    .Parameters.Add("@download", OleDbType.Boolean).Value = download
                Else
                    Campos(5, 1) = ""
                End If
                Campos(6, 0) = "upLoad ="
                If upLoad.HasValue Then
                    Campos(6, 1) = "@upLoad"
                    .Parameters.Add("@upLoad", OleDbType.Boolean).Value = upLoad
                Else
                    Campos(6, 1) = ""
                End If
                Campos(7, 0) = "chave_acesso Like "
                If partedachave.Trim <> "" Then
                    Campos(7, 1) = "@partedachave"
                    ' Wrapping the trimmed text in % lets Like match it anywhere in the column;
                    ' for example, the input 1234 is sent as %1234%.
                    .Parameters.Add("@partedachave", OleDbType.Char).Value = "%" & partedachave.Trim & "%"
                Else
                    Campos(7, 1) = ""
                End If
                Campos(8, 0) = "ModeloDocumento Like "
                If Modelo.Trim <> "" Then
                    Campos(8, 1) = "@Modelo"
                    .Parameters.Add("@Modelo", OleDbType.Char).Value = "%" & Modelo.Trim & "%"
                Else
                    Campos(8, 1) = ""
                End If

                Campos(9, 0) = "TipoDocumento Like "
                If Tipo.Trim <> "" Then
                    Campos(9, 1) = "@Tipo"
                    .Parameters.Add("@Tipo", OleDbType.Char).Value = "%" & Tipo.Trim & "%"
                Else
                    Campos(9, 1) = ""
                End If

                Campos(10, 0) = "chave_acesso  "

                Campos(10, 1) = ""
                ' Row 10 always holds the literal Is Not Null, so rows without an access key are
                ' always excluded and the WHERE clause is never empty. It has no placeholder, so
                ' no parameter is added for it.
                Campos(10, 1) = " Is Not Null "
                Campos(11, 0) = "EMITENTE Like "
                If Emitente.Trim <> "" Then
                    Campos(11, 1) = "@Emitente"
                    .Parameters.Add("@Emitente", OleDbType.Char).Value = "%" & Emitente.Trim & "%"
                Else
                    Campos(11, 1) = ""
                End If

                Campos(12, 0) = "nNF Like "
                If buscaPorNumero.Trim <> "" Then
                    Campos(12, 1) = "@buscaPorNumero"
                    .Parameters.Add("@buscaPorNumero", OleDbType.Char).Value = "%" & buscaPorNumero.Trim & "%"
                Else
                    Campos(12, 1) = ""
                End If
                Campos(13, 0) = "minhasnotas ="
                If minhasNotas.HasValue Then
                    Campos(13, 1) = "@minhasnotas"
                    .Parameters.Add("@minhasnotas", OleDbType.Boolean).Value = minhasNotas
                Else
                    Campos(13, 1) = ""
                End If
                Campos(14, 0) = "Serie Like "
                If nSerie.Trim <> "" Then
                    Campos(14, 1) = "@nSerie"
                    .Parameters.Add("@nSerie", OleDbType.Char).Value = "%" & nSerie.Trim & "%"
                Else
                    Campos(14, 1) = ""
                End If
                Campos(15, 0) = "cnpj Like "
                If cnpj.Trim <> "" Then
                    Campos(15, 1) = "@cnpj"
                    .Parameters.Add("@cnpj", OleDbType.Char).Value = "%" & cnpj.Trim & "%"
                Else
                    Campos(15, 1) = ""
                End If
                ' Only rows whose second column is non-empty are appended, each followed by " And
                ' ". For example, with only ciencia set, str ends up with the ciencia fragment and
                ' the chave_acesso fragment, each carrying a trailing " And ".
                For i As Integer = 0 To 16
                    If Campos(i, 1) <> "" Then
                        n = n + 1
                        str = str & Campos(i, 0) & Campos(i, 1) & " And "
                    End If
                Next i
                ' Len(str) - 5 cuts the final " And ", which is five characters including its
                ' spaces, before WHERE is put in front.
                If str.ToString <> "" Then
                    str = "WHERE " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(str, Len(str) - 5)
                End If
                Sql = "Select * from DFe  " & str & " order By DFe.DMov Desc"
                .CommandText = Sql
            End With
            ' Fill runs the command on the connection assigned above and loads every returned row
            ' into the fresh DataTable.
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' Callers receive a plain Exception carrying only the original message, so the
            ' provider's exception type and stack trace do not reach them.
            Throw New Exception(ex.Message)
        Finally
            ' Finally runs after both success and failure, including after Return, so the adapter
            ' and command are disposed and Desconectar is called after every attempt.
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Call Desconectar()
        End Try
    End Function
End Class
