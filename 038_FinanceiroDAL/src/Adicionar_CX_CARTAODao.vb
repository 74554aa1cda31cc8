' Inserts one CX_CARTAO row from the entity held in _CX_CArtao, inside a ReadCommitted transaction
' on the shared Conexao connection. The caller sets _CX_CArtao and then calls AdicionarCX_CARTAO.
' The row's ID comes from ObterUltimoCX_CARTAoDao before the connection is opened. Only columns
' with a meaningful value go into the statement, and the command is disposed at the end of the
' call, so each instance serves one insert.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao
Public Class Adicionar_CX_CARTAODao

    Private _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = Nothing

    ''' <summary>
    ''' Must be set before AdicionarCX_CARTAO runs; its text members are trimmed, so none of them
    ''' may be Nothing.
    ''' </summary>
    Public _CX_CArtao As CX_CARTAO
    ''' <summary>
    ''' Shared by the whole insert and disposed and set to Nothing in the Finally block, so a second
    ''' call on the same instance has no command to use.
    ''' </summary>
    Dim Command As New System.Data.OleDb.OleDbCommand
    Public Function AdicionarCX_CARTAO() As Boolean
        AdicionarCX_CARTAO = Nothing
        Try
            Dim obue As New ObterUltimoCX_CARTAoDao
            ' The new key is fetched before Conexao.Conectar, so that lookup runs outside this
            ' insert's transaction; a key of 0 or less leaves ID out of the statement.
            Dim Codigo As Integer = obue.ObterUltimoCX_CArtao
            ' Abrir a conexão com o Banco de Dados
            ' Criar o objeto de transação
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                ' Atribuir a Conexao
                .Connection = Conexao.connection
                ' Definir o tipo da Execução
                .CommandType = CommandType.Text
                ' Declara Variáveis
                Dim Ssql As String = ""
                ' ID,	CCLifor,	Doc,	DMOv,	NCLIFOR,	CBand,	Valor,	NBand,	OBS,	Origem,	CBco,	NBCO,	DCompBco,	COmp,	COmpAuto,	DVenc

                Dim parm(17, 1) As Object
                Dim i As Int32 = 0
                Dim Campos As Object = ""
                Dim Valores As Object = ""
                ' Each row of parm pairs a column name with a placeholder. A value that is zero,
                ' blank, absent or False leaves the placeholder empty and adds no parameter, so
                ' the column is omitted and the database fills it. Parameters are added in the
                ' same row order the loops below read, which matters because OLE DB binds each ?
                ' by position.
                parm(0, 0) = "ID" : If Codigo > 0 Then parm(0, 1) = "?" : .Parameters.AddWithValue("?", Codigo) Else parm(0, 1) = ""
                parm(1, 0) = "CCLifor" : If _CX_CArtao.CCLifor > 0 Then parm(1, 1) = "?" : .Parameters.AddWithValue("?", _CX_CArtao.CCLifor) Else parm(1, 1) = ""
                ' Text values are trimmed and cut with Left to fixed widths; for example, a
                ' 25-character Doc keeps its first 20 characters.
                parm(2, 0) = "Doc" : If _CX_CArtao.DOC.Trim <> "" Then parm(2, 1) = "?" : .Parameters.AddWithValue("?", Left(_CX_CArtao.DOC.Trim, 20)) Else parm(2, 1) = ""
                parm(3, 0) = "DMOv" : If _CX_CArtao.DMOv.HasValue Then parm(3, 1) = "?" : .Parameters.AddWithValue("?", _CX_CArtao.DMOv) Else parm(3, 1) = ""
                parm(4, 0) = "NCLIFOR" : If _CX_CArtao.NCLIFOR.Trim <> "" Then parm(4, 1) = "?" : .Parameters.AddWithValue("?", Left(_CX_CArtao.NCLIFOR.Trim, 150)) Else parm(4, 1) = ""
                parm(5, 0) = "CBand" : If _CX_CArtao.CBand > 0 Then parm(5, 1) = "?" : .Parameters.AddWithValue("?", _CX_CArtao.CBand) Else parm(5, 1) = ""
                parm(6, 0) = "Valor" : If _CX_CArtao.VALOR > 0 Then parm(6, 1) = "?" : .Parameters.AddWithValue("?", _CX_CArtao.VALOR) Else parm(6, 1) = ""
                parm(7, 0) = "NBand" : If _CX_CArtao.NBand.Trim <> "" Then parm(7, 1) = "?" : .Parameters.AddWithValue("?", Left(_CX_CArtao.NBand.Trim, 30)) Else parm(7, 1) = ""
                parm(8, 0) = "OBS" : If _CX_CArtao.OBS.Trim <> "" Then parm(8, 1) = "?" : .Parameters.AddWithValue("?", _CX_CArtao.OBS.Trim) Else parm(8, 1) = ""
                parm(9, 0) = "Origem" : If _CX_CArtao.Origem.Trim <> "" Then parm(9, 1) = "?" : .Parameters.AddWithValue("?", Left(_CX_CArtao.Origem.Trim, 20)) Else parm(9, 1) = ""
                parm(10, 0) = "CBco" : If _CX_CArtao.CBco > 0 Then parm(10, 1) = "?" : .Parameters.AddWithValue("?", _CX_CArtao.CBco) Else parm(10, 1) = ""
                parm(11, 0) = "NBCO" : If _CX_CArtao.NBCO.Trim <> "" Then parm(11, 1) = "?" : .Parameters.AddWithValue("?", Left(_CX_CArtao.NBCO.Trim, 30)) Else parm(11, 1) = ""
                parm(12, 0) = "DCompBco" : If _CX_CArtao.DCompBco.HasValue Then parm(12, 1) = "?" : .Parameters.AddWithValue("?", _CX_CArtao.DCompBco) Else parm(12, 1) = ""
                ' The flags are written only when True; False is omitted like any other empty
                ' value.
                parm(13, 0) = "COmp" : If _CX_CArtao.COmp Then parm(13, 1) = "?" : .Parameters.AddWithValue("?", _CX_CArtao.COmp) Else parm(13, 1) = ""
                parm(14, 0) = "COmpAuto" : If _CX_CArtao.COmpAuto Then parm(14, 1) = "?" : .Parameters.AddWithValue("?", _CX_CArtao.COmpAuto) Else parm(14, 1) = ""
                parm(15, 0) = "DVenc" : If _CX_CArtao.DVenc.HasValue Then parm(15, 1) = "?" : .Parameters.AddWithValue("?", _CX_CArtao.DVenc) Else parm(15, 1) = ""

                ' Rows that were never assigned hold Nothing, which VB compares as equal to the
                ' empty string, so they are skipped like omitted columns.
                For ii As Integer = 0 To 16
                    If parm(ii, 1) <> "" Then Campos = Campos & parm(ii, 0) & ","
                Next
                ' Array filtrado. 
                Dim j = Campos.ToString.Length - 1
                ' Drops the trailing comma; with ID 3, CCLifor 5 and Valor 10 set, Campos becomes
                ' ID,CCLifor,Valor.
                If Right(Campos, 1) = "," Then
                    Campos = Left(Campos, j)
                End If
                For iii As Integer = 0 To 16
                    If parm(iii, 1) <> "" Then Valores = Valores & parm(iii, 1) & ","
                Next
                ' Array filtrado. 
                j = Valores.ToString.Length - 1
                ' For the same example Valores becomes ?,?,?, one marker per bound parameter.
                If Right(Valores, 1) = "," Then
                    Valores = Left(Valores, j)
                End If

                ' If every value were omitted, both lists would be empty and the statement would
                ' name no columns.
                Ssql = "INSERT  INTO  CX_CARTAO " & "(" & Campos & ")" & " VALUES (" & Valores & ")"
                ' Informar a Query
                .CommandText = Ssql
                .Transaction = _transacao
                ' Executar
                .ExecuteNonQuery()
                ' Remover Parametros da memória
                .Parameters.Clear()
            End With

            ' Commitar a transação
            _transacao.Commit()
            _retvalor = True
            AdicionarCX_CARTAO = True
        Catch ex As Exception
            ' Caso ocorra erro devolve ao Contexto Anterior
            _transacao.Rollback()
            ' Callers receive a plain Exception that carries only the original message.
            Throw New Exception(ex.Message)
        Finally
            ' Limpar o objeto de transação caso ele ja não tenha sido utilizado
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect() 'força o coletor de lixo do .Net a atuar
            ' The connection is closed last, after the transaction and command are released.
            Conexao.Desconectar()
        End Try
    End Function


End Class
