Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports System.Windows.Forms

''' <summary>
''' Exclui algum registro na tabela Parcela
''' </summary>
Public Class ExcluirParcelasDao

    '================================================================================================================
    'Cria uma prorpiedade para a Transação
    '================================================================================================================
    Private _transacao As OleDbTransaction = Nothing
    '================================================================================================================
    'Cria uma prorpiedade para o Resultado
    '================================================================================================================
    Private resultado As Boolean = False

    '================================================================================================================
    'Cria uma prorpiedade para o Command
    '================================================================================================================
    Dim Command As New OleDb.OleDbCommand

    '================================================================================================================
    'Mátodo: ExcluirParcelas
    '================================================================================================================
    'Exclui um Registro 
    '================================================================================================================
    'Parametros: doc
    '================================================================================================================
    'Retorno: Boolean
    '================================================================================================================
    Public Function ExcluirParcelas(doc As String) As Boolean

        '================================================================================================================
        'Começo do Try
        '================================================================================================================
        Try
            ' Every PARCELA row whose first 9 Doc characters contain the first 9 characters of
            ' doc is deleted, so one call can remove several rows.
            With Command
                'Abre a Conexao
                Conectar()
                _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                'Liga o Command á Connection
                Command.Connection = connection
                'Informa oque o Command deve fazer
                .CommandType = CommandType.Text

                'Valida se os parametros foram fornecidos
                Dim MatrizWhere(1, 1)
                Dim contParametro As Integer = 0
                Dim campos_Where As Object = ""

                ' Row 0 is the only filter; row 1 is never filled, so the loop skips it.
                MatrizWhere(0, 0) = "left(Doc,9) Like "
                If doc.Trim() <> "" Then
                    MatrizWhere(0, 1) = "@Doc"
                    ' The emptiness test uses the trimmed doc, but Left takes the untrimmed
                    ' one. "1234567890" gives "%123456789%", and a doc shorter than 9 is used
                    ' whole.
                    .Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Left(doc, 9) & "%"
                Else
                    MatrizWhere(0, 1) = ""
                End If

                Dim i As Integer
                ' OleDb binds parameters by position; with a single parameter the order cannot
                ' differ.
                For i = 0 To 1
                    If MatrizWhere(i, 1) <> "" Then
                        contParametro = contParametro + 1
                        campos_Where = campos_Where & MatrizWhere(i, 0) & MatrizWhere(i, 1) & " And "
                    End If
                Next

                If campos_Where.ToString <> "" Then
                    ' Cuts the trailing " And " (5 characters): "left(Doc,9) Like @Doc And "
                    ' becomes "WHERE left(Doc,9) Like @Doc".
                    campos_Where = "WHERE " & Left(campos_Where, Len(campos_Where) - 5)
                End If

                ' An empty or blank doc leaves no filter, and deleting would empty the table,
                ' so it throws and the Catch rolls back.
                If campos_Where.ToString = "" And contParametro <= 0 Then
                    ExcluirParcelas = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbCrLf & _
                        "Não Iremos Prosseguir com a Exclusão.")
                End If

                Dim cdCmd As String
                cdCmd = "Delete  from PARCELA " & campos_Where

                'coloca o comando na propriedade CommandText
                .CommandText = cdCmd
                'Associa o Command á Transação
                .Transaction = _transacao
                'Executa o Comando
                .ExecuteNonQuery()
                .Parameters.Clear()
                'se passou por aqui e não gerou exception .. Comita 
                _transacao.Commit()
            End With
            ' True means the statement ran and was committed. The number of rows deleted is
            ' not checked.
            Return True
        Catch ex As Exception
            'com certeza vai dar erro .. ai damos rollback
            _transacao.Rollback()
            ' Only the message is carried over; callers receive a plain Exception.
            Throw New Exception(ex.Message)
        Finally
            'A primeira coisa oq faremos é testar se existe a transação , lembrando q isso só acontece
            'depois de fazer o commit ou rollback, o irá Zerar a variavel _transacao;
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            'A Primeira coisa é fazer o Dispose do Command, ou seja , você destroi todas as informações 
            'contidas nele
            If Command IsNot Nothing Then
                ' Command is cleared here and never recreated, so each instance serves one
                ' call.
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
    End Function
End Class
