Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports System.Windows.Forms

''' <summary>
''' Exclui algum registro na tabela CX_CARTAO 
''' </summary>
Public Class ExcluirCX_CARTAODao

    '================================================================================================================
    'Define que vai usar o VO (Value Object)
    '================================================================================================================
    Public _CX_CARTAO As Key.Entidades.CX_CARTAO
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
    'Mátodo: ExcluirCaixa_Cartao
    '================================================================================================================
    'Exclui um Registro 
    '================================================================================================================
    'Parametros: Void
    '================================================================================================================
    'Retorno: Boolean
    '================================================================================================================
    Public Function ExcluirCaixa_Cartao() As Boolean

        '================================================================================================================
        'Começo do Try
        '================================================================================================================
        If _CX_CARTAO.DOC.Trim() <> "" Then
            ' The existence check runs only when DOC is given and ID is not set. A positive ID
            ' picks the row by itself.
            If _CX_CARTAO.ID <= 0 Or _CX_CARTAO.ID = Nothing Then
                Dim existe_Doc As Boolean = False
                Dim cont1 As New DAL.ObterRelacaoCX_CartaoDao
                ' Looks up the trimmed DOC with every other filter empty or zero. No matching
                ' row returns False before any connection or transaction is opened.
                Dim dt1 = cont1.ObterRelacaoCX_Cartao("", "", _CX_CARTAO.DOC.Trim, Nothing, Nothing, "", 0, 0, Nothing, Nothing, 0, "", "", 0, "DVenc", 0)
                If dt1.Rows.Count > 0 Then
                    existe_Doc = True
                End If
                cont1 = Nothing
                If Not existe_Doc = True Then
                    Return False
                End If
            End If
        End If
        Try
            With Command
                'Abre a Conexao
                Conectar()
                _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                'Liga o Command á Connection
                Command.Connection = connection
                'Informa oque o Command deve fazer
                .CommandType = CommandType.Text

                'Valida se os parametros foram fornecidos
                Dim MatrizWhere(3, 1)
                Dim contParametro As Integer = 0
                Dim campos_Where As Object = ""

                ' Each MatrizWhere row holds the column text in (i,0) and the parameter name
                ' in (i,1). An empty name keeps that row out of the WHERE. Row 3 is never
                ' filled.
                MatrizWhere(0, 0) = "Doc Like "
                If _CX_CARTAO.DOC.Trim() <> "" Then
                    MatrizWhere(0, 1) = "@DOC"
                    ' Wrapped in % on both sides, so "123" matches any Doc containing it, such
                    ' as "A1234".
                    .Parameters.Add("@DOC", OleDbType.Char).Value = "%" & _CX_CARTAO.DOC.Trim() & "%"
                Else
                    MatrizWhere(0, 1) = ""
                End If
                ' A positive ID overrides DOC: its slot is emptied and @DOC removed. Clear
                ' runs before @Id and @CCLifor are added, so only @DOC is dropped.
                If _CX_CARTAO.ID > 0 Then
                    MatrizWhere(0, 1) = ""
                    .Parameters.Clear()
                End If
                MatrizWhere(1, 0) = "ID="
                If _CX_CARTAO.ID > 0 Then
                    MatrizWhere(1, 1) = "@Id"
                    .Parameters.Add("@Id", OleDbType.Integer).Value = _CX_CARTAO.ID
                Else
                    MatrizWhere(1, 1) = ""
                End If
                MatrizWhere(2, 0) = "CCLifor="
                If _CX_CARTAO.CCLifor > 0 Then
                    MatrizWhere(2, 1) = "@CCLifor"
                    .Parameters.Add("@CCLifor", OleDbType.Integer).Value = _CX_CARTAO.CCLifor
                Else
                    MatrizWhere(2, 1) = ""
                End If

                ' OleDb binds parameters by position, not by name, so rows must be appended in
                ' the order their parameters were added.
                Dim i As Integer
                For i = 0 To 3
                    If MatrizWhere(i, 1) <> "" Then
                        contParametro = contParametro + 1
                        campos_Where = campos_Where & MatrizWhere(i, 0) & MatrizWhere(i, 1) & " And "
                    End If
                Next

                If campos_Where.ToString <> "" Then
                    ' Cuts the trailing " And " (5 characters): "ID=@Id And CCLifor=@CCLifor
                    ' And " becomes "WHERE ID=@Id And CCLifor=@CCLifor".
                    campos_Where = "WHERE " & Left(campos_Where, Len(campos_Where) - 5)
                End If

                ' With no filter the statement would empty the whole table, so it throws here
                ' and the Catch rolls back.
                If campos_Where.ToString = "" And contParametro <= 0 Then
                    ExcluirCaixa_Cartao = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbCrLf & _
                        "Não Iremos Prosseguir com a Exclusão.")
                End If

                Dim cdCmd As String
                cdCmd = "Delete  from CX_CARTAO " & campos_Where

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
            ' True means the statement ran and was committed. The row count is not checked, so
            ' deleting nothing still returns True.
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
