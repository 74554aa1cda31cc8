Imports Cadastro.DAL

Public Class AdicionarClienteResumidoBo
    ''' <summary>
    ''' Responsável pela rotina de controle de cadastro de clientes resumido
    ''' </summary>
    Dim _novoClienteResumido As AdicionarClienteResumidoDao
    ''' <summary>
    ''' Inclui um novo cliente na base de dados
    ''' </summary>
    ''' <param name="CCLifor">Código de cadastro do cliente</param>
    ''' <param name="nClifor">Nome do cliente</param>
    ''' <param name="rgIe">Registro Geral(RG) ou Inscrição estadual do cliente</param>
    ''' <param name="eIE">Campo check box indica se o campo anterior é o RG ou a IE</param>
    ''' <param name="cnfCNPJ">CNPJ Cadastro Nacional de Pessoas Jurídicas</param>
    ''' <param name="cep">CEP</param>
    ''' <param name="cidade">Cidade</param>
    ''' <param name="bairro">Bairro</param>
    ''' <param name="uf">UF (Estado)</param>
    ''' <param name="ccid">Código da cidade no SEFAZ</param>
    ''' <param name="pEndereco">Endereço</param>
    ''' <param name="email">Endereço de email</param>
    ''' <returns>Boolean</returns>
    Function AdicionarClienteResumido(ByVal CCLifor As String, ByVal nClifor As String, ByVal rgIe As String, _
                                    ByVal eIE As Boolean, ByVal cnfCNPJ As String, ByVal cep As String, _
                                    ByVal cidade As String, ByVal bairro As String, ByVal uf As String, _
                                    ByVal ccid As String, ByVal pEndereco As String, ByVal email As String, _
                                    Optional ByVal Fant As String = "", _
                                    Optional ByVal _oFipo As String = "CLI", Optional ByVal _vendedor As Boolean = False) As Boolean
        Try
            _novoClienteResumido = New AdicionarClienteResumidoDao
            ' All fifteen values go to the DAO unchanged and in the same order. With the defaults,
            ' Fant is empty, _oFipo is "CLI" and _vendedor is False.
            Dim _retorno As Boolean = _novoClienteResumido.AdicionarClienteResumido(CCLifor, nClifor, rgIe, eIE, cnfCNPJ, cep, cidade, bairro, uf, ccid, pEndereco, email, Fant, _oFipo, _vendedor)
            ' A False result raises AdicionarClienteResumidoExceptions, so the method returns True
            ' or throws.
            If _retorno = False Then Throw New AdicionarClienteResumidoExceptions
            Return _retorno
        Catch ex As Exception
            ' This also catches the exception raised just above and rewraps it, keeping only its
            ' message.
            Throw New AdicionarClienteResumidoExceptions(ex.Message)
        Finally
            _novoClienteResumido = Nothing
            ' The Finally block runs on success and on failure alike, so the DAO field is cleared
            ' either way.
            GC.Collect()
        End Try
    End Function
End Class
