' Lets the user switch the active database connection from a list kept in an XML configuration
' file beside the executable, records the current user's login or logoff, and starts an
' asynchronous file download. CarregarConexoes reads the "Banco" table, sorts it by alias and
' fills cboConexoes. When a row is flagged active it calls TrocarBanco, which finds the chosen
' alias in the shared dtResultado table, applies its connection string, clears the login fields,
' resets the charts and starts BackAvisos. DefineTratamentoEventos must run before FazDownload so
' that progress reports update tamanhoarquivo.
Imports Loguin.Entidades
Imports System.Data.SqlClient
Imports Loguin.BLL
Imports System.Web.Services.Protocols
Imports System.IO
Imports LojaVirtual.BuscaCep
Imports System.Net
Imports System.Web.HttpUtility
Imports System.Xml
Imports System.Reflection
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting
Imports Extencoes_Solar
Imports ChamaBoleto.BLL
Imports Ionic.Zip
Imports Financeiro.BLL
Imports ConsultaSintegra
Imports Transitions
Imports Solar.Core

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs dtResultado already filled by CarregarConexoes. A blank combo text does nothing.
    ''' Aliases are compared as exact strings, so if two rows share an alias both are applied in
    ''' turn and the last one wins.
    ''' </summary>
    Public Sub TrocarBanco()
        Dim bandcoDadosSelecionado As String
        If String.IsNullOrEmpty(cboConexoes.Text.Trim) = False Then
            bandcoDadosSelecionado = cboConexoes.SelectedItem.ToString
            For Each linha As DataRow In dtResultado.Rows
                If bandcoDadosSelecionado.ToString = linha("AliasConexao").ToString Then
                    strAliasCOnexao = linha("AliasConexao").ToString
                    Dim _LinhaDeConexao As New StringDeConecao.LinhaDeConexao
                    LinhaConexao = linha("StringDeConexao").ToString
                    pastaUninfedaEmpresaSelecionada = linha("Uninfe").ToString
                    ' The globals LinhaConexao and pastaUninfedaEmpresaSelecionada keep this row's
                    ' values for the rest of the form.
                    _LinhaDeConexao.ConnectionString(LinhaConexao)
                    ' Credentials are cleared so the user must log in again against the newly
                    ' selected database.
                    txtNomeUsuario.Text = ""
                    txtSenha.Text = ""

                    Dim versao = My.Application.Info.Version
                    Me.lblTextoSuperior.Text = "Versão " & versao.Major.ToString & "." & versao.Minor.ToString & " (Compilação " & versao.Build.ToString & "." & versao.Revision.ToString & ")      "
                    lblTextoSuperior.Text &= "Conectado em : " & Me.cboConexoes.Text & "   "

                    ' The charts are hidden, slid into place with critical damping over 500, 1000,
                    ' 900 and 500 ms, and their series are cleared so no data from the previous
                    ' database stays on screen.
                    Chart1.Visible = False
                    Chart2.Visible = False
                    Chart3.Visible = False
                    Chart4.Visible = False
                    Transition.run(Chart1, "Left", txtBusca.Left - txtBusca.Width + 800, New TransitionType_CriticalDamping(500))
                    Chart1.Series.Clear()

                    Transition.run(Chart2, "Left", Chart1.Left, New TransitionType_CriticalDamping(1000))
                    Chart2.Series.Clear()

                    Transition.run(Chart3, "Left", Chart1.Left, New TransitionType_CriticalDamping(900))
                    Chart3.Series.Clear()

                    Transition.run(Chart4, "Left", Chart1.Left, New TransitionType_CriticalDamping(500))
                    Chart4.Series.Clear()

                    ' Chart1 and Chart4 take the form width minus 500, so a 1366-pixel form gives
                    ' 866. Chart3's top is twice Chart2's height plus 70, which is 402 for a
                    ' height of 166.
                    Dim largura = Size.Width
                    Chart1.Size = New Size(largura - 500, 164)
                    Chart1.Left = Label1.Left + 500

                    Chart4.Size = New Size(largura - 500, 134)
                    Chart4.Left = Chart1.Left
                    Chart2.Size = New Size(300, 166)
                    Chart2.Left = Chart1.Left
                    Chart3.Size = New Size(300, 166)
                    Chart3.Left = Chart1.Left
                    Chart3.Top = Chart2.Height + Chart2.Height + 70

                    ' RunWorkerAsync throws when the worker is already busy. The catch then asks
                    ' the running job to cancel instead of starting a second one.
                    Try
                        BackAvisos.RunWorkerAsync()
                    Catch ex As Exception
                        BackAvisos.CancelAsync()
                    End Try
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds ds around a fresh dtCaminhos table before reading. The config path is the executing
    ''' assembly's folder joined to ArquivoConfiguracao. If that file does not exist, the combo is
    ''' simply left empty.
    ''' </summary>
    Sub CarregarConexoes()
        cboConexoes.Items.Clear()
        ds = Nothing
        dtCaminhos = Nothing
        dtCaminhos = New dsCaminhos.dtCaminhosDataTable
        ds = New DataSet
        ds.Tables.Add(dtCaminhos)
        caminhoconfig = System.IO.Path.GetDirectoryName( _
         System.Reflection.Assembly.GetExecutingAssembly.Location) & ArquivoConfiguracao
        If System.IO.File.Exists(caminhoconfig) Then
            Dim execedb = New DataSet

            Try
                execedb.ReadXml(caminhoconfig)
                ' Tables("Banco") is Nothing when the XML has no Banco elements, which leads to
                ' the no-companies exception below.
                dtResultado = execedb.Tables("Banco")
                If dtResultado IsNot Nothing Then
                    Dim Dv = New DataView(dtResultado)
                    ' DataView.ToTable produces a new table already sorted by alias, so the combo
                    ' lists aliases alphabetically.
                    Dv.Sort = " AliasConexao ASC"
                    dtResultado = Dv.ToTable()
                End If
                If dtResultado Is Nothing Then
                    Throw New NaoHaEmpresasNoArquivoExceptions("Não existem ainda empresas registradas no Solar." & vbCrLf & "Você será redirecionado para outro módulo para que possá estar incluindo novas empresas.")
                Else
                    For Each linha As DataRow In dtResultado.Rows
                        cboConexoes.Items.Add(linha("AliasConexao").ToString)
                        ' If several rows are marked ativo, the last one in alias order becomes
                        ' the preselected text. A value that cannot convert to Boolean falls into
                        ' the general catch.
                        If Convert.ToBoolean(linha("ativo")) = True Then
                            cboConexoes.Text = linha("AliasConexao").ToString
                        End If
                    Next

                    ' With no active row, the user must pick a connection. Otherwise that
                    ' connection is applied at once and focus moves to the user name.
                    If String.IsNullOrEmpty(cboConexoes.Text) Then
                        Me.cboConexoes.Focus()
                    Else
                        TrocarBanco()
                        txtNomeUsuario.Focus()
                    End If
                End If

            Catch ex As NaoHaEmpresasNoArquivoExceptions
                ' Timer1 is stopped before the modal message. The add-connection handler then
                ' opens so the user can register a company.
                Timer1.Enabled = False
                frmModalGlobal = New MetroMessageBox("Atenção!", ex.Message, MessageBoxIcon.Exclamation, MessageBoxButtons.OK)
                frmModalGlobal.ShowDialog()
                Me.picAdicionarConexao_Click(Nothing, Nothing)

            Catch ex As Exception

                Timer1.Enabled = False
                frmModalGlobal = New MetroMessageBox("Atenção!", "Erro ao carregar Conexões no arquivo : " & System.IO.Path.GetDirectoryName( _
                                                                               System.Reflection.Assembly.GetExecutingAssembly.Location.ToUpper) & ArquivoConfiguracao & "," & ex.Message, _
                                                                           MessageBoxIcon.Error, MessageBoxButtons.OK)
                frmModalGlobal.ShowDialog()
            End Try

        End If
    End Sub

    ''' <summary>
    ''' inOut True records a login and False a logoff, together with this machine's host name and a
    ''' timestamped description. Nothing happens when no user is set. A False result from the
    ''' business object becomes an exception, which the general catch shows.
    ''' </summary>
    Sub AlterarStatusSecaoUsuario(ByVal inOut As Boolean)
        Try

            If Not usuario Is Nothing Then
                Dim mNomeDoComputador As String = System.Net.Dns.GetHostName
                Dim _DiscricaoSecao As String
                If inOut = True Then
                    _DiscricaoSecao = "LOGIN NO SISTEMA em " & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                Else
                    _DiscricaoSecao = "LOGOFF NO SISTEMA em " & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                End If
                _AlterarStatusSecaoUsuarioBo = New AlterarStatusSecaoUsuarioBo
                If Not _AlterarStatusSecaoUsuarioBo.SalvarAlteracoesStatusSecaoUsuarioDao(mNomeDoComputador, usuario.CUsuario, _DiscricaoSecao, inOut) Then
                    Throw New InvalidOperationException("Alteração não Realizada !!!")
                End If
            End If

        Catch ex As ErroAlterarStatusSecaoUsuario
            frmModalGlobal = New MetroMessageBox("Erro de Atualização.!", "Erro no processo de atualização Do Status da Seção Do Usuário !!!", MessageBoxIcon.Exclamation, MessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

#Region "CASO ESTEJA RODANDO LOCALMENTE"
    ''' <summary>
    ''' Returns True when the two files' last write times differ.
    ''' </summary>
    Private Function arquivoAlterado(ByVal arqOrigem As String, ByVal arqDestino As String) As Boolean
        Dim arqO As System.IO.FileInfo = New System.IO.FileInfo(arqOrigem)
        Dim arqD As System.IO.FileInfo = New System.IO.FileInfo(arqDestino)
        Return arqO.LastWriteTime <> arqD.LastWriteTime
    End Function

    Private Function horaAlteracaoArquivo(ByVal arqOrigem As String) As String
        Dim arq As System.IO.FileInfo = New System.IO.FileInfo(arqOrigem)
        ' The Date is converted implicitly to a String, so its format follows the current culture.
        Return arq.LastWriteTime
    End Function
#End Region

    ''' <summary>
    ''' Creates the temporary folder if needed, then starts downloading uriOrigem into t.zip. The
    ''' call returns immediately, and progress arrives through the handler wired by
    ''' DefineTratamentoEventos.
    ''' </summary>
    Public Sub FazDownload()
        Try
            If Not System.IO.Directory.Exists("c:\solar\temp\") Then
                System.IO.Directory.CreateDirectory("c:\solar\temp\")
            End If

            downloading.DownloadFileAsync(uriOrigem, "c:\solar\temp\t.zip")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each call adds another subscription, so calling it twice makes the progress handler run
    ''' twice per event.
    ''' </summary>
    Public Sub DefineTratamentoEventos()
        Try
            AddHandler downloading.DownloadProgressChanged, AddressOf pegaDownloadEmProgresso
        Catch ex As Exception

        End Try
    End Sub

    Public Sub pegaDownloadEmProgresso(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
        Try
            ' TotalBytesToReceive is -1 when the server sends no content length.
            tamanhoarquivo = e.TotalBytesToReceive

        Catch ex As Exception

        End Try

    End Sub

End Class
