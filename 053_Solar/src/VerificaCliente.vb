Imports Key.BLL
Imports System.Web.Script.Serialization
Imports Key.Entidades
Imports Key.BLL.FiliaisBo
Imports Cadastro.BLL
Imports Solar.Core
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Public Class VerificaCliente
    Private frmModalGlobal As New Form
    Private IncluirKeyEmpresa As IncluirKey_EmpresaBo
    Private IncluiChaveRegistro As IncluiChaveRegistroBo
    Private AlterarChaveKeySys As AlterarValorKey_SysBo
    Private AlterarChaveKeyUsuario As AlterarCaminhoDadosKey_UsuarioBo
    Private AdicionarCliente As AdicionarClienteResumidoBo
    Private _ObterChaveLocal As ObterDadosChaveBo
    Private stxtStringConexao As String = ""
    Public nomeOnline As String
    Public bloqueado As Integer
    Public cadastro, vencimento As Date
    Public diaspvence As Integer
    Public ultimologin As Date
    Public pago As Integer
    Public registrado As Date
    Public versaoCliente, chavesdelicenca As Object
    Dim LogArquivo As String = "C:\SOLAR\LOG\LogWeb.txt"
    Public Sub RegistraEvento(texto As String)
        If Not System.IO.Directory.Exists("C:\SOLAR\LOG") Then
            System.IO.Directory.CreateDirectory("C:\SOLAR\LOG")
        End If
        System.IO.File.AppendAllText(LogArquivo, Convert.ToString(Date.Now.ToString + ": ") & texto & vbCrLf)
    End Sub
    Public Function IncluirEmpresaLocal(ByVal NEmpr As String, ByVal Fant As String, ByVal [End] As String, ByVal Bair As String,
            ByVal Cid As String, ByVal UF As String, ByVal Cep As String, ByVal Fone As String, ByVal CGC As String,
            ByVal IE As String, ByVal CCid As String, Optional ByVal CRT As String = "1", Optional ByVal email As String = "",
            Optional ByVal CCusto As Integer = 1, Optional DIAS_PARA_VENCER As Integer = 40, Optional Cadastro As Date = Nothing,
            Optional CONECTADO As Integer = 1, Optional ULTIMO_LOGIN As Date = Nothing) As Boolean
        Dim res As Boolean = False
        Try
            IncluirKeyEmpresa = New IncluirKey_EmpresaBo
            res = IncluirKeyEmpresa.IncluirKey_Empresa(NEmpr, Fant, [End].Trim.PreparaStringNFe, Bair.Trim.PreparaStringNFe, Cid.Trim.PreparaStringNFe, UF.Trim, Cep.Trim.PreparaStringNFe(True, True), Fone.Trim,
                                                      CGC.Trim, IE.Trim, CCid.Trim, False, CRT, email.Trim, 1)

            If Not res Then Throw New IncluirKey_EmpresaExceptions
            AlterarChaveKeySys = New AlterarValorKey_SysBo
            AlterarChaveKeyUsuario = New AlterarCaminhoDadosKey_UsuarioBo
            ' INCLUINDO CNPJ
            res = AlterarChaveKeySys.AlterarValorKey_Sys(CGC.Trim, 1)
            ' INCLUINDO UF
            res = AlterarChaveKeySys.AlterarValorKey_Sys(UF.Trim, 13)
            If (CRT.Trim = "1") Then
                res = AlterarChaveKeySys.AlterarValorKey_Sys(1, 95)
                res = AlterarChaveKeySys.AlterarValorKey_Sys(1, 120)
                res = AlterarChaveKeySys.AlterarValorKey_Sys("500", 504)
            Else
                res = AlterarChaveKeySys.AlterarValorKey_Sys(0, 95)
                res = AlterarChaveKeySys.AlterarValorKey_Sys(0, 120)
                res = AlterarChaveKeySys.AlterarValorKey_Sys("090", 504)
            End If
            ' NOT CIDADE - 20
            res = AlterarChaveKeySys.AlterarValorKey_Sys(Cid.Trim.PreparaStringNFe, 20)
            res = AlterarChaveKeySys.AlterarValorKey_Sys(2, 572)
            res = AlterarChaveKeySys.AlterarValorKey_Sys(3, 573)
            res = AlterarChaveKeySys.AlterarValorKey_Sys(1, 574)
            ' DADOS 
            Dim NOMECAMINHODB As String = stxtStringConexao.Trim.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "")
            Try
                res = AlterarChaveKeyUsuario.AlterarCaminhoDadosKey_Usuario(NOMECAMINHODB)
            Catch ex As AlterarCaminhoDadosKey_UsuarioExceptions
                Me.frmModalGlobal = New MetroMessageBox("Erro.", $"Caminho de Dados não alterado na Key_Usuario.",
                                 MetroMessageBoxButtons.OK)
                Me.frmModalGlobal.ShowDialog()
            End Try

            Try
                AdicionarCliente = New AdicionarClienteResumidoBo
                res = AdicionarCliente.AdicionarClienteResumido(1, NEmpr, IE.Trim, True, CGC.Trim, Cep.Trim.PreparaStringNFe(True, True), Cid.Trim.PreparaStringNFe, Bair.Trim.PreparaStringNFe, UF.Trim, CCid.Trim, [End].Trim.PreparaStringNFe, email.Trim, Fant, "CLI")
                If Not res Then Throw New AdicionarClienteResumidoExceptions
            Catch ex As AdicionarClienteResumidoExceptions
                Me.frmModalGlobal = New MetroMessageBox("Erro.", $"Erro ao incluir sua empresa.",
                                 MetroMessageBoxButtons.OK)
                Me.frmModalGlobal.ShowDialog()
            End Try

            Try
                AdicionarCliente = New AdicionarClienteResumidoBo
                res = AdicionarCliente.AdicionarClienteResumido(2, "VENDEDOR", "", False, "", Cep.Trim.PreparaStringNFe(True, True), Cid.Trim.PreparaStringNFe, Bair.Trim.PreparaStringNFe, UF.Trim, CCid.Trim, [End].Trim.PreparaStringNFe, "", "VENDEDOR", "FUN", True)
                If Not res Then Throw New AdicionarClienteResumidoExceptions
            Catch ex As AdicionarClienteResumidoExceptions
                Me.frmModalGlobal = New MetroMessageBox("Erro.", $"Erro ao incluir seu primeiro vendedor.",
                                 MetroMessageBoxButtons.OK)
                Me.frmModalGlobal.ShowDialog()
            End Try

            Try
                AdicionarCliente = New AdicionarClienteResumidoBo
                res = AdicionarCliente.AdicionarClienteResumido(3, "CONSUMIDOR", "", False, "", Cep.Trim.PreparaStringNFe(True, True), Cid.Trim.PreparaStringNFe, Bair.Trim.PreparaStringNFe, UF.Trim, CCid.Trim, [End].Trim.PreparaStringNFe, "", "CONSUMIDOR", "CLI")
                If Not res Then Throw New AdicionarClienteResumidoExceptions
            Catch ex As AdicionarClienteResumidoExceptions
                Me.frmModalGlobal = New MetroMessageBox("Erro.", $"Erro ao incluir seu primeiro cliente.",
                                 MetroMessageBoxButtons.OK)
                Me.frmModalGlobal.ShowDialog()
            End Try

            Dim Caminho As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper)
            Caminho = Caminho.Replace("BIN", "DRIVERS")
            Dim chav1 As String = Extencao.ExtencaoSolar.EncryptINI("Win32", "SamplepassWord")

            WriteINI("Platf", "Plat", chav1, Caminho & "\Doc.ini")
            WriteINI("Drv/Prov", "Drv", "Access", Caminho & "\Doc.ini")
            WriteINI("DLL", "NDLL", "", Caminho & "\Doc.ini")
            WriteINI("BEMATECH", "ECF", "", Caminho & "\Doc.ini")
            WriteINI("LINHAACC", "LINHA", NOMECAMINHODB, Caminho & "\Doc.ini")
            WriteINI("NOMECAMINHODB", "NOMECAMIN", NOMECAMINHODB, Caminho & "\Doc.ini")
        Catch ex As Exception
            RegistraEvento("Rotina :  IncluirEmpresaLocal " & ex.Message)
        Finally
            IncluirKeyEmpresa = Nothing
            GC.Collect()
        End Try
        Return res
    End Function
    Public Function GerarChave171(ByVal CGC As String, ByVal DIAS_PARA_VENCER As String, ByVal Cadastro As String) As String
        Dim chave As String = ""
        Try
            chave = ChavedeRegistro(CGC.Trim, DIAS_PARA_VENCER, Cadastro).Trim
        Catch ex As Exception
            RegistraEvento("Rotina :  GerarChave171 " & ex.Message)
        End Try
        Return chave
    End Function
    Public Function IncluirChavedeRegistroLocal(ByVal CGC As String, Optional ByVal DIAS_PARA_VENCER As Integer = 40, Optional Cadastro As Date = Nothing, Optional txtStringConexao As String = "") As Boolean
        stxtStringConexao = txtStringConexao
        Dim res As Boolean = False
        IncluiChaveRegistro = New IncluiChaveRegistroBo
        Try
            Dim chave As String = ChavedeRegistro(CGC.Trim, DIAS_PARA_VENCER, Cadastro).Trim
            Dim chav1 As String = Extencao.ExtencaoSolar.EncryptINI("Win32", "SamplepassWord")
            Dim chav171 As String = "ATIVO"

            chav171 = Extencao.ExtencaoSolar.EncryptINI(chav171, "SamplePassword")
            Dim Retorno_vencimento As String = FormatDateTime(DateAdd("d", DIAS_PARA_VENCER, Cadastro), DateFormat.ShortDate)

            Dim chavela As String = Extencao.ExtencaoSolar.EncryptINI(DIAS_PARA_VENCER, "SamplepassWord")
            Dim chavevencimento As String = Extencao.ExtencaoSolar.EncryptINI(Retorno_vencimento, "SamplepassWord")
            Dim chavecadastro As String = Extencao.ExtencaoSolar.EncryptINI(Cadastro, "SamplepassWord")

            Dim conector As New StringDeConecao.LinhaDeConexao

            Dim stxtStringConexao As String = txtStringConexao.Trim
            conector.ConnectionString(stxtStringConexao)
            res = IncluiChaveRegistro.IncluirChaveDeRegistroBo(chav171, chave, chavela.Left(4), chavevencimento, chavecadastro,
                                                               Extencao.ExtencaoSolar.EncryptINI(CGC.Trim, "SamplepassWord"))
            If Not res Then Throw New IncluirKey_EmpresaExceptions
        Catch ex As Exception
            RegistraEvento("Rotina :  IncluirChavedeRegistroLocal " & ex.Message)
        Finally
            IncluiChaveRegistro = Nothing
            IncluirKeyEmpresa = Nothing
            GC.Collect()
        End Try
        Return res
    End Function

    Public Sub VerificaRegistro(cnpj As String)
        Dim lista = Nothing
        Try
            Dim API As New API
            Dim retorno_web As String = API.ConsultaChavedeRegistro(cnpj)
            If Not retorno_web Is Nothing Then
                If Not retorno_web.Trim = "null" Then

                    chavesdelicenca = lista
                    Try
                        lista = New JavaScriptSerializer().Deserialize(Of List(Of Object))(retorno_web)
                    Catch ex As Exception
                        Throw New Exception(retorno_web)
                    End Try
                    For Each a In lista

                        vencimento = FormatDateTime(a("vencimento"), DateFormat.ShortDate)
                        pago = a("pago")
                        registrado = FormatDateTime(a("registrado"), DateFormat.GeneralDate)

                    Next
                End If
            End If

        Catch ex As Exception
            RegistraEvento("Rotina :  VerificaRegistro " & ex.Message)
        Finally
            chavesdelicenca = lista
        End Try
    End Sub
    Public Sub AtualizarComando(id As Integer)
        Dim msg As String = ""
        Dim API As New API
        Try
            If Extencao.ExtencaoSolar.Verificar_conexion_a_internet("") = True Then
                msg = API.Atualizarcomando(id)
                If Not msg Is Nothing Then
                    If Not msg.Trim = "null" Then
                        If msg.Trim.Contains("OK") Then
                            msg = "OK"
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            RegistraEvento("Rotina :  AtualizarComando " & ex.Message)
        End Try
    End Sub
    Public Sub AtualizaVersaoCliente(idversao As Integer, versao As String)
        Dim msg As String = ""
        Dim API As New API
        Try
            If Extencao.ExtencaoSolar.Verificar_conexion_a_internet("") = True Then
                msg = API.AtualizaVersaoCliente(idversao, versao)
                If Not msg Is Nothing Then
                    If Not msg.Trim = "null" Then
                        If msg.Trim.Contains("OK") Then
                            msg = "OK"
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            RegistraEvento("Rotina :  AtualizaVersaoCliente " & ex.Message)
        End Try
    End Sub
    Public Sub AtualizaImagemPrintTelaCliente(cpf_cnpj As String, print As Byte())
        Dim API As New API
        Try
            If Extencao.ExtencaoSolar.Verificar_conexion_a_internet("") = True Then
                API.AtualizaImagemPrintTelaCliente(cpf_cnpj, print)
            End If
        Catch ex As Exception
            RegistraEvento("Rotina :  AtualizaImagemPrintTelaCliente " & ex.Message)
        End Try
    End Sub

    Public Function BuscarComandos(cnpj As String) As Object
        Dim retorno2 As Object
        Dim comandos = Nothing
        Try
            Dim API As New API
            Dim retorno_web As String = API.BuscarComandos(cnpj)
            If Not retorno_web Is Nothing Then
                If Not retorno_web.Trim = "null" Then


                    chavesdelicenca = comandos
                    Try
                        comandos = New JavaScriptSerializer().Deserialize(Of List(Of Object))(retorno_web)
                    Catch ex As Exception
                        Throw New Exception(retorno_web)
                    End Try


                End If
            End If
        Catch ex As Exception
            RegistraEvento("Rotina :  BuscarComandos " & ex.Message)
        End Try
        retorno2 = comandos
        Return retorno2
    End Function
    Public Function BuscarVersaoCliente(cnpj As String) As Object
        Dim retorno2 As Object
        Dim versao = Nothing
        Try
            Dim API As New API
            Dim retorno_web As String = API.BuscarVersaoCliente(cnpj)
            If Not retorno_web Is Nothing Then
                If Not retorno_web.Trim = "null" Then

                    versaoCliente = versao
                    Try
                        versao = New JavaScriptSerializer().Deserialize(Of List(Of Object))(retorno_web)
                    Catch ex As Exception
                        Throw New Exception(retorno_web)
                    End Try

                End If
            End If
        Catch ex As Exception
            RegistraEvento("Rotina :  BuscarVersaoCliente " & ex.Message)
        End Try
        retorno2 = versao
        Return retorno2
    End Function
    Public Function VerificaEmpresa(ByVal CGC As String) As Boolean

        Dim vertificacliente As Boolean = False
        Try

            If Extencao.ExtencaoSolar.Verificar_conexion_a_internet("") = True Then

                Dim API As New API
                Dim retorno_web As String = API.ConsultaClientes("buscaclientes.php", "cpf_cnpj", CGC)
                If Not retorno_web Is Nothing Then
                    If Not retorno_web.Trim = "null" Then
                        Dim lista
                        Try
                            lista = New JavaScriptSerializer().Deserialize(Of List(Of Object))(retorno_web)
                        Catch ex As Exception
                            Throw New Exception(retorno_web)
                        End Try
                        For Each a In lista
                            nomeOnline = a("nome")
                            bloqueado = a("bloqueado")
                            cadastro = FormatDateTime(a("cadastro"), DateFormat.ShortDate)
                            diaspvence = a("dias_para_vencer")
                            ultimologin = a("ultimo_login")
                        Next
                    End If
                    Try
                        If Not nomeOnline.Trim = "" Then
                            VerificaRegistro(CGC)
                            vertificacliente = True
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If
        Catch ex As Exception
            RegistraEvento("Rotina :  BuscarVersaoCliente " & ex.Message)
        End Try
        Return vertificacliente
    End Function
    Public Function AlterarStatusCliente(CGC As String, conectado As Integer, ultimo_login As Date) As String
        Dim msg As String = ""
        Dim API As New API
        Try
            If Extencao.ExtencaoSolar.Verificar_conexion_a_internet("") = True Then
                msg = API.AtualizarStatusConexao("atualizarstatuscadastrocliente.php", CGC.Trim, conectado, ultimo_login)
                If Not msg Is Nothing Then
                    If Not msg.Trim = "null" Then
                        If msg.Trim.Contains("OK") Then
                            msg = "OK"
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            RegistraEvento("Rotina :  AlterarStatusCliente " & ex.Message)
        End Try
        Return msg
    End Function
    Public Function AtualizaIdTeamviewer(CGC As String, idTeam As Integer, senhateam As String) As String
        Dim msg As String = ""
        Dim API As New API
        Try
            If Extencao.ExtencaoSolar.Verificar_conexion_a_internet("") = True Then
                msg = API.AtualizaIdTeamviewer("atualizasenhateamviewer.php", CGC.Trim, idTeam, senhateam)
                If Not msg Is Nothing Then
                    If Not msg.Trim = "null" Then
                        If msg.Trim.Contains("OK") Then
                            msg = "OK"
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            RegistraEvento("Rotina :  AtualizaIdTeamviewer " & ex.Message)
        End Try
        Return msg
    End Function
    Public Sub AtualizoDiasInativo()
        Dim msg As String = ""
        Dim API As New API
        Try
            If Extencao.ExtencaoSolar.Verificar_conexion_a_internet("") = True Then
                msg = API.AtualizoDiasInativo()
                If Not msg Is Nothing Then
                    If Not msg.Trim = "null" Then
                        If msg.Trim.Contains("OK") Then
                            msg = "OK"
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            RegistraEvento("Rotina :  AtualizoDiasInativo " & ex.Message)
        End Try
    End Sub
    Public Sub LogoutPorInatividade()
        Dim msg As String = ""
        Dim API As New API
        Try
            If Extencao.ExtencaoSolar.Verificar_conexion_a_internet("") = True Then
                msg = API.LogoutPorInatividade()
                If Not msg Is Nothing Then
                    If Not msg.Trim = "null" Then
                        If msg.Trim.Contains("OK") Then
                            msg = "OK"
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            RegistraEvento("Rotina :  LogoutPorInatividade " & ex.Message)
        End Try
    End Sub

    Public Function IncluirEmpresa2020(ByVal NEmpr As String, ByVal Fant As String, ByVal [End] As String, ByVal Bair As String,
         ByVal Cid As String, ByVal UF As String, ByVal Cep As String, ByVal Fone As String, ByVal CGC As String,
         ByVal IE As String, ByVal CCid As String, Optional ByVal CRT As String = "1", Optional ByVal email As String = "",
         Optional ByVal CCusto As Integer = 1, Optional DIAS_PARA_VENCER As Integer = 40, Optional Cadastro As Date = Nothing,
         Optional CONECTADO As Integer = 1, Optional ULTIMO_LOGIN As Date = Nothing, Optional txtStringConexao As String = "", Optional responsavel As String = "") As Object
        Dim res As Boolean = False
        stxtStringConexao = txtStringConexao
        Try
            Dim T As Boolean = Extencao.ExtencaoSolar.Verificar_conexion_a_internet("")

            If T Then
                Dim API As New API
                Dim retorno_web As String = API.ConsultaClientes("buscaclientes.php", "cpf_cnpj", CGC)
                If Not retorno_web Is Nothing Then
                    If Not retorno_web.Trim = "null" Then
                        Dim lista
                        Try
                            lista = New JavaScriptSerializer().Deserialize(Of List(Of Object))(retorno_web)
                        Catch ex As Exception
                            Throw New Exception(retorno_web)
                        End Try
                        For Each a In lista
                            nomeOnline = a("nome")
                            bloqueado = a("bloqueado")
                            Cadastro = FormatDateTime(a("cadastro"), DateFormat.ShortDate)
                        Next
                    Else

                        retorno_web = API.AdicionaClientes("incluirclientes.php", CGC.Trim, DIAS_PARA_VENCER, Cadastro, 1, responsavel, NEmpr, Fant, True)
                        If Not retorno_web Is Nothing Then
                            If retorno_web.Trim = "null" Then
                            Else
                                If Not retorno_web.Trim.Contains("OK") Then
                                    Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Tivemos um problema ao incluir o novo cliente na base de dados Remota." & vbCrLf &
