Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports System.Windows.Forms

''' <summary>
''' Exclui algum registro na tabela OrdemDePagamento
''' </summary>
Public Class ExcluirOrdemDePagamentoDao

    '================================================================================================================
    'Define que vai usar o VO (Value Object)
    '================================================================================================================
    Public _Areceber As Key.Entidades.AReceber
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
    'Mátodo: ExcluirOrdemDePagamento
    '================================================================================================================
    'Exclui um Registro 
    '================================================================================================================
    'Parametros: id
    '================================================================================================================
    'Retorno: Boolean
    '================================================================================================================
    Public Function ExcluirOrdemDePagamento(id As Integer) As Boolean

        '================================================================================================================
        'Começo do Try
        '================================================================================================================
        Try
            ' Deletes by the id argument only. Nothing is checked before the transaction
            ' opens.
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
                MatrizWhere(0, 0) = "ID = "
                ' A zero or negative id leaves no filter. The guard below then throws, and the
                ' rollback runs before the exception reaches the caller.
                If id > 0 Then
                    MatrizWhere(0, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value = id
                Else
                    MatrizWhere(0, 1) = ""
                End If


                ' OleDb binds parameters by position; with a single parameter the order cannot
                ' differ.
                Dim i As Integer
                For i = 0 To 1
                    If MatrizWhere(i, 1) <> "" Then
                        contParametro = contParametro + 1
                        campos_Where = campos_Where & MatrizWhere(i, 0) & MatrizWhere(i, 1) & " And "
                    End If
                Next


                If campos_Where.ToString <> "" Then
                    ' Cuts the trailing " And " (5 characters): "ID = @ID And " becomes "WHERE
                    ' ID = @ID".
                    campos_Where = "WHERE " & Left(campos_Where, Len(campos_Where) - 5)
                End If

                ' With no filter the statement would empty the whole table, so it throws here.
                If campos_Where.ToString = "" And contParametro <= 0 Then
                    ExcluirOrdemDePagamento = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbCrLf & _
                        "Não Iremos Prosseguir com a Exclusão.")
                End If

                Dim cdCmd As String
                cdCmd = "Delete  from OrdemDePagamento " & campos_Where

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
            ' True means the statement ran and was committed, even when no row had that id.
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
