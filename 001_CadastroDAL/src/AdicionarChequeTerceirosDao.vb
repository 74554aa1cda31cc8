' Inserts one third-party cheque row into CX_CHEQUE, with every argument optional so callers pass
' only the columns they have. Each argument that is non-blank, positive or non-Nothing contributes
' a column name, a "?" placeholder and a trimmed parameter, in a fixed row order. The other
' arguments are omitted and left for the database to fill. The rows are joined into column and
' value lists, and the INSERT runs inside a ReadCommitted transaction on the shared Conexao
' connection. The finally block disposes the transaction and command and disconnects on both
' success and failure.
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL

Public Class AdicionarChequeTerceirosDao
    ''' <summary>
    ''' This holds the per-call transaction so the Catch and Finally blocks can roll it back and
    ''' dispose it.
    ''' </summary>
    Dim _transacao As OleDb.OleDbTransaction = Nothing
    Private _retValor As Boolean = False
    Dim Command As OleDb.OleDbCommand = New OleDb.OleDbCommand


    ''' <summary>
    ''' Every string argument must be non-Nothing. Each one is trimmed before the blank test, so a
    ''' Nothing string throws inside the Try after the transaction has begun, and the work is rolled
    ''' back.
    ''' </summary>
    Public Function AdicionarChequeTerceiros(Optional ByVal Doc As String = "", _
                        Optional ByVal DMov As Date? = Nothing, _
                        Optional ByVal DEmis As Date? = Nothing, _
                        Optional ByVal DVenc As Date? = Nothing, _
                        Optional ByVal Banco As String = "", _
                        Optional ByVal CCor As String = "", _
                        Optional ByVal Agencia As String = "", _
                        Optional ByVal Valor As Double = 0, _
                        Optional ByVal obs As String = "", _
                        Optional ByVal CEmit As Integer = 0, _
                        Optional NEmit As String = "", _
                        Optional ByVal CPort As Integer = 0, _
                        Optional ByVal NPort As String = "", _
                        Optional ByVal CDest As Integer = 0, _
                        Optional ByVal NDest As String = "", _
                        Optional ByVal DEnv As Date? = Nothing, _
                        Optional ByVal Venda As String = "", _
                        Optional ByVal CVend As Integer = 0, _
                        Optional ByVal Desab As Boolean? = Nothing, _
                        Optional ByVal caminhoImagem As String = "", _
                        Optional ByVal DOCS_VINC As String = "") As Boolean

        Dim retorno As Boolean = False
        Try

            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command

                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim cmd As String = ""

                ' Twenty-two rows are declared. Rows 0 to 20 are filled, and row 21 stays Nothing,
                ' which the late-bound <> treats as equal to "", so it never reaches the
                ' statement.
                Dim array(21, 1) As Object
                Dim idx As Integer = 0

                Dim campos As Object = ""
                Dim values As Object = ""

                array(0, 0) = "Doc"
                If (Doc.Trim <> "") Then
                    array(0, 1) = "?"
                    ' The trimmed value goes through the Left extension with a per-column length:
                    ' 12 here, 40 for Banco, NPort and NDest, and 255 for FOTO and DOCS_VINC. The
                    ' stored text is that result, not the raw argument.
                    .Parameters.AddWithValue("?", Doc.ToString.Trim.Left(12))
                Else
                    array(0, 1) = ""
                End If
                array(1, 0) = "DMov"
                ' A nullable date is included whenever it carries a value, whatever that date is.
                ' Only Nothing leaves the column out.
                If DMov IsNot Nothing Then
                    array(1, 1) = "?"
                    .Parameters.AddWithValue("?", DMov)
                Else
                    array(1, 1) = ""
                End If
                array(2, 0) = "DEmis"
                If DEmis IsNot Nothing Then
                    array(2, 1) = "?"
                    .Parameters.AddWithValue("?", DEmis)
                Else
                    array(2, 1) = ""
                End If
                array(3, 0) = "DVenc"
                If DVenc IsNot Nothing Then
                    array(3, 1) = "?"
                    .Parameters.AddWithValue("?", DVenc)
                Else
                    array(3, 1) = ""
                End If
                array(4, 0) = "Banco"
                If (Banco.Trim <> "") Then
                    array(4, 1) = "?"
                    .Parameters.AddWithValue("?", Banco.ToString.Trim.Left(40))
                Else
                    array(4, 1) = ""
                End If
                array(5, 0) = "CCor"
                If (CCor.Trim <> "") Then
                    array(5, 1) = "?"
                    .Parameters.AddWithValue("?", CCor.ToString.Trim.Left(10))
                Else
                    array(5, 1) = ""
                End If
                array(6, 0) = "Agencia"
                If (Agencia.Trim <> "") Then
                    array(6, 1) = "?"
                    .Parameters.AddWithValue("?", Agencia.ToString.Trim.Left(8))
                Else
                    array(6, 1) = ""
                End If
                array(7, 0) = "Valor"
                ' Zero or negative amounts are treated as absent, so a cheque with Valor 0 is
                ' inserted without a Valor column.
                If (Valor > 0) Then
                    array(7, 1) = "?"
                    .Parameters.AddWithValue("?", Valor)
                Else
                    array(7, 1) = ""
                End If
                array(8, 0) = "obs"
                If (obs.Trim <> "") Then
                    array(8, 1) = "?"
                    .Parameters.AddWithValue("?", obs.ToString.Trim)
                Else
                    array(8, 1) = ""
                End If
                array(9, 0) = "CEmit"
                ' The code columns follow the same rule: 0, the default, means the value was not
                ' supplied.
                If (CEmit > 0) Then
                    array(9, 1) = "?"
                    .Parameters.AddWithValue("?", CEmit)
                Else
                    array(9, 1) = ""
                End If
                array(10, 0) = "NEmit"
                If (NEmit.Trim <> "") Then
                    array(10, 1) = "?"
                    .Parameters.AddWithValue("?", NEmit.ToString.Trim.Left(60))
                Else
                    array(10, 1) = ""
                End If
                array(11, 0) = "CPort"
                If (CPort > 0) Then
                    array(11, 1) = "?"
                    .Parameters.AddWithValue("?", CPort)
                Else
                    array(11, 1) = ""
                End If
                array(12, 0) = "NPort"
                If (NPort.Trim <> "") Then
                    array(12, 1) = "?"
                    .Parameters.AddWithValue("?", NPort.ToString.Trim.Left(40))
                Else
                    array(12, 1) = ""
                End If
                array(13, 0) = "CDest"
                If (CDest > 0) Then
                    array(13, 1) = "?"
                    .Parameters.AddWithValue("?", CDest)
                Else
                    array(13, 1) = ""
                End If
                array(14, 0) = "NDest"
                If (NDest.Trim <> "") Then
                    array(14, 1) = "?"
                    .Parameters.AddWithValue("?", NDest.ToString.Trim.Left(40))
                Else
                    array(14, 1) = ""
                End If
                array(15, 0) = "DEnv"
                If DEnv IsNot Nothing Then
                    array(15, 1) = "?"
                    .Parameters.AddWithValue("?", DEnv)
                Else
                    array(15, 1) = ""
                End If
                array(16, 0) = "Venda"
                If (Venda.Trim <> "") Then
                    array(16, 1) = "?"
                    .Parameters.AddWithValue("?", Venda.ToString.Trim.Left(15))
                Else
                    array(16, 1) = ""
                End If
                array(17, 0) = "CVend"
                If (CVend > 0) Then
                    array(17, 1) = "?"
                    .Parameters.AddWithValue("?", CVend)
                Else
                    array(17, 1) = ""
                End If
                ' The name is written in brackets, so it appears quoted in the generated column
                ' list.
                array(18, 0) = "[Desab]"
                ' False is a value, so Desab = False is still written. Only Nothing omits the
                ' column.
                If Desab IsNot Nothing Then
                    array(18, 1) = "?"
                    .Parameters.AddWithValue("?", Desab)
                Else
                    array(18, 1) = ""
                End If
                ' The caminhoImagem argument is stored in the FOTO column.
                array(19, 0) = "FOTO"
                If (caminhoImagem.Trim <> "") Then
                    array(19, 1) = "?"
                    .Parameters.AddWithValue("?", caminhoImagem.ToString.Trim.Left(255))
                Else
                    array(19, 1) = ""
                End If
                array(20, 0) = "DOCS_VINC"
                If (DOCS_VINC.Trim <> "") Then
                    array(20, 1) = "?"
                    .Parameters.AddWithValue("?", DOCS_VINC.ToString.Trim.Left(255))
                Else
                    array(20, 1) = ""
                End If


                '//// TRABALHANDO OS CAMPOS E VALORES ////

                For I As Integer = 0 To (array.Length / 2) - 1
                    ' Length is 44, so this loop visits rows 0 to 21.
                    If (array(I, 1) <> "") Then
                        campos &= array(I, 0) & ","
                    End If
                Next I
                'retira ultima virgula	
                Dim tamanho As Integer = campos.ToString.Length - 1
                ' With only Doc and Valor set, campos is "Doc,Valor," (10 characters), tamanho is
                ' 9 and the trailing comma is removed.
                If (ExtencaoSolar.Right(campos, 1) = ",") Then
                    campos = campos.ToString.Left(tamanho)
                End If

                ' Length/2 - 2 is 20, so this loop stops at the DOCS_VINC row. Because row 21 is
                ' never filled, both loops still select the same rows, and the placeholder count
                ' matches the column count.
                For I As Integer = 0 To (array.Length / 2) - 2
                    If (array(I, 1) <> "") Then
                        values &= array(I, 1) & ","
                    End If
                Next I
                'retira ultima virgula	
                tamanho = values.ToString.Length - 1
                If (ExtencaoSolar.Right(values, 1) = ",") Then
                    values = values.ToString.Left(tamanho)
                End If

                ' For the Doc and Valor example this produces INSERT  INTO  CX_CHEQUE  (Doc,Valor)
                ' VALUES (?,?), and the two parameters bind in that order.
                cmd = "INSERT  INTO  CX_CHEQUE" & _
                        "  (" & campos & ")" & _
                        " VALUES " & _
                        "(" & values & ")"

                .CommandText = cmd

                .Transaction = _transacao

                .ExecuteNonQuery()

                ' Parameters are cleared only on the success path. On failure the command is
                ' disposed in Finally with them still attached.
                .Parameters.Clear()

            End With


            '//confirma transacao
            _transacao.Commit()
            _retValor = True
            retorno = True
            Return retorno

        Catch ex As Exception
            ' The rollback undoes the single INSERT. The caller then sees a new plain Exception
            ' holding only the original message.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally

            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Not Command Is Nothing Then
                ' The command is cancelled, disposed and cleared from the field, so this instance
                ' holds no command after the call returns.
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()

            ' The disconnect runs whether the insert committed or failed.
            Conexao.Desconectar()

        End Try

    End Function


End Class
