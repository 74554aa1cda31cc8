' Searches the Clifor table, turning each non-empty property of the public _Pessoa, _Cliente and
' _Funcionario objects into an AND condition, and returns the matches in a DataTable ordered by
' CClifor. Callers set those fields first and then call ObterRelacaoClientes. _Pessoa and _Cliente
' are read without a Nothing check, while _Funcionario may be left Nothing. Each condition is a
' Colunas_Tabela row pairing a column fragment with a placeholder, and its parameter is added to
' the command in row order so the positional OleDb binding matches the text. A caller may pass its
' own SELECT prefix, or a full query that replaces the built one.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterRelacaoClientesDao
    Dim Dt As DataTable

    ''' <summary>
    ''' _Pessoa supplies the code, lock flags, type, names, phones and city, and it must be set
    ''' before the call.
    ''' </summary>
    Public _Pessoa As Pessoa
    ''' <summary>
    ''' _Cliente supplies CGC, CPF, RG and IE; its RG and IE must not be Nothing, because they are
    ''' trimmed directly.
    ''' </summary>
    Public _Cliente As Cliente
    ''' <summary>
    ''' _Funcionario is optional; when it is set, a positive CGru adds a group filter.
    ''' </summary>
    Public _Funcionario As Funcionario
    Public _Fornecedor As Fornecedor

    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    ''' <summary>
    ''' When query is non-empty, it is used as the text before the WHERE clause; a non-blank diaMes
    ''' makes query run exactly as passed.
    ''' </summary>
    Public Function ObterRelacaoClientes(Optional ByVal query As String = "", Optional ByVal diaMes As String = "") As DataTable
        Dim success As Boolean = False
        Try

            Dim query1 As String = ""
            With Command
                Conectar()
                .Connection = connection
                .CommandType = CommandType.Text
                Dim Colunas_Tabela(15, 1) As Object
                Dim cont As Integer = 0
                Dim where As Object = ""
                Colunas_Tabela(0, 0) = "CClifor="
                ' A code of zero or less means no code filter, so the loop skips this row's empty
                ' placeholder.
                If _Pessoa.IdClifor > 0 Then
                    Colunas_Tabela(0, 1) = "@CClifor"
                    .Parameters.Add("@CClifor", OleDbType.Integer).Value = _Pessoa.IdClifor
                Else
                    Colunas_Tabela(0, 1) = ""
                End If
                Colunas_Tabela(1, 0) = "Lock="
                ' The Lock condition is added only when usarLockeBlok is true and Lock1 is false;
                ' the parameter then carries Lock as given.
                If _Pessoa.usarLockeBlok Then

                    If Not _Pessoa.Lock1 Then
                        If _Pessoa.Lock = False OrElse _Pessoa.Lock = True Then
                            Colunas_Tabela(1, 1) = "@Lock"
                            .Parameters.Add("@Lock", OleDbType.Boolean).Value = _Pessoa.Lock
                        Else
                            Colunas_Tabela(1, 1) = ""
                        End If
                    Else
                        Colunas_Tabela(1, 1) = ""
                    End If
                Else
                    Colunas_Tabela(1, 1) = ""
                End If

                Colunas_Tabela(2, 0) = "NHabil="
                ' NHabil follows the same rule as Lock, gated by usarLockeBlok and NHabil1.
                If _Pessoa.usarLockeBlok = True Then

                    If Not _Pessoa.NHabil1 Then
                        If _Pessoa.NHabil = False OrElse _Pessoa.NHabil = True Then
                            Colunas_Tabela(2, 1) = "@NHabil"
                            .Parameters.Add("@NHabil", OleDbType.Boolean).Value = _Pessoa.NHabil
                        Else
                            Colunas_Tabela(2, 1) = ""
                        End If
                    Else
                        Colunas_Tabela(2, 1) = ""
                    End If
                Else
                    Colunas_Tabela(2, 1) = ""
                End If
                Colunas_Tabela(3, 0) = "Tipo="
                If _Pessoa.Tipo.Trim <> "" Then
                    Colunas_Tabela(3, 1) = "@Tipo"
                    ' Tipo is matched exactly and sent as a three-character Char parameter, while
                    ' the name and phone fields below use Like with % on both sides.
                    .Parameters.Add("@Tipo", OleDbType.Char, 3).Value = _Pessoa.Tipo
                Else
                    Colunas_Tabela(3, 1) = ""
                End If
                Colunas_Tabela(4, 0) = "NClifor Like"
                If _Pessoa.NCliFor.Trim <> "" Then
                    Colunas_Tabela(4, 1) = "@NClifor"
                    ' The name is wrapped without trimming, so leading or trailing spaces stay in
                    ' the pattern; only Cid below is trimmed.
                    .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & _Pessoa.NCliFor & "%"
                Else
                    Colunas_Tabela(4, 1) = ""
                End If

                Colunas_Tabela(5, 0) = "Fant Like"
                If _Pessoa.Fant.Trim <> "" Then
                    Colunas_Tabela(5, 1) = "@Fant"
                    .Parameters.Add("@Fant", OleDbType.Char).Value = "%" & _Pessoa.Fant & "%"
                Else
                    Colunas_Tabela(5, 1) = ""
                End If

                Colunas_Tabela(6, 0) = "Fone1 Like"
                If _Pessoa.Fone1.Trim <> "" Then
                    Colunas_Tabela(6, 1) = "@Fone1"
                    .Parameters.Add("@Fone1", OleDbType.Char).Value = "%" & _Pessoa.Fone1 & "%"
                Else
                    Colunas_Tabela(6, 1) = ""
                End If

                Colunas_Tabela(7, 0) = "Fone2 Like"
                If _Pessoa.Fone2.Trim <> "" Then
                    Colunas_Tabela(7, 1) = "@Fone2"
                    .Parameters.Add("@Fone2", OleDbType.Char).Value = "%" & _Pessoa.Fone2 & "%"
                Else
                    Colunas_Tabela(7, 1) = ""
                End If

                Colunas_Tabela(8, 0) = "Celu Like"
                If _Pessoa.Celu.Trim <> "" Then
                    Colunas_Tabela(8, 1) = "@Celu"
                    .Parameters.Add("@Celu", OleDbType.Char).Value = "%" & _Pessoa.Celu & "%"
                Else
                    Colunas_Tabela(8, 1) = ""
                End If

                Colunas_Tabela(9, 0) = "CGC Like"
                ' CGC and CPF may be Nothing, which skips their filter just as an empty value
                ' does.
                If _Cliente.Cgc IsNot Nothing Then
                    If _Cliente.Cgc.Trim <> "" Then
                        Colunas_Tabela(9, 1) = "@CGC"
                        .Parameters.Add("@CGC", OleDbType.Char).Value = "%" & _Cliente.Cgc & "%"
                    Else
                        Colunas_Tabela(9, 1) = ""
                    End If
                Else
                    Colunas_Tabela(9, 1) = ""
                End If

                Colunas_Tabela(10, 0) = "CPF Like"
                If _Cliente.Cpf IsNot Nothing Then
                    If _Cliente.Cpf.Trim <> "" Then
                        Colunas_Tabela(10, 1) = "@CPF"
                        .Parameters.Add("@CPF", OleDbType.Char).Value = "%" & _Cliente.Cpf & "%"
                    Else
                        Colunas_Tabela(10, 1) = ""
                    End If
                Else
                    Colunas_Tabela(10, 1) = ""
                End If

                Colunas_Tabela(11, 0) = "RG Like"
                If _Cliente.RG.Trim <> "" Then
                    Colunas_Tabela(11, 1) = "@RG"
                    .Parameters.Add("@RG", OleDbType.Char).Value = "%" & _Cliente.RG & "%"
                Else
                    Colunas_Tabela(11, 1) = ""
                End If

                Colunas_Tabela(12, 0) = "IE Like"
                If _Cliente.IE.Trim <> "" Then
                    Colunas_Tabela(12, 1) = "@IE"
                    .Parameters.Add("@IE", OleDbType.Char).Value = "%" & _Cliente.IE & "%"
                Else
                    Colunas_Tabela(12, 1) = ""
                End If

                Colunas_Tabela(13, 0) = "Cid Like"
                If _Pessoa.Cid.Trim <> "" Then
                    Colunas_Tabela(13, 1) = "@Cid"
                    .Parameters.Add("@Cid", OleDbType.Char).Value = "%" & _Pessoa.Cid.Trim & "%"
                Else
                    Colunas_Tabela(13, 1) = ""
                End If
                ' When _Funcionario is Nothing, row 14 keeps no fragment and an empty placeholder,
                ' so it adds nothing.
                If _Funcionario IsNot Nothing Then
                    Colunas_Tabela(14, 0) = "CGru="
                    If _Funcionario.CGru > 0 Then
                        Colunas_Tabela(14, 1) = "@CGru"
                        .Parameters.Add("@CGru", OleDbType.Integer).Value = _Funcionario.CGru
                    Else
                        Colunas_Tabela(14, 1) = ""
                    End If
                Else
                    Colunas_Tabela(14, 1) = ""
                End If

                ' Rows are visited in the order their parameters were added, which keeps the
                ' positional binding aligned. Row 15 is never set and stays Nothing, which
                ' compares equal to "" and is skipped.
                For i As Integer = 0 To 15
                    If Colunas_Tabela(i, 1) <> "" Then
                        cont = cont + 1
                        where = where & Colunas_Tabela(i, 0) & Colunas_Tabela(i, 1) & " AND "
                    End If
                Next
                ' With IdClifor 10 and Tipo "C", where becomes "WHERE CClifor=@CClifor AND
                ' Tipo=@Tipo" after the last " AND " is cut.
                If where.ToString <> "" Then where = "WHERE " & Left(where, Len(where) - 5)

                If String.IsNullOrEmpty(query) Then
                    query1 = "Select * From Clifor " & where & " order By Clifor.CClifor"
                Else
                    ' The built clause is appended directly, so a caller's query must end with a
                    ' space, as in "Select * From Clifor ", for the text to stay valid.
                    query1 = query & where & " order By Clifor.CClifor"

                End If
                ' A non-blank diaMes replaces everything built above with the caller's query
                ' alone, dropping the WHERE and ORDER BY text.
                If diaMes.Trim <> "" Then
                    query1 = query
                End If

                .CommandText = query1
            End With
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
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
            Desconectar()

        End Try
    End Function

    
End Class
