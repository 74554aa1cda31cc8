' Writes receipts to CX_RECIBO and supplies the next receipt number. ObterUltimoRecibo reads the
' largest Doc and adds one. When no Doc is given, Adicionar_Recibo calls it on a fresh instance,
' then opens the shared Conexao connection and inserts one row inside a ReadCommitted transaction,
' listing only the columns whose arguments carry a value. Both methods dispose the instance's
' command and disconnect in their Finally blocks, so an instance handles a single call.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao
Public Class Adicionar_ReciboDao

    Private _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = Nothing
    ''' <summary>
    ''' Disposed and set to Nothing by whichever method runs first on this instance.
    ''' </summary>
    Dim Command As New System.Data.OleDb.OleDbCommand

    Public Function ObterUltimoRecibo() As Integer
        Try
            ' Starts at 1 so that a read returning no usable value still yields a first number.
            Dim ID As Integer = 1
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim Ssql As String = ""
            ' Max over Doc; on an empty table the single result row holds a null.
            Ssql = "SELECT Max(CX_RECIBO.Doc) AS MaxDeID_CX_Recibo FROM CX_Recibo "
            ' Adiciona a Query
            Command.CommandText = Ssql
            ' Execultar a consulta
            Dim Leitor As OleDbDataReader = Command.ExecuteReader
            While Leitor.Read
                Try
                    ' A null Max makes CInt throw, and the fallback sets 1; a largest Doc of 41
                    ' gives 42.
                    ID = CInt(Leitor.Item("MaxDeID_CX_Recibo")) + 1
                Catch ex As Exception
                    ID = 1
                End Try

            End While
            Leitor.Close()
            Return ID
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect() 'força o coletor de lixo do .Net a atuar
            Conexao.Desconectar()
        End Try
    End Function

    ''' <summary>
    ''' Every string argument is trimmed or read, so none may be Nothing; the numeric optionals
    ''' default to 0, and at 0 their columns are left out of the insert.
    ''' </summary>
    Public Function Adicionar_Recibo(ByVal Doc As String, ByVal Tipo As String, ByVal Data As String, ByVal CEmit As String, ByVal NClifor As String, ByVal CPF As String, ByVal Ende As String, ByVal Valor As String, ByVal Cheque As String, ByVal Banco As String, ByVal Agencia As String, ByVal Extenso As String, ByVal Ref As String, Optional ByVal juros As Double = 0, Optional ByVal descontos As Double = 0, Optional ByVal despesas As Double = 0, Optional ByVal valor1 As Double = 0) As Boolean
        Adicionar_Recibo = False
        Try

            If Doc.Trim = "" Then
                ' Uses a new instance because ObterUltimoRecibo disposes its command and
                ' disconnects, which would destroy this instance's command. It also has to finish
                ' before Conectar, since its Finally closes the connection. The Integer result is
                ' stored back into the String Doc.
                Doc = New Adicionar_ReciboDao().ObterUltimoRecibo()

            End If

            Conexao.Conectar()


            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command

                .Connection = Conexao.connection
                ' Definir o tipo da Execução
                .CommandType = CommandType.Text

                ' Declara Variáveis
                Dim Ssql As String = ""

                ' 'Doc,	Tipo,	Data,	CEmit,	NClifor,	CPF,	End,	Valor,	Cheque,	Banco,	Agencia,	Extenso))

                Dim parm(17, 1) As Object
                Dim i As Int32 = 0
                Dim Campos As Object = ""
                Dim Valores As Object = ""


                ' Placeholders and parameters are added together in row order because OLE DB binds
                ' each ? by position; an argument that is blank, zero or not a date leaves its
                ' column out.
                parm(0, 0) = "Doc" : If Doc.Trim <> "" Then parm(0, 1) = "?" : .Parameters.AddWithValue("?", Doc) Else parm(0, 1) = ""
                ' Tipo keeps only its first character after trimming.
                parm(1, 0) = "Tipo" : If Tipo.Trim <> "" Then parm(1, 1) = "?" : .Parameters.AddWithValue("?", Left(Tipo.Trim, 1)) Else parm(1, 1) = ""
                ' The Data argument fills column Demis and is bound as the text it arrived with,
                ' once IsDate accepts it.
                parm(2, 0) = "Demis" : If IsDate(Data) Then parm(2, 1) = "?" : .Parameters.AddWithValue("?", Data) Else parm(2, 1) = ""
                ' Val reads only the leading number, so "12abc" counts as 12 and passes, but the
                ' original text is what gets bound.
                parm(3, 0) = "CEmit" : If Val(CEmit) > 0 Then parm(3, 1) = "?" : .Parameters.AddWithValue("?", CEmit) Else parm(3, 1) = ""
                parm(4, 0) = "NClifor" : If NClifor.ToString.Trim <> "" Then parm(4, 1) = "?" : .Parameters.AddWithValue("?", Left(NClifor.ToString, 50)) Else parm(4, 1) = ""
                parm(5, 0) = "CPF" : If CPF.Trim <> "" Then parm(5, 1) = "?" : .Parameters.AddWithValue("?", Left(CPF.Trim, 18)) Else parm(5, 1) = ""
                ' The brackets make the SQL read End as a column name.
                parm(6, 0) = "[End]" : If Ende.Trim <> "" Then parm(6, 1) = "?" : .Parameters.AddWithValue("?", Left(Ende.Trim, 200)) Else parm(6, 1) = ""
                parm(7, 0) = "Cheque" : If Cheque.Trim <> "" Then parm(7, 1) = "?" : .Parameters.AddWithValue("?", Left(Cheque.Trim, 7)) Else parm(7, 1) = ""
                parm(8, 0) = "Banco" : If Banco.Trim <> "" Then parm(8, 1) = "?" : .Parameters.AddWithValue("?", Left(Banco.Trim, 30)) Else parm(8, 1) = ""
                parm(9, 0) = "Agencia" : If Agencia.Trim <> "" Then parm(9, 1) = "?" : .Parameters.AddWithValue("?", Left(Agencia.Trim, 6)) Else parm(9, 1) = ""
                parm(10, 0) = "Extenso" : If Extenso.Trim <> "" Then parm(10, 1) = "?" : .Parameters.AddWithValue("?", Extenso.Trim) Else parm(10, 1) = ""
                parm(11, 0) = "Ref" : If Ref.Trim <> "" Then parm(11, 1) = "?" : .Parameters.AddWithValue("?", Ref.Trim) Else parm(11, 1) = ""

                ' Valor is a String compared with 0, so VB converts it to a number; text that does
                ' not convert raises an error, and the Catch rolls the transaction back.
                parm(12, 0) = "Valor" : If Valor > 0 Then parm(12, 1) = "?" : .Parameters.AddWithValue("?", Valor) Else parm(12, 1) = ""
                parm(13, 0) = "juros" : If juros > 0 Then parm(13, 1) = "?" : .Parameters.AddWithValue("?", juros) Else parm(13, 1) = ""
                parm(14, 0) = "despesas" : If despesas > 0 Then parm(14, 1) = "?" : .Parameters.AddWithValue("?", despesas) Else parm(14, 1) = ""
                parm(15, 0) = "descontos" : If descontos > 0 Then parm(15, 1) = "?" : .Parameters.AddWithValue("?", descontos) Else parm(15, 1) = ""
                parm(16, 0) = "valor1" : If valor1 > 0 Then parm(16, 1) = "?" : .Parameters.AddWithValue("?", valor1) Else parm(16, 1) = ""

                ' Row 17 is never assigned; its Nothing compares as equal to the empty string and
                ' is skipped.
                For ii As Integer = 0 To 17
                    If parm(ii, 1) <> "" Then Campos = Campos & parm(ii, 0) & ","
                Next
                ' Array filtrado. 
                Dim j = Campos.ToString.Length - 1
                ' Removes the trailing comma; with Doc, Tipo and Valor set, Campos is
                ' Doc,Tipo,Valor and Valores ends as ?,?,?.
                If Right(Campos, 1) = "," Then
                    Campos = Left(Campos, j)
                End If
                For iii As Integer = 0 To 17
                    If parm(iii, 1) <> "" Then Valores = Valores & parm(iii, 1) & ","
                Next
                ' Array filtrado. 
                j = Valores.ToString.Length - 1
                If Right(Valores, 1) = "," Then
                    Valores = Left(Valores, j)
                End If

                Ssql = "INSERT  INTO  CX_RECIBO  " & "(" & Campos & ")" & " VALUES (" & Valores & ")"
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
            ' True is returned only after the commit succeeds; any failure leaves through the
            ' Catch instead of returning False.
            Adicionar_Recibo = True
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
            ' Closes the connection after the transaction and command are released.
            Conexao.Desconectar()
        End Try
    End Function
End Class
