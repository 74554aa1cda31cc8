Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports System.Windows.Forms

''' <summary>
''' Exclui algum registro na tabela CX_COFRE 
''' </summary>
Public Class ExcluirCX_COFREDao

    '================================================================================================================
    'Define que vai usar o VO (Value Object)
    '================================================================================================================
    Public _CX_COFRE As Key.Entidades.CX_COFRE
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
    'Mátodo: ExcluirCaixa_COfre
    '================================================================================================================
    'Exclui um Registro 
    '================================================================================================================
    'Parametros: Void
    '================================================================================================================
    'Retorno: Boolean
    '================================================================================================================
    Public Function ExcluirCaixa_COfre() As Boolean

        '================================================================================================================
        'Começo do Try
        '================================================================================================================
        Try
            ' Unlike the other deletes, nothing is checked before the transaction opens. Every
            ' filter given is combined with AND.
            With Command
                'Abre a Conexao
                Conectar()
                _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                'Liga o Command á Connection
                Command.Connection = connection
                'Informa oque o Command deve fazer
                .CommandType = CommandType.Text

                'Valida se os parametros foram fornecidos
                Dim MatrizWhere(4, 1)
                Dim contParametro As Integer = 0
                Dim campos_Where As Object = ""

                ' Each MatrizWhere row holds the column text in (i,0) and the parameter name
                ' in (i,1). An empty name leaves the row out. Row 4 is never filled.
                MatrizWhere(0, 0) = "Origem2 Like "
                If _CX_COFRE.Origem2.Trim() <> "" Then
                    MatrizWhere(0, 1) = "@Origem2"
                    ' Wrapped in % on both sides, so "AB" matches any Origem2 containing it,
                    ' such as "XABY". Origem1 below works the same way.
                    .Parameters.Add("@Origem2", OleDbType.Char).Value = "%" & _CX_COFRE.Origem2.Trim() & "%"
                Else
                    MatrizWhere(0, 1) = ""
                End If
                MatrizWhere(1, 0) = "ID="
                ' A positive ID does not clear the Origem filters here; all given filters must
                ' match together.
                If _CX_COFRE.ID > 0 Then
                    MatrizWhere(1, 1) = "@Id"
                    .Parameters.Add("@Id", OleDbType.Integer).Value = _CX_COFRE.ID
                Else
                    MatrizWhere(1, 1) = ""
                End If
                MatrizWhere(2, 0) = "Origem1 Like "
                If _CX_COFRE.Origem1.Trim() <> "" Then
                    MatrizWhere(2, 1) = "@Origem1"
                    .Parameters.Add("@Origem1", OleDbType.Char).Value = "%" & _CX_COFRE.Origem1.Trim() & "%"
                Else
                    MatrizWhere(2, 1) = ""
                End If
                MatrizWhere(3, 0) = "CClifor = "
                If _CX_COFRE.CCLifor > 0 Then
                    MatrizWhere(3, 1) = "@CClifor"
                    .Parameters.Add("@CClifor", OleDbType.Integer).Value = _CX_COFRE.CCLifor
                Else
                    MatrizWhere(3, 1) = ""
                End If
                ' OleDb binds parameters by position, so rows are appended in the same order
                ' the parameters were added.
                Dim i As Integer
                For i = 0 To 4
                    If MatrizWhere(i, 1) <> "" Then
                        contParametro = contParametro + 1
                        campos_Where = campos_Where & MatrizWhere(i, 0) & MatrizWhere(i, 1) & " And "
                    End If
                Next


                If campos_Where.ToString <> "" Then
                    ' Cuts the trailing " And " (5 characters): "ID=@Id And CClifor = @CClifor
                    ' And " becomes "WHERE ID=@Id And CClifor = @CClifor".
                    campos_Where = "WHERE " & Left(campos_Where, Len(campos_Where) - 5)
                End If

                ' With no filter the statement would empty the whole table, so it throws and
                ' the Catch rolls back.
                If campos_Where.ToString = "" And contParametro <= 0 Then
                    ExcluirCaixa_COfre = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbCrLf & _
                        "Não Iremos Prosseguir com a Exclusão.")
                End If

                Dim cdCmd As String
                cdCmd = "Delete  from CX_COFRE " & campos_Where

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
            ' True means the statement ran and was committed. The affected row count is not
            ' checked.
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