"Por favor entre em contato pelo suporte whatsapp e informe o problema (11) 9 5555-0123" & vbCrLf &
"Obrigado.",
                             MetroMessageBoxButtons.OKWarning)
                                    Me.frmModalGlobal.ShowDialog()

                                Else
                                    res = IncluirEmpresaLocal(NEmpr, Fant, [End].Trim.PreparaStringNFe, Bair.Trim.PreparaStringNFe, Cid.Trim.PreparaStringNFe, UF.Trim, Cep.Trim.PreparaStringNFe(True, True), Fone.Trim,
                                                               CGC.Trim, IE.Trim, CCid.Trim, CRT, email.Trim, 1)
                                    If Not res Then Throw New IncluirKey_EmpresaExceptions

                                    res = IncluirChavedeRegistroLocal(CGC.Trim, DIAS_PARA_VENCER, Cadastro, txtStringConexao)
                                    If Not res Then Throw New IncluirKey_EmpresaExceptions

                                End If
                            End If
                        Else
                            Me.frmModalGlobal = New MetroMessageBox("Comunicação com o Servidor de Licenças.", "Não conseguimos conexão com o servidor de licenças." & vbCrLf &
"Iremos concluir a instalação apenas LOCAL, e verificar os dados com o servidor posteriormente.",
                             MetroMessageBoxButtons.OKWarning)
                            Me.frmModalGlobal.ShowDialog()

                            res = IncluirEmpresaLocal(NEmpr, Fant, [End].Trim.PreparaStringNFe, Bair.Trim.PreparaStringNFe, Cid.Trim.PreparaStringNFe, UF.Trim, Cep.Trim.PreparaStringNFe(True, True), Fone.Trim,
                                                       CGC.Trim, IE.Trim, CCid.Trim, CRT, email.Trim, 1)
                            If Not res Then Throw New IncluirKey_EmpresaExceptions

                            res = IncluirChavedeRegistroLocal(CGC.Trim, DIAS_PARA_VENCER, Cadastro, txtStringConexao)
                            If Not res Then Throw New IncluirKey_EmpresaExceptions

                        End If

                    End If


                Else
                    Me.frmModalGlobal = New MetroMessageBox("Comunicação com o Servidor de Licenças.", "Não conseguimos conexão com o servidor de licenças." & vbCrLf &
"Iremos concluir a instalação apenas LOCAL, e verificar os dados com o servidor posteriormente.",
                             MetroMessageBoxButtons.OKWarning)
                    Me.frmModalGlobal.ShowDialog()

                    res = IncluirEmpresaLocal(NEmpr, Fant, [End].Trim.PreparaStringNFe, Bair.Trim.PreparaStringNFe, Cid.Trim.PreparaStringNFe, UF.Trim, Cep.Trim.PreparaStringNFe(True, True), Fone.Trim,
                                               CGC.Trim, IE.Trim, CCid.Trim, CRT, email.Trim, 1)
                    If Not res Then Throw New IncluirKey_EmpresaExceptions

                    res = IncluirChavedeRegistroLocal(CGC.Trim, DIAS_PARA_VENCER, Cadastro, txtStringConexao)
                    If Not res Then Throw New IncluirKey_EmpresaExceptions

                End If
            Else
                res = IncluirEmpresaLocal(NEmpr, Fant, [End].Trim.PreparaStringNFe, Bair.Trim.PreparaStringNFe, Cid.Trim.PreparaStringNFe, UF.Trim, Cep.Trim.PreparaStringNFe(True, True), Fone.Trim,
                                                           CGC.Trim, IE.Trim, CCid.Trim, CRT, email.Trim, 1)
                If Not res Then Throw New IncluirKey_EmpresaExceptions

                res = IncluirChavedeRegistroLocal(CGC.Trim, DIAS_PARA_VENCER, Cadastro, txtStringConexao)
                If Not res Then Throw New IncluirKey_EmpresaExceptions

            End If
        Catch ex As Exception
            RegistraEvento("Rotina :  IncluirEmpresa2020 " & ex.Message)
        End Try
        Return res
    End Function

    Public Function IncluirVersaoCliente(ByVal cpf_cnpj_cliente As String, ByVal versao As String) As String

        Dim retornoApi As String = ""
        Dim API As New API
        Try
            retornoApi = API.IncluirVersao(cpf_cnpj_cliente.Trim, versao)
            If Not retornoApi Is Nothing Then
                If Not retornoApi.Trim = "null" Then
                    ' mantem o que veio do PHP
                End If
            End If
        Catch ex As Exception
            RegistraEvento("Rotina :  IncluirVersaoCliente " & ex.Message)
        End Try
        Return retornoApi
    End Function
    Public Function ChavedeRegistro(ByVal CGC As String, Optional ByVal DIAS_PARA_VENCER As Integer = 40, Optional Cadastro As Date = Nothing) As String
        Dim sTR As String = ""
        Try
            Dim sData As String = ""
            If Not IsDate(Cadastro) Then
                sData = FormatDateTime(Date.Now, DateFormat.ShortDate)
            Else
                sData = FormatDateTime(Cadastro, DateFormat.ShortDate)
            End If

            Dim CNPJfake As String = ""
            Dim num As Integer = 0
            Dim CriptSenha As String
            Dim G1 As String
            Do

                num = 1
                Do
                    CNPJfake = Strings.Left(Extencao.ExtencaoSolar.PegaNUmerodeumaString(Extencao.ExtencaoSolar.embaralha_numeros(100, True)), 14)
                    If Extencao.ExtencaoSolar.ValidaCNPJ(CNPJfake.ToString) Then
                        Exit Do
                    End If
                    num = num + 1
                Loop Until num > 10000

                Dim sRETORNO As String = Format(DateAdd("d", DIAS_PARA_VENCER, sData), "dd/MM/yyyy")
                CriptSenha = ""
                CriptSenha = Extencao.ExtencaoSolar.CriptSenha(sRETORNO & CNPJfake & sData & CGC)
                G1 = ""
                G1 = Mid(CriptSenha, 3, 2) & Right(CriptSenha, 2)

                Dim G2 = Strings.Left(CriptSenha, 1) & Mid(CriptSenha, 6, 5)
                Dim G3 = Mid(CriptSenha, 2, 2) & Strings.Left(CriptSenha, 5)
                Dim G4 = Mid(CriptSenha, 7, 3) & Mid(CriptSenha, 11, 2)
                G1 &= G2 & G3 & G4
                G1 = G1 & "nw"

                IncluiChaveRegistro = New IncluiChaveRegistroBo
            Loop While IncluiChaveRegistro.VerificaSeaGUIJafoiUSADA(G1)

            sTR = G1
            sTR = sTR
        Catch ex As Exception
            RegistraEvento("Rotina :  ChavedeRegistro " & ex.Message)
        End Try
        Return sTR
    End Function
End Class
