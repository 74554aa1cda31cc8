' Lists sales documents for a date range in a grid, totals them, and builds a TMP_DOS record from
' the form's converted totals. Relaciona turns the filter controls into arguments for
' ObterRelacaoFaturaBo, binds the returned table to dgNFProcessos and sums its VDoc column.
' DetalhesDaVenda_OSA copies the shared total fields below, together with the first rows of
' dtPessoa, dtVendedor and dtCOI, into a new TMP_DOS. ExcluirUltimoNumeroUsadoDoc and
' DetalhesDaVenda_OSA both depend on oNumeroUltimoDocVr. The other methods load module permissions
' and place or fade the window.
Imports Loguin.Entidades
Imports Key.BLL
Imports Vendas.BLL
Imports Key.Entidades
Imports Key.EmpresaBLL
Imports System.Math
Imports Extencoes_Solar.Solar.Extencao
Imports ChamaBoleto.BLL
Imports Solar.Core


Partial Public Class frmOrcamentoDeVendas
    Inherits Form

    ''' <summary>
    ''' DetalhesDaVenda_OSA copies these totals into the record after rounding them to two decimals.
    ''' oNumeroUltimoDocVr becomes the record's Doc, and when it is blank
    ''' ExcluirUltimoNumeroUsadoDoc releases the reserved number.
    ''' </summary>
    Dim TprodConv As Double, tServConv As Double, tBrutoConv As Double,
        tSubtotConv As Double, tAcresc As Double, tDEsc As Double,
        tVDoc As Double, oNumeroUltimoDocVr As String

    ''' <summary>
    ''' Clears both grids and resets both totals to 0,00 before querying, so a failed search never
    ''' leaves stale results on screen.
    ''' </summary>
    Public Sub Relaciona()
        dsPrimeira = Nothing
        dsPrimeira = New DataView
        dgvProdutos2.DataSource = Nothing
        Try
            txtTotalPeriodo.Text = FormatNumber(0, 2)
            txtCanceladas.Text = FormatNumber(0, 2)
            dtFaturas = Nothing : dgNFProcessos.DataSource = dtFaturas
            _ObterRelacaoFatura = New ObterRelacaoFaturaBo

            ' The cancel checkbox decides whether cancelled documents are included in the result.
            Dim oQueExibir As Canceladas
            If chkCancel.Checked = True Then
                oQueExibir = Canceladas.Sim
            Else
                oQueExibir = Canceladas.Nao
            End If

            ' The radio buttons pick the search field, and Doc is used when neither client option
            ' is checked.
            Dim buscarPor As oQueBuscar
            If optCCli.Checked = True Then
                buscarPor = oQueBuscar.NCLifor
            ElseIf optNCli.Checked = True Then
                buscarPor = oQueBuscar.Valor
            Else
                buscarPor = oQueBuscar.Doc
            End If

            ' A positive number in the first five characters forces a search by client code. For
            ' example, "00042" gives Val = 42 and searches client 42, whichever option is checked.
            If Val(ExtencaoSolar.Left(txtParametro1.Text.Trim, 5)) > 0 Then buscarPor = oQueBuscar.CCLifor

            'TipoBusca1 - Propostas
            Dim tpBusca1 As String = "PROPOSTA"
            Dim CoiBusca1 As Integer = 0
            Dim XDocBusca1 As String = ""
            If optCOI.Checked Then
                If Val(txtParametro1.Text) > 0 Then
                    CoiBusca1 = Val(txtParametro1.Text)
                Else
                    XDocBusca1 = txtParametro1.Text.Trim
                End If
            End If

            ' Sellers limited to their own sales pass their client code, but admins always pass 0
            ' so they see every seller.
            Dim admOuc0 As Boolean = usuario.Admin, cpOuc0 As Integer = 0
            If umVendedosopodeversuasvendas = True Then cpOuc0 = usuario.CCLifor
            If admOuc0 = True Then cpOuc0 = 0

            ' For a client-code search the parameter goes as the numeric code, otherwise as
            ' trimmed text.
            dtFaturas = _ObterRelacaoFatura.ObterRelacaoFatura(
                ObterRelacaoFaturaBo.TipoDoc.Linha,
                ObterRelacaoFaturaBo.TipoVenda.CorporativoCn,
                oQueExibir,
                dtInicio1.Value,
                dtFim1.Value,
                txtNVend_.Text.Trim,
                ObterRelacaoFaturaBo.Convertidas.Nao,
                buscarPor,
                IIf(buscarPor = oQueBuscar.CCLifor, Val(ExtencaoSolar.Left(txtParametro1.Text.Trim, 5)), txtParametro1.Text.Trim),
                "",
                0,
                cpOuc0,
                Nothing,
                tpBusca1, CoiBusca1, XDocBusca1, True, 0, False, "")


            ' A Nothing result is raised as a query failure so that it gets the specific error
            ' message.
            If dtFaturas Is Nothing = True Then Throw New ObterRelacaoFaturaExceptions

            dgNFProcessos.DataSource = dtFaturas
            ' SUM over zero rows yields DBNull, which gives an empty string, so the box keeps
            ' 0,00.
            Dim soma As String = dtFaturas.Compute("SUM(VDoc)", Nothing).ToString
            If soma.Trim <> "" Then txtTotalPeriodo.Text = FormatNumber(soma, 2)

            ' This total counts only rows whose Status is exactly CANCELADA.
            Dim somaCanceladas As String = dtFaturas.Compute("SUM(VDoc)", "Status='CANCELADA'").ToString
            If somaCanceladas.Trim <> "" Then txtCanceladas.Text = FormatNumber(somaCanceladas, 2)

        Catch ex As ObterRelacaoFaturaExceptions
            frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs even after an error, so VerificaGrid always updates the grid state.
            _ObterRelacaoFatura = Nothing : GC.Collect()
            VerificaGrid()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the user's permissions for the COTAÇÃO module. On failure it shows a message and
    ''' returns Nothing.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo()
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "COTAÇÃO", 0)
        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' A steps 0, 0.5, 1.0 and stops at 1.5, so the form fades in three visible steps with a 2 ms
    ''' pause between them.
    ''' </summary>
    Public Sub fade_in()
        Dim A As Double = 0
        Do
            Me.Opacity = A
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            A = A + 0.5
        Loop While A <= 1.1
    End Sub

    ''' <summary>
    ''' Centres the form on the primary screen, whichever screen it is on.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Fits the form to the working area of the screen holding its top-left corner, then moves it
    ''' to point (0,0).
    ''' </summary>
    Private Sub Maximizar()
        Dim CurrentScreen As Screen = Screen.FromPoint(Me.Location)
        Me.Size = CurrentScreen.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    ''' <summary>
    ''' Releases the number in ultimoDoc, under the Class of dtCOI's first row, only when a document
    ''' is shown and oNumeroUltimoDocVr is blank. Only NFe and NFCe lookup exceptions are caught
    ''' here.
    ''' </summary>
    Public Sub ExcluirUltimoNumeroUsadoDoc()
        Try
            If txtDoc.Text.Trim <> "" Then
                If oNumeroUltimoDocVr.Trim = "" Then
                    _ExcluirNumeradorUsadoDoc = New ExcluirNumeradorUsadoDocBo()
                    _ExcluirNumeradorUsadoDoc.ExcluirNumeradorUsadoDoc(CInt(ultimoDoc), dtCOI.Rows(0)("Class").ToString.Trim)
                End If
            End If
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ObterUltimaNFCeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirNumeradorUsadoDoc = Nothing : GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' If any step fails, a message is shown and the partly filled record is still returned.
    ''' </summary>
    Public Function DetalhesDaVenda_OSA() As TMP_DOS
        _TMP_DOS = New TMP_DOS
        Try
            _TMP_DOS.Doc = oNumeroUltimoDocVr.Trim
            _TMP_DOS.DEmis = CDate(FormatDateTime(dtEmissao.Value, DateFormat.ShortDate))

            Dim _CCLifor = dtPessoa.Rows(0)("CClifor")
            ' Reloads dtPessoa for the current client. If the reload finds no rows, the default
            ' cash client is used instead.
            RelacaoPessoa(CInt(_CCLifor), "")

            If dtPessoa.Rows.Count > 0 Then
                _TMP_DOS.CCliFor = CInt(dtPessoa.Rows(0)("CClifor").ToString)
                _TMP_DOS.NCliFor = dtPessoa.Rows(0)("NClifor").ToString
            Else
                _TMP_DOS.CCliFor = cliPadraoCx_Venda
                _TMP_DOS.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
            End If

            _TMP_DOS.CVend = CInt(dtVendedor.Rows(0)("CCLifor").ToString.Trim)
            _TMP_DOS.CCOI = CInt(dtCOI.Rows(0)("CCOi").ToString)
            ' FormatNumber rounds and CDbl parses the text back, so 10.456 becomes 10.46.
            _TMP_DOS.VProd = CDbl(FormatNumber(TprodConv, 2))
            _TMP_DOS.VServ = CDbl(FormatNumber(tServConv, 2))
            _TMP_DOS.Bruto = CDbl(FormatNumber(tBrutoConv, 2))
            _TMP_DOS.SubTot = CDbl(FormatNumber(tSubtotConv, 2))
            _TMP_DOS.Acresc = CDbl(FormatNumber(tAcresc, 2))
            _TMP_DOS.Desc = CDbl(FormatNumber(tDEsc, 2))
            ' iDesc receives the same rounded discount as Desc.
            _TMP_DOS.iDesc = CDbl(FormatNumber(tDEsc, 2))
            _TMP_DOS.VDoc = CDbl(FormatNumber(tVDoc, 2))

            _TMP_DOS.Obs = ""
            Dim docse As String = ""
            ' Each document is followed by ", ", so documents A and B give "A, B, " with a
            ' trailing separator.
            For Each oDocs As String In lstDocs
                docse = docse & oDocs & ", "
            Next
            _TMP_DOS.Obs = "REFERENTE A CONVERSÃO DO(s) DOCUMENTO(s) : " & docse

            _TMP_DOS.ObsOS = dtCOI.Rows(0)("OBSCOI").ToString.Trim

            _TMP_DOS.Cid = "" 'Cidade
            _TMP_DOS.Desab = False 'Desconto Abatido 
            _TMP_DOS.CTEC = 0 ' apenas para o BD Nao proibir
            _TMP_DOS.STATUS = "NORMAL"

            ' The location comes from the first row of the Detalhes table in dst.
            _TMP_DOS.CLocal = CInt(dst.Tables("Detalhes").Rows(0)("CLocal"))

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return _TMP_DOS

    End Function

End Class
