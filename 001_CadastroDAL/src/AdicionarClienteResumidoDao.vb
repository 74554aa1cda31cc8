' Inserts one row into the CLifor table from a short set of client fields, inside its own
' ReadCommitted transaction on the shared Conexao connection. AdicionarClienteResumido picks the
' document column and the TIPO and pessoa values from the document length and the _vendedor flag.
' It then cuts each text to a fixed length and binds the values by position to the question marks
' of the INSERT. On success it commits and returns True; on any error it rolls back and rethrows,
' and in every case the Finally block disposes the transaction and command and disconnects.
Imports Loguin.DAL
Imports System.Data
Imports System.Data.OleDb
Imports GENERIC.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Public Class AdicionarClienteResumidoDao


#Region "Atributos"

    ''' <summary>
    ''' Held per instance only for the span of one call; the Finally block disposes it and resets it
    ''' to Nothing.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    Private Command As New OleDbCommand ' Variável que executa o comando de manipulação do source
#End Region

#Region "Exibir"

    Public Function AdicionarClienteResumido(ByVal CCLifor As String, ByVal nClifor As String, _
                                    ByVal rgIe As String, ByVal eIE As Boolean, ByVal cnfCNPJ As String, _
                                    ByVal cep As String, ByVal cidade As String, ByVal bairro As String, _
                                    ByVal uf As String, ByVal ccid As String, ByVal pEndereco As String, _
                                    ByVal email As String, Optional ByVal Fant As String = "", Optional ByVal _oFipo As String = "CLI", Optional ByVal _vendedor As Boolean = False) As Boolean

        Dim _retorno As Boolean = False
        Try
            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                Dim _rgIe As String = ""
                ' Rg receives the registration text only when eIE is False, while IE below always
                ' receives rgIe.
                If eIE = False Then
                    _rgIe = rgIe
                End If

                Dim cnf As String = ""
                Dim tipo As String = _oFipo
                Dim tippessoa As String = ""
                ' A trimmed document of exactly 14 characters goes to the CGC column as type FOR
                ' and pessoa J; any other length, including empty, goes to CPF as type CLI and
                ' pessoa F. Example: "12345678000199" gives CGC, 'FOR', 'J', while "12345678901"
                ' gives CPF, 'CLI', 'F'.
                If Trim(cnfCNPJ).Length > 0 Then
                    If Trim(cnfCNPJ).Length = 14 Then
                        cnf = "CGC"
                        tipo = "'FOR'"
                        tippessoa = "'J'"
                    Else
                        cnf = "CPF"
                        tipo = "'CLI'"
                        tippessoa = "'F'"
                    End If
                Else
                    cnf = "CPF"
                    tipo = "'CLI'"
                    tippessoa = "'F'"
                End If
                ' Applied last, so the vendor flag overrides the document-based choice and also
                ' adds the Venda column to the INSERT.
                If _vendedor Then
                    cnf = "CPF"
                    tipo = "'FUN'"
                    tippessoa = "'F'"
                End If

                Fant = Left(Fant, 100)
                ' Runs before nClifor is cut to 50, so an empty Fant takes up to 100 characters of
                ' the name.
                If Fant = "" Then Fant = Left(nClifor, 100)
                nClifor = Left(nClifor, 50)
                If _rgIe.Trim <> "" Then
                    _rgIe = Left(PegaNUmerodeumaString(_rgIe), 25)
                Else
                    _rgIe = ""

                End If
                If rgIe.Trim <> "" Then
                    rgIe = Left(PegaNUmerodeumaString(rgIe), 20)
                Else
                    rgIe = ""

                End If

                cnfCNPJ = Left(cnfCNPJ, 14)
                cep = Left(PegaNUmerodeumaString(cep), 9)
                cidade = Left(cidade, 40)
                uf = Left(uf, 2)
                bairro = Left(bairro, 25)
                pEndereco = Left(pEndereco, 100)
                ccid = Left(ccid, 10)

                .Connection = Conexao.connection
                .CommandType = CommandType.Text

                ' TIPO, pessoa and the Venda value are written into the SQL text rather than
                ' bound; every other value is a ? placeholder.
                .CommandText = "INSERT INTO CLifor (CCLifor,  " _
                    & "NCLifor, Fant, Rg, IE ," & cnf & _
    ", cep, Cid,UF,Bair," _
                    & "nCid,[End],TIPO,pessoa,email" & IIf(_vendedor, ",Venda", "") & ") VALUES (?,?,?," & _
                    "?,?,?,?,?,?," & _
                    "?,?,?," & tipo & "," & tippessoa & ",?" & IIf(_vendedor, "," & True, "") & ")"

                ' OleDb binds parameters by position, so these additions must follow the column
                ' order of the INSERT, with the CGC or CPF value sixth; the names are not used for
                ' matching.
                .Parameters.AddWithValue("@CCLifor", CCLifor.Trim)
                .Parameters.AddWithValue("@NCLifor", nClifor)
                .Parameters.AddWithValue("@Fant", Fant)
                .Parameters.AddWithValue("@Rg", _rgIe)
                .Parameters.AddWithValue("@IE", rgIe)
                .Parameters.AddWithValue("@" & cnf, cnfCNPJ)
                .Parameters.AddWithValue("@cep", cep)
                .Parameters.AddWithValue("@Cid", cidade)
                .Parameters.AddWithValue("@UF", uf)
                .Parameters.AddWithValue("@Bair", bairro)
                .Parameters.AddWithValue("@nCid", ccid)
                .Parameters.AddWithValue("@End", pEndereco)
                .Parameters.AddWithValue("@email", email)

                .Transaction = _transacao

                .ExecuteNonQuery()
            End With

            _transacao.Commit()
            _retvalor = True
            _retorno = True
            Return _retorno
        Catch ex As Exception
            _transacao.Rollback()
            ' Callers receive a plain Exception holding only the original message.
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function


#End Region


End Class
