' Inserts one row into tabelacest inside its own transaction on the shared Conexao connection.
' Each non-blank argument adds a column name and a positional "?" placeholder to a two-column
' array, and its trimmed value is added to the command's parameters in the same order; blank
' arguments are left out of the statement. The array is then joined into comma lists and the
' INSERT is executed and committed. The finally block disposes the transaction and command and
' disconnects whether or not the insert succeeded.
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL

Public Class AdicionarCestDao
    ''' <summary>
    ''' The transaction is opened per call and kept in a field so the Catch and Finally blocks can
    ''' reach it.
    ''' </summary>
    Dim _transacao As OleDb.OleDbTransaction = Nothing
    Private _retValor As Boolean = False
    ''' <summary>
    ''' The command is created with the instance and is disposed and set to Nothing in Finally at
    ''' the end of the call.
    ''' </summary>
    Dim Command As OleDb.OleDbCommand = New OleDb.OleDbCommand


    Public Function AdicionarCest(ByVal legal_tbc As String, _
                                           ByVal ncm_tbc As String, ByVal descricao_tbc As String) As Boolean

        Dim retorno As Boolean = False
        Try

            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command

                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim cmd As String = ""

                ' Row i holds a column name in (i,0) and either "?" or "" in (i,1). Four rows are
                ' declared but only three are filled; the fourth holds Nothing, which the
                ' late-bound <> treats as equal to "", so both loops skip it.
                Dim array(3, 1) As Object
                Dim idx As Integer = 0

                Dim campos As Object = ""
                Dim values As Object = ""

                array(0, 0) = "legal_tbc"
                If (legal_tbc.Trim <> "") Then
                    array(0, 1) = "?"
                    ' OleDb placeholders are positional, so parameters must be added in the same
                    ' row order in which the loops later emit the column names.
                    .Parameters.AddWithValue("?", legal_tbc.ToString.Trim)
                Else
                    array(0, 1) = ""
                End If
                array(1, 0) = "ncm_tbc"
                If (ncm_tbc.Trim <> "") Then
                    array(1, 1) = "?"
                    .Parameters.AddWithValue("?", ncm_tbc.ToString.Trim)
                Else
                    array(1, 1) = ""
                End If
                array(2, 0) = "descricao_tbc"
                If (descricao_tbc.Trim <> "") Then
                    array(2, 1) = "?"
                    .Parameters.AddWithValue("?", descricao_tbc.ToString.Trim)
                Else
                    array(2, 1) = ""
                End If


                '//// TRABALHANDO OS CAMPOS E VALORES ////

                For I As Integer = 0 To (array.Length / 2) - 1
                    ' Length is 8, so the loop visits rows 0 to 3.
                    If (array(I, 1) <> "") Then
                        campos &= array(I, 0) & ","
                    End If
                Next I
                'retira ultima virgula	
                Dim tamanho As Integer = campos.ToString.Length - 1
                ' With legal_tbc and ncm_tbc filled, campos is "legal_tbc,ncm_tbc," (18
                ' characters), tamanho is 17 and the final comma is dropped.
                If (ExtencaoSolar.Right(campos, 1) = ",") Then
                    campos = campos.ToString.Left(tamanho)
                End If

                For I As Integer = 0 To (array.Length / 2) - 1
                    If (array(I, 1) <> "") Then
                        values &= array(I, 1) & ","
                    End If
                Next I
                'retira ultima virgula	
                tamanho = values.ToString.Length - 1
                If (ExtencaoSolar.Right(values, 1) = ",") Then
                    values = values.ToString.Left(tamanho)
                End If

                cmd = "INSERT  INTO  tabelacest" & _
                        "  (" & campos & ")" & _
                        " VALUES " & _
                        "(" & values & ")"

                .CommandText = cmd

                .Transaction = _transacao

                .ExecuteNonQuery()

                .Parameters.Clear()

            End With


            '//confirma transacao
            _transacao.Commit()
            _retValor = True
            retorno = True
            Return retorno

        Catch ex As Exception
            ' The insert is undone, and the caller receives a plain Exception that carries only
            ' the original message.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally

            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()

            ' This runs on both success and failure, so the connection is released even when the
            ' insert throws.
            Conexao.Desconectar()

        End Try

    End Function


End Class
