Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports System.Windows.Forms

''' <summary>
''' Exclui algum registro na tabela CX_RECEBIDAS
''' </summary>
Public Class ExcluirCX_RecebidasDao

    '================================================================================================================
    'Define que vai usar o VO (Value Object)
    '================================================================================================================
    Public _CX_Recebidas As Key.Entidades.CX_RECEBIDAS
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
    'Mátodo: ExcluirCX_Recebidas
    '================================================================================================================
    'Exclui um Registro 
    '================================================================================================================
    'Parametros: Void
    '================================================================================================================
    'Retorno: Boolean
    '================================================================================================================
    Public Function ExcluirCX_Recebidas() As Boolean

        '================================================================================================================
        'Começo do Try
        '================================================================================================================
        If _CX_Recebidas.Doc.Trim() = "" And Val(_CX_Recebidas.ID) <= 0 Then
            ' With neither Doc nor a positive ID there is nothing to filter on. It returns
            ' False without opening a connection.
            Return False
        Else

            If _CX_Recebidas.Doc.Trim() <> "" Then
                ' The existence check runs only when Doc is given and ID is not set.
                If _CX_Recebidas.ID <= 0 Or _CX_Recebidas.ID = Nothing Then
                    Dim existe_Doc As Boolean = False
                    Dim cont1 As New DAL.ObterrelacaoContasRecebidasDao
                    ' Looks up the trimmed Doc with the other filters empty or zero. No
                    ' matching row returns False before any transaction opens.
                    Dim dt1 = cont1.ObterrelacaoContasRecebidas(0, "", _CX_Recebidas.Doc.Trim, Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "S", "S", "", "", "", 0, "DVenc", 0, Nothing, 0, "", Nothing, Nothing, False, "", 0, "")

                    If dt1.Rows.Count > 0 Then
                        existe_Doc = True
                    End If
                    cont1 = Nothing
                    If Not existe_Doc = True Then
                        Return False
                    End If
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
                Dim MatrizWhere(2, 1)
                Dim contParametro As Integer = 0
                Dim campos_Where As Object = ""

                ' Each MatrizWhere row holds the column text in (i,0) and the parameter name
                ' in (i,1). An empty name leaves the row out. Row 2 is never filled.
                MatrizWhere(0, 0) = "Doc Like "
                If _CX_Recebidas.Doc.Trim() <> "" Then
                    MatrizWhere(0, 1) = "@Doc"
                    ' Only a trailing % is added, so this is a prefix match: "123" matches
                    ' "1234" but not "A123".
                    .Parameters.Add("@Doc", OleDbType.Char).Value = _CX_Recebidas.Doc.Trim() & "%"
                Else
                    MatrizWhere(0, 1) = ""
                End If
                ' A positive ID overrides Doc: its slot is emptied and @Doc removed before @ID
                ' is added, so only ID filters.
                If _CX_Recebidas.ID > 0 Then
                    MatrizWhere(0, 1) = ""
                    .Parameters.Clear()
                End If
                MatrizWhere(1, 0) = "ID="
                If _CX_Recebidas.ID > 0 Then
                    MatrizWhere(1, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value = _CX_Recebidas.ID
                Else
                    MatrizWhere(1, 1) = ""
                End If

                ' OleDb binds parameters by position, so rows are appended in the same order
                ' the parameters were added.
                Dim i As Integer
                For i = 0 To 2
                    If MatrizWhere(i, 1) <> "" Then
                        contParametro = contParametro + 1
                        campos_Where = campos_Where & MatrizWhere(i, 0) & MatrizWhere(i, 1) & " And "
                    End If
                Next

                If campos_Where.ToString <> "" Then
                    ' Cuts the trailing " And " (5 characters): "ID=@ID And " becomes "WHERE
                    ' ID=@ID".
                    campos_Where = "WHERE " & Left(campos_Where, Len(campos_Where) - 5)
                End If

                ' With no filter the statement would empty the table, so it throws and the
                ' Catch rolls back.
                If campos_Where.ToString = "" And contParametro <= 0 Then
                    ExcluirCX_Recebidas = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbCrLf & _
                        "Não Iremos Prosseguir com a Exclusão.")
                End If

                Dim cdCmd As String
                cdCmd = "Delete  from CX_RECEBIDAS " & campos_Where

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
