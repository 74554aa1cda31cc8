''' <summary>
''' A dialog for choosing the CTe city by name. On load it fills the autocomplete list of the city
''' textbox. On confirm it looks up the IBGE data for the typed name and copies the code, state and
''' city name into the public fields. It then hides itself rather than closing, so the form object
''' and those fields stay reachable after it disappears.
''' </summary>
Public Class frmInicioFimPS

    '--------------------------------------------------------------------------------
    ' No começo BOLINHA ou Fim KEY que no caso  deste programa é cidade do Cte
    Public txtIBGE As String
    ''' <summary>
    ''' txtUF2 and Cidade are written only when a lookup returns data, while txtIBGE is cleared at
    ''' the start of every lookup, so after a failed lookup these two can still hold an earlier
    ''' city.
    ''' </summary>
    Public txtUF2 As String
    Public Cidade As String

    ''' <summary>
    ''' Replaced by a new message box on each error; the plain Form it starts with is never shown.
    ''' </summary>
    Private frmModalGlobal As New Form

    Private ObterRelacaoCidades As Cadastro.BLL.ObterRelacaoCidadesBo
    Private ObterDadosCidadesIBGE As Cadastro.BLL.ObterCodigoIBGEBo
    Private DadosIBGE As Key.Entidades.CLI_IBGE

    Private Sub frmInicioFimPS_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        txtxMun.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtxMun.AutoCompleteSource = AutoCompleteSource.CustomSource

        CarregaLIstadeCidades(txtxMun)

    End Sub

    ''' <summary>
    ''' When controleUF is omitted an empty string is passed as the state. A Nothing control throws,
    ''' and the outer Catch turns that into a message box.
    ''' </summary>
    Private Sub CarregaLIstadeCidades(ByVal controle As Control, Optional ByVal controleUF As Control = Nothing)
        Try

            If controle Is Nothing Then
                Throw New Exception("Por favor se este for o caso informe algo neste campo.")
            End If

            Try
                ObterRelacaoCidades = New Cadastro.BLL.ObterRelacaoCidadesBo
                If Not controleUF Is Nothing Then
                    ObterRelacaoCidades.ObterRelacaoCidades(controle, controleUF.Text.Trim)
                Else
                    ObterRelacaoCidades.ObterRelacaoCidades(controle, "")
                End If

            Catch ex As Cadastro.BLL.ObterRelacaoCidadesExceptions

                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", "Problemas em Carregar Relação de Cidades", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            End Try
        Catch ex As Exception

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao montar relação de Cidades.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try

    End Sub

    ''' <summary>
    ''' txtIBGE is emptied first, so a blank name, no match or an error all leave it empty;
    ''' ocultarMensagem only suppresses the error dialogs.
    ''' </summary>
    Private Sub CarregaDadosIBGE(ByVal strUF As String, ByVal strCidade As String, Optional ByVal ocultarMensagem As Boolean = False)
        Try
            txtIBGE = ""

            If strCidade.Trim = "" Then
                Exit Sub
            End If

            Try
                ObterDadosCidadesIBGE = New Cadastro.BLL.ObterCodigoIBGEBo
                DadosIBGE = ObterDadosCidadesIBGE.ObterCodigoIBGE(strUF.Trim, strCidade.Trim, "")
                If Not DadosIBGE Is Nothing Then
                    txtIBGE = DadosIBGE.CCid.Trim
                    txtUF2 = DadosIBGE.NUF.Trim
                    Cidade = DadosIBGE.NCid.Trim

                End If

            Catch ex As Cadastro.BLL.ObterCodigoIBGEExceprions

                If Not ocultarMensagem Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Dados IBGE", "Problemas em Carregar Dados do IBGE", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            End Try
        Catch ex As Exception

            If Not ocultarMensagem Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Dados IBGE", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        End Try

    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        ' The state argument is empty, so the lookup depends on the city name alone.
        CarregaDadosIBGE("", txtxMun.Text.Trim)
        Me.Hide()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling first makes the timer fire once, so focus is set a single time.
        Timer1.Enabled = False
        txtxMun.Focus()
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        ' Closes the form, unlike btnNovo, which only hides it.
        Me.Close()
    End Sub
End Class
