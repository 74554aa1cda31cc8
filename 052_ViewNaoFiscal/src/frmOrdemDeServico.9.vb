' Loads order-of-service listings into grids, totals them, checks the user's module permissions,
' positions the window and builds a TMP_DOS record from the on-screen fields. RelacionaOSAX and
' RelacionaOSA follow the same path: clear the grids and totals, map the checked option button to
' a TipoParametro, call ObterRelacaoTMP_DOS with a date range and vendor filter, bind the result,
' then sum VDoc over all rows and over rows with Status CANCELADA. Both write to the shared
' dtFaturas field and the shared txtCanceladas box, so whichever ran last owns them.
' DetalhesDaVenda_OSA reads dtPessoa after calling RelacaoPessoa, and also reads dtVendedor,
' dtCOI, dtVeiculos and dtLocalCliente, which must already be filled. Caught failures are shown in
' a MetroMessageBox dialog instead of being rethrown.
Imports Solar.Core
Imports Key.BLL
Imports Key.Entidades
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports System
Imports Loguin.Entidades

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    ''View
    'BLL
    'OSA

    'DadosNovo

    ''OSA

    Sub RelacionaOSAX()
        ' dsPrimeira is replaced with an empty DataView before each search.
        dsPrimeira = Nothing
        dsPrimeira = New DataView
        ' Both grids are unbound first, so rows from the previous search do not stay on screen if
        ' the query fails.
        Me.dgNFProcessos.DataSource = Nothing
        Me.dgvProdutos2.DataSource = Nothing
        'REL
        Try
            ' Totals start at 0.00, so a failed or empty search shows zero.
            Me.txtTotalPeriodo.Text = FormatNumber(0, 2)
            Me.txtCanceladas.Text = FormatNumber(0, 2)
            dtFaturas = Nothing
            Me.dgNFProcessos.DataSource = dtFaturas
            _ObterRelacaoTMP_DOSBo = New ObterRelacaoTMP_DOSBo
            Dim TipoParametro As ObterRelacaoTMP_DOSBo.TipoParametro
            Dim Cancelada As Boolean

            If Me.chkCancel.Checked = True Then Cancelada = True Else Cancelada = False
            ' The first checked option wins, and Documento is used when none of the four is
            ' checked; for example, with optObs checked the search runs by Obs.
            If Me.optCCli.Checked = True Then
                TipoParametro = ObterRelacaoTMP_DOSBo.TipoParametro.NomeCliente
            ElseIf Me.optNCli.Checked = True Then
                TipoParametro = ObterRelacaoTMP_DOSBo.TipoParametro.Valor
            ElseIf optObs.Checked = True Then
                TipoParametro = ObterRelacaoTMP_DOSBo.TipoParametro.Obs
            ElseIf optVeic.Checked = True Then
                TipoParametro = ObterRelacaoTMP_DOSBo.TipoParametro.NVeic
            Else
                TipoParametro = ObterRelacaoTMP_DOSBo.TipoParametro.Documento
            End If

            Dim SpecieDoc As String = "OS"
            Dim CodBarras As Integer = 0
            Dim Codigo As String = ""

            ' In COI mode, positive numeric text goes to CodBarras, so "123" gives 123. Text such
            ' as "ABC" has a Val of 0 and is kept trimmed in Codigo instead.
            If Me.optCOI.Checked = True Then ''-- PESQUISAR POR COI
                If Val(Me.txtParametro1.Text) > 0 Then
                    CodBarras = CInt(Val(Me.txtParametro1.Text))
                Else
                    Codigo = Me.txtParametro1.Text.Trim
                End If
            End If


            ' A blank vendor box passes an empty string, not Nothing.
            Dim CVend As String = ""
            If Me.txtNVend_.Text.Trim <> "" Then
                CVend = Me.txtNVend_.Text.Trim
            End If

            ' FormatDateTime with format 2 gives the short date, and CDate turns it back into a
            ' Date, which drops the time of day from both ends of the range.
            dtFaturas = _ObterRelacaoTMP_DOSBo.ObterRelacaoTMP_DOS("", CDate(FormatDateTime(Me.dtInicio1.Value, 2)), CDate(FormatDateTime(Me.dtFim1.Value, 2)), Nothing,
                                                                  TipoParametro, Me.txtParametro1.Text.Trim, CVend, Cancelada)
            ' A Nothing result is raised as ObterRelacaoFaturaExceptions, so the specific handler
            ' shows the invoice-lookup message.
            If dtFaturas Is Nothing Then Throw New ObterRelacaoFaturaExceptions

            Me.dgNFProcessos.DataSource = dtFaturas

            ' Compute returns DBNull when no rows match, and its ToString is empty, so the check
            ' keeps 0.00. For example, VDoc values 10 and 5.5 give "15.5", which is shown as
            ' 15.50.
            Dim totalGeral As String = dtFaturas.Compute("SUM(VDoc)", Nothing).ToString
            If totalGeral.Trim <> "" Then Me.txtTotalPeriodo.Text = FormatNumber(totalGeral, 2)

            Dim totalCancelado As String = dtFaturas.Compute("SUM(VDoc)", "Status='CANCELADA'").ToString
            If totalCancelado.Trim <> "" Then Me.txtCanceladas.Text = FormatNumber(totalCancelado, 2)

        Catch ex As ObterRelacaoFaturaExceptions
            frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally runs after success or error, so VerificaGrid always refreshes the grid
            ' state.
            _ObterRelacaoFatura = Nothing
            GC.Collect()
            VerificaGrid()
        End Try
    End Sub


    ''' <summary>
    ''' Searches by NomeCliente with Doc as the text and no vendor filter. The result is only stored
    ''' in dtFaturas, with no binding or totals, so the caller must use it.
    ''' </summary>
    Sub RelacionaOSA_VARIAVEL(ByVal Doc As String)
        'REL
        Try
            dtFaturas = Nothing
            _ObterRelacaoTMP_DOSBo = New ObterRelacaoTMP_DOSBo


            dtFaturas = _ObterRelacaoTMP_DOSBo.ObterRelacaoTMP_DOS("",
                                                                   CDate(FormatDateTime(Me.dtInicio1.Value, 2)),
                                                                   CDate(FormatDateTime(Me.dtFim1.Value, 2)),
                                                                   Nothing,
                                                                   ObterRelacaoTMP_DOSBo.TipoParametro.NomeCliente,
                                                                   Doc.Trim,
                                                                   "",
                                                                   Nothing)

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoTMP_DOSBo = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Same flow as RelacionaOSAX, but on the second set of controls: dtInicio2/dtFim2,
    ''' txtParametro2, txtNVend2_, gridOSa and txtTotalPeriodoOSA. It still shares chkCancel and
    ''' txtCanceladas, and has no COI branch.
    ''' </summary>
    Sub RelacionaOSA()
        ' FODENDOGRID is cleared and the products grid is unbound and rechecked before the new
        ' query runs.
        FODENDOGRID = Nothing
        Me.dgProdutosOSa.DataSource = Nothing
        Me.gridOSa.DataSource = Nothing
        VerificaGridgridProdutosOSa()
        dsPrimeira = Nothing
        dsPrimeira = New DataView
        'REL
        Try
            Me.txtTotalPeriodoOSA.Text = FormatNumber(0, 2)
            Me.txtCanceladas.Text = FormatNumber(0, 2)
            dtFaturas = Nothing
            Me.gridOSa.DataSource = dtFaturas
            _ObterRelacaoTMP_DOSBo = New ObterRelacaoTMP_DOSBo
            Dim TipoParametro As ObterRelacaoTMP_DOSBo.TipoParametro
            Dim Cancelada As Boolean

            If Me.chkCancel.Checked = True Then Cancelada = True Else Cancelada = False
            If Me.optNomeCli.Checked = True Then
                TipoParametro = ObterRelacaoTMP_DOSBo.TipoParametro.NomeCliente ''0
            ElseIf Me.optValor.Checked = True Then
                TipoParametro = ObterRelacaoTMP_DOSBo.TipoParametro.Valor
            ElseIf optObsOSa.Checked = True Then
                TipoParametro = ObterRelacaoTMP_DOSBo.TipoParametro.Obs
            ElseIf optVeiculoOSA.Checked = True Then
                TipoParametro = ObterRelacaoTMP_DOSBo.TipoParametro.NVeic
            Else
                TipoParametro = ObterRelacaoTMP_DOSBo.TipoParametro.Documento
            End If

            Dim CVend As String = ""
            If Me.txtNVend2_.Text.Trim <> "" Then
                CVend = Me.txtNVend2_.Text.Trim
            End If

            dtFaturas = _ObterRelacaoTMP_DOSBo.ObterRelacaoTMP_DOS("", CDate(FormatDateTime(Me.dtInicio2.Value, 2)), CDate(FormatDateTime(Me.dtFim2.Value, 2)), Nothing,
                                                                  TipoParametro, Me.txtParametro2.Text.Trim, CVend, Cancelada)
            If dtFaturas Is Nothing Then Throw New ObterRelacaoFaturaExceptions

            Me.gridOSa.DataSource = dtFaturas

            Dim totalGeral As String = dtFaturas.Compute("SUM(VDoc)", Nothing).ToString
            If totalGeral.Trim <> "" Then Me.txtTotalPeriodoOSA.Text = FormatNumber(totalGeral, 2)

            Dim totalCancelado As String = dtFaturas.Compute("SUM(VDoc)", "Status='CANCELADA'").ToString
            If totalCancelado.Trim <> "" Then Me.txtCanceladas.Text = FormatNumber(totalCancelado, 2)

        Catch ex As ObterRelacaoFaturaExceptions
            frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFatura = Nothing
            GC.Collect()
            VerificaGridgridOSa()
            ' CheckboxNoHeader runs only while jeFisissopraesseGrid is False.
            If jeFisissopraesseGrid = False Then CheckboxNoHeader()
        End Try
    End Sub


    ''' <summary>
    ''' permissaoUsuario is reset before the query, so a failed lookup returns Nothing. The table is
    ''' also kept in that field, not only returned.
    ''' </summary>
    Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "VENDAS", 0)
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
    ''' num takes the values 0, 0.5 and 1.0. After the third pass it becomes 1.5, which exceeds 1.1,
    ''' so the form is repainted three times with a 2 ms pause each time.
    ''' </summary>
    Sub fade_in()
        Dim num As Double = 0
        Do
            Opacity = num
            Me.Refresh()
            Threading.Thread.Sleep(2)
            num = num + 0.5
        Loop Until num > 1.1
    End Sub

    ''' <summary>
    ''' Centers on the full bounds of the primary screen. The Double result is converted to an
    ''' integer position; for example, a height of 1080 with a form of 600 gives Top 240.
    ''' </summary>
    Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Sizes the form to the working area of the screen under its top-left corner, then moves it to
    ''' (0,0).
    ''' </summary>
    Private Sub Maximizar()
        Dim t As Screen = Screen.FromPoint(Me.Location)
        Me.Size = t.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    ''' <summary>
    ''' Does nothing when txtDoc is blank. Only the two listed exception types are caught, and any
    ''' other exception propagates to the caller.
    ''' </summary>
    Public Sub ExcluirUltimoNumeroUsadoDoc()
        Try
            If txtDoc.Text.Trim <> "" Then
                _ExcluirNumeradorUsadoDoc = New ExcluirNumeradorUsadoDocBo
                ' ultimoDoc must convert to an Integer, and dtCOI must have at least one row,
                ' whose Class value is passed along.
                _ExcluirNumeradorUsadoDoc.ExcluirNumeradorUsadoDoc(CInt(ultimoDoc), dtCOI.Rows(0).Item("Class").ToString.Trim)

            End If
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." + ultimoDoc, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ObterUltimaNFCeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." + ultimoDoc, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirNumeradorUsadoDoc = Nothing
            GC.Collect()
        End Try
    End Sub


    'Funções na Base
    Function DetalhesDaVenda_OSA() As TMP_DOS
        ' A new TMP_DOS is created on each call. If a step throws, the partly filled object is
        ' still returned after the message is shown.
        _TMP_DOS = New TMP_DOS
        Try

            _TMP_DOS.Doc = txtDoc.Text.Trim
            _TMP_DOS.DEmis = CDate(FormatDateTime(dtEmissao.Value, 2))
            ' The client code is the first five characters of txtCClifor read by Val, so "00123
            ' ..." gives 123.
            Dim bCClifor As Double = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
            RelacaoPessoa(CInt(bCClifor), "")

            ' When no person matches, the record falls back to cliPadraoCx_Venda with a fixed
            ' name.
            If dtPessoa.Rows.Count > 0 Then
                _TMP_DOS.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                _TMP_DOS.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
            Else
                _TMP_DOS.CCliFor = CInt(cliPadraoCx_Venda)
                _TMP_DOS.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"

            End If

            ' dtVendedor and dtCOI need a first row; if either is empty, the exception lands in
            ' the handler below.
            _TMP_DOS.CVend = CInt(dtVendedor.Rows(0).Item("CCLifor").ToString.Trim)
            _TMP_DOS.CCOI = CInt(dtCOI.Rows(0).Item("CCOi").ToString)

            ' The vehicle is optional; without a row, CVeic and Placa keep their defaults.
            If dtVeiculos.Rows.Count > 0 Then
                _TMP_DOS.CVeic = CInt(dtVeiculos.Rows(0).Item("CVeic").ToString)
                _TMP_DOS.Placa = dtVeiculos.Rows(0).Item("Placa").ToString
            End If


            ' Each amount goes through FormatNumber with two decimals. Bruto and SubTot both come
            ' from txtSubTotal, and Desc and iDesc both come from txtvDescT.
            _TMP_DOS.VProd = FormatNumber(txtVTotP.Text.Trim, 2)
            _TMP_DOS.VServ = FormatNumber(txtVTotS.Text.Trim, 2)
            _TMP_DOS.Bruto = FormatNumber(txtSubTotal.Text.Trim, 2)
            _TMP_DOS.SubTot = FormatNumber(txtSubTotal.Text.Trim, 2)
            _TMP_DOS.Acresc = FormatNumber(txtvOutroT.Text.Trim, 2)
            _TMP_DOS.Desc = FormatNumber(txtvDescT.Text.Trim, 2)
            _TMP_DOS.iDesc = FormatNumber(txtvDescT.Text.Trim, 2)
            _TMP_DOS.VDoc = FormatNumber(txtVTotal.Text.Trim, 2)
            _TMP_DOS.Obs = ""
            _TMP_DOS.Obs = txtObsDiversas_1.Text.Trim
            ' ObsOS comes from the COI row rather than from a text box.
            _TMP_DOS.ObsOS = dtCOI.Rows(0).Item("OBSCOI").ToString.Trim

            _TMP_DOS.Cid = ""
            _TMP_DOS.Desab = False
            _TMP_DOS.CTEC = CInt(oCtec)
            ' A new record is always marked NORMAL, with Desab False and Cid empty.
            _TMP_DOS.STATUS = "NORMAL"


            ' CLocal falls back to 0 when the client has no location row.
            If dtLocalCliente.Rows.Count > 0 Then
                _TMP_DOS.CLocal = CInt(dtLocalCliente.Rows(0).Item("CLocal"))
            Else
                _TMP_DOS.CLocal = 0
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try
        Return _TMP_DOS
    End Function
End Class
