' Handles a double-click on a row of the MDF-e grid: it loads that row's number, key, protocol and
' XML path into form-level fields, then tries to find the XML file on disk, restoring it from a
' backup copy if needed, and enables printing and deleting only when the file exists. A click on
' any column except the second only switches tabs and shows a notice. A click on the second column
' runs a status query through GerarXMLConsultaMDFe, rebuilds the processed XML if the stored file
' cannot be deserialized, and then records the returned reason and protocol through AlterarMDFeBo.
Imports System.ComponentModel
Imports DFe.Classes
Imports DFe.Utils
Imports Extencoes_Solar.Solar.Extencao.Funcoes
Imports Key.Entidades
Imports Key.LOG
Imports Loguin.Entidades
Imports MDFe.Classes
Imports MDFe.Utils
Imports Solar.Core
Imports Solar.Core.Utils.Enumeracao
Imports Solar.Fiscal
Imports System.IO
Imports System.Xml
Imports Vendas.BLL


Partial Public Class frmMDFe
    Inherits System.Windows.Forms.Form

#Region "Variavel Locais"
    ''' <summary>
    ''' Document number from the last double-clicked row; the status update at the end of the
    ''' handler is keyed on it.
    ''' </summary>
    Private numeroMDFe As String
#End Region

#Region "Variaveis Globais"
#End Region

    'Exigido pelo Windows Form Designer

    Private Sub dgMDFe_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgMDFe.CellDoubleClick
        ' Ignores clicks on the column header row (index -1), on the grid's new-row placeholder
        ' and on the row header column (index -1).
        If Not (e.RowIndex >= 0 AndAlso Not dgMDFe.Rows(e.RowIndex).IsNewRow) OrElse e.ColumnIndex < 0 Then Exit Sub

        ' Remembers the clicked column as the field that the results search box filters on, and
        ' shows that column's header in the box's watermark.
        campoFiltroRetorno = e.ColumnIndex
        txtBuscanoResultado.WaterMarkText = "Buscar no Resultato por " & dgMDFe.Columns(campoFiltroRetorno).HeaderText

        Dim quem As UsarQuem
        Dim retorno As Boolean
        Dim mdfeProc As Object = Nothing

        Try
            ' Resets the buttons before the row is loaded, so Imprimir and Excluir stay disabled
            ' unless the XML file is found below.
            btnPesquisar.Tag = "sim"
            btnNovo.Tag = "nao"
            btnNovo.Enabled = False
            btnImprimir.Enabled = False
            btnExcluir.Enabled = False
            btnNovo.Text = "&Novo"

            situacaoColuna = dgMDFe.Rows(e.RowIndex).Cells("Situacao").Value.ToString()
            numeroMDFe = dgMDFe.Rows(e.RowIndex).Cells("Doc").Value.ToString()
            achaveMDfe = dgMDFe.Rows(e.RowIndex).Cells("CHAVEMDFE").Value.ToString()
            xmlPath = dgMDFe.Rows(e.RowIndex).Cells("CaminhoMDFE").Value.ToString()
            ' The backup path is the sent path with "ENVIADO" replaced by "BACKUP".
            xmlBackup = dgMDFe.Rows(e.RowIndex).Cells("CaminhoMDFE").Value.ToString().Replace("ENVIADO", "BACKUP")
            oProt = dgMDFe.Rows(e.RowIndex).Cells("protocolo").Value.ToString()
            _oDoc = dgMDFe.Rows(e.RowIndex).Cells("DOc").Value.ToString()

            ' When the sent XML is missing and no backup exists, only the target path under the
            ' Autorizados folder is prepared. When a backup exists, it is copied back to the sent
            ' path.
            If Not File.Exists(xmlPath) Then
                If Not File.Exists(xmlBackup) Then
                    If achaveMDfe.Trim() <> "" Then
                        ' Takes four characters from position 2 of the key and reorders them into
                        ' a month-plus-four-digit-year folder name, for example "2403" becomes
                        ' "03" & "20" & "24" = "032024".
                        Dim mesAno As String = achaveMDfe.Trim().Substring(2, 4)
                        mesAno = Strings.Right(mesAno, 2) & "20" & Strings.Left(mesAno, 2)
                        Dim pastaAutorizados As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & mesAno & "\"
                        CaminhoGuardar = pastaAutorizados & achaveMDfe & "-procMDFe.xml"
                        If Not Directory.Exists(pastaAutorizados) Then Directory.CreateDirectory(pastaAutorizados)
                    End If
                Else
                    If File.Exists(xmlBackup) AndAlso Not File.Exists(xmlPath) Then
                        Dim mesAno As String = achaveMDfe.Trim().Substring(2, 4)
                        mesAno = Strings.Right(mesAno, 2) & "20" & Strings.Left(mesAno, 2)
                        Dim pastaAutorizados As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & mesAno & "\"
                        CaminhoGuardar = pastaAutorizados & achaveMDfe & "-procMDFe.xml"
                        File.Copy(xmlBackup, xmlPath)
                    End If
                End If
            End If

            If File.Exists(xmlPath) Then
                btnImprimir.Enabled = True
                btnExcluir.Enabled = True
            End If

            ' Only the second column starts a status query. Every other column switches to the
            ' second tab, locks the form panel and points the user to Imprimir.
            If Not (e.ColumnIndex = dgMDFe.Columns(1).Index) Then
                tabMDFe.SelectedIndex = 1
                pnCadastros.Enabled = False
                frmModalGlobal = New MetroMessageBox("Visualizar MDF-e.", "Para visualizar os dados do MDF-e clique em Imprimir.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                If File.Exists(xmlPath) Then
                    btnImprimir.Enabled = True
                    btnExcluir.Enabled = True
                End If
                Exit Sub
            End If

            If File.Exists(xmlPath) Then
                btnImprimir.Enabled = True
                btnExcluir.Enabled = True
            End If

            If e.ColumnIndex = dgMDFe.Columns(1).Index Then
                If numeroMDFe.Trim() <> "" AndAlso achaveMDfe.Trim() <> "" Then
                    Wait.BLL.Wait.Show("Aguarde.... Iniciando consulta.")

                    _FiscalConsultaMDFe = New GerarXMLConsultaMDFe()
                    GerarXMLConsultaMDFe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    _FiscalConsultaMDFe.dtConfigGeral = dtConfigGeral
                    _FiscalConsultaMDFe._pathApp = _pathApp
                    _FiscalConsultaMDFe.executavelUninfe = executavelUninfe
                    _FiscalConsultaMDFe.permissaoUsuario = permissaoUsuario
                    _FiscalConsultaMDFe.usuario = usuario
                    _FiscalConsultaMDFe.DadosEmpresaLogada = DadosEmpresaLogada
                    _FiscalConsultaMDFe.LinhaConexao = LinhaConexao

                    ' Zeus is the default provider; Uninfe is used only when the Zeus option is
                    ' not checked.
                    quem = UsarQuem.Zeus
                    If optZeus.Checked Then
                        quem = UsarQuem.Zeus
                    Else
                        quem = UsarQuem.Uninfe
                    End If

                    ' On success, the message shown comes from erroRetorno; on failure, cStat and
                    ' xMotivo are shown instead.
                    retorno = _FiscalConsultaMDFe.GerarXML(achaveMDfe, quem)
                    _AlterarMDFeBo = New AlterarMDFeBo()

                    If retorno Then
                        Wait.BLL.Wait.Close()
                        frmModalGlobal = New MetroMessageBox("Tudo Certo.", _FiscalConsultaMDFe.erroRetorno, 0, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()

                        Try
                            Try
                                Dim xmlRetorno As String = ""
                                Dim conteudoXml As String = File.ReadAllText(xmlPath).Replace(vbCr, "").Replace(vbLf, "").Replace(vbCrLf, "")
                                Try
                                    ' A failed deserialization is swallowed on purpose, which
                                    ' leaves mdfeProc as Nothing and triggers the rebuild below.
                                    mdfeProc = Solar.Fiscal.FuncoesXml.ArquivoXmlParaClasse(Of Global.MDFe.Classes.Retorno.MDFeProcMDFe)(xmlPath)
                                Catch ex As Exception
                                End Try

                                If mdfeProc Is Nothing Then
                                    ' The stored file's content, with its line breaks removed,
                                    ' becomes the body of a new mdfeProc root element; the
                                    ' protMDFe part and the closing tag are appended after it.
                                    Dim xmlProc As String = "<mdfeProc xmlns=""http://www.portalfiscal.inf.br/mdfe"" versao=""3.00"">" & conteudoXml
                                    xmlRetorno = _FiscalConsultaMDFe.mdfeRetConsultaSit.RetornoXmlString
                                    ' Builds the same month-plus-year folder name from the grid's
                                    ' emission date, for example an emission date in March 2024
                                    ' gives "032024".
                                    Dim mesAnoEmissao As String = FormatDateTime(CDate(dgMDFe.Rows(e.RowIndex).Cells("DEMIS").Value.ToString()), DateFormat.ShortDate)
                                    mesAnoEmissao = Format(Month(CDate(mesAnoEmissao)), "00") & Year(CDate(mesAnoEmissao))
                                    Dim caminhoProc As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & mesAnoEmissao & "\" & _FiscalConsultaMDFe.mdfeRetConsultaSit.ProtMDFe.InfProt.ChMDFe & "-procMDFe.xml"
                                    ' The raw query response is written to the file first because
                                    ' ExtrairParteXML reads the protMDFe part from that path. The
                                    ' file is then overwritten with the assembled mdfeProc.
                                    Dim escritor As New StreamWriter(caminhoProc)
                                    escritor.WriteLine(xmlRetorno)
                                    escritor.Close()
                                    Dim parteProt As String = funcoes.ExtrairParteXML("protMDFe", caminhoProc, caminhoProc, True)
                                    xmlRetorno = parteProt
                                    xmlProc = xmlProc & xmlRetorno & "</mdfeProc>"
                                    escritor = New StreamWriter(caminhoProc)
                                    escritor.WriteLine(xmlProc)
                                    escritor.Close()
                                End If
                            Catch ex As Exception
                                ' Any failure while rebuilding is rethrown with a serialization
                                ' message. The catch just outside shows it to the user, and the
                                ' status update below still runs.
                                Throw New Exception("Não conseguimos Serializar" & vbCrLf & ex.Message)
                            End Try
                        Catch ex As Exception
                            Wait.BLL.Wait.Close()
                            frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End Try
                    Else
                        Wait.BLL.Wait.Close()
                        frmModalGlobal = New MetroMessageBox("Erro.", _FiscalConsultaMDFe.cStat & "-" & _FiscalConsultaMDFe.xMotivo, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If

                    ' Runs whether the query succeeded or not, storing xMotivo and the protocol
                    ' number, or an empty string when nProt is Nothing. A False result becomes an
                    ' exception that the outer handler displays.
                    retorno = _AlterarMDFeBo.AlterarMDFe(numeroMDFe, _FiscalConsultaMDFe.xMotivo, Nothing, Nothing, If(_FiscalConsultaMDFe.nProt IsNot Nothing, _FiscalConsultaMDFe.nProt, ""), "", "")
                    If Not retorno Then Throw New Exception("Houve um problema na Tentativa de Atualziar o Status do MDF-e : " & numeroMDFe)
                End If
            End If
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Both worker objects are cleared on every exit path, so each double-click builds
            ' fresh ones. The wait dialog is closed again here in case an earlier branch left it
            ' open.
            _AlterarMDFeBo = Nothing
            _FiscalConsultaMDFe = Nothing
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Releases the designer-created components only on an explicit dispose; the base form
            ' is disposed even if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
