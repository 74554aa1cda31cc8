' Windows Forms CT-e listing logic. Relaciona queries CT-e records for a date range and the
' selected filter, then loads each record's XML from disk or from its stored XML text. It rebuilds
' the grid rows with type, service and payer labels and sums the service values into total and
' cancelled figures. ImprimirDocumento creates an auxiliary file in the temp folder and starts
' unidanfe.exe through Shell, using the form field sCaminProt. The remaining helpers convert an
' image to bytes and fetch the last internal NSU, showing errors in frmModalGlobal.
Imports System.IO
Imports CTe.Classes
Imports Vendas.BLL
Imports Cadastro.Bll
Imports Loguin.Entidades
Imports Loguin.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Wait.BLL
Imports VIew.Cadastros
Imports Solar.Fiscal
Imports System.Xml
Imports DFe.Classes
Imports DFe.Utils
Imports Compras.BLL
Imports Solar.Core

Partial Public Class frmCte
    Inherits System.Windows.Forms.Form

    Public Sub Relaciona()
        Try
            _ObterRelacaoCTe = New ObterRelacaoCTeBo

            Dim _parametro As String = ""
            ' Each filter variable takes the search text only when its option is checked;
            ' unchecked ones stay empty, or zero for the value.
            If optNumeroCte.Checked Then
                _parametro = txtParametro.Text.Trim
            End If

            Dim _parametroNomeDest As String = ""
            If optNomeDest.Checked Then
                _parametroNomeDest = txtParametro.Text.Trim
            End If

            Dim _parametroNReme As String = ""
            If optRemetente.Checked Then
                _parametroNReme = txtParametro.Text.Trim
            End If

            Dim _parametroChave = ""
            If optChave.Checked Then
                _parametroChave = txtParametro.Text.Trim
            End If

            Dim _parametroValor As Double = 0
            If optValorFrete.Checked Then
                ' The trimmed text is converted implicitly to Double, so non-numeric text such as
                ' "abc" throws and the outer Catch shows the error instead of listing.
                _parametroValor = txtParametro.Text.Trim
            End If

            Dim _parametroCancel As String = ""
            ' An unchecked cancel box passes "nao" and a checked one passes an empty string; the
            ' unusable filter passes "nao" or "Inutilizado".
            If Not chkCancel.Checked Then
                _parametroCancel = "nao"
            End If

            Dim _parametroInutilizada As String
            If Not chkInutilizada.Checked Then
                _parametroInutilizada = "nao"
            Else
                _parametroInutilizada = "Inutilizado"
            End If

            Dim _parametroPlaca As String = ""
            If optplaca.Checked Then
                _parametroPlaca = txtParametro.Text.Trim
            End If

            ' The grid is detached from the old table before the new query result is assigned.
            dtRelacaoCTe = Nothing
            Me.gridCtes.DataSource = dtRelacaoCTe

            dtRelacaoCTe = _ObterRelacaoCTe.ObterRelacaoCTe(dtInicio.Value, dtFim.Value, _parametro, _parametroNomeDest, _parametroNReme, _parametroValor, _parametroCancel, _parametroInutilizada, _parametroPlaca)

            Dim _data As New DataGridView
            _data.DataSource = dtRelacaoCTe

            ' The helper builds a table with the grid's current columns, and Clear drops its rows,
            ' so the grid must already have columns such as nCT, tpCTe and NToma for the rows
            ' below to be filled.
            Dim dt As DataTable = ExtencaoSolar.GetDataTableFromDataGridView(Me.gridCtes)
            dt.Clear()

            Dim somaDtBuscadaCte As Double = 0
            Dim somaCanceladafinal As Double = 0

            If dtRelacaoCTe.Rows.Count > 0 Then
                ' The wait dialog opens only when rows exist; both the Catch and the Finally close
                ' it.
                Wait.BLL.Wait.Show("Aguarde ... Coletando informãções de seu(s) CT-e(s)...")

                For Each linha As DataRow In dtRelacaoCTe.Rows
                    ' The path is reset per row so a previous row's file is never reused.
                    caminhoProt = ""

                    Application.DoEvents()
                    ' A row with ID of zero or less ends the whole loop through Exit For, so every
                    ' row after it is left out of the grid and the totals.
                    If CInt(linha.Item("ID")) > 0 Then
                        caminhoProt = linha.Item("CaminhoCTe").ToString
                        Dim xmlCte As String = linha.Item("XMLString").ToString
                        Dim situacao As String = linha.Item("SituacaoCte").ToString

                        _Cte = New Global.CTe.Classes.CTe

                        Dim _LoadCte As Boolean = False

                        Try

                            ' A file that exists on disk is preferred. Otherwise the stored XML
                            ' text is written into caminhoProt's folder under the name
                            ' key-procCTe.xml, and CarregarNFDeXML is then called with
                            ' caminhoProt.
                            If Not caminhoProt.Trim = "" AndAlso File.Exists(caminhoProt) Then
                                _Cte = CarregarNFDeXML(_Cte, caminhoProt)
                            ElseIf Not xmlCte.Trim = "" Then
                                GravarArquivoParaEnvio(linha.Item("ChaveCTe").ToString & "-procCTe.xml", xmlCte.Trim, True, PegarPastadeumArquivo_PATH(caminhoProt))
                                _Cte = CarregarNFDeXML(_Cte, caminhoProt)
                            End If

                            ' _LoadCte is set only when the CTe object, infCte and ide are all
                            ' present; otherwise the descriptive columns get "Sem Informação".
                            If Not _Cte Is Nothing Then
                                If Not _Cte.infCte Is Nothing Then
                                    If Not _Cte.infCte.ide Is Nothing Then
                                        _LoadCte = True
                                    End If
                                End If
                            End If

                        Catch ex As Exception
                            ' Any failure while loading skips the row entirely, so it adds nothing
                            ' to the grid or to either total.
                            Continue For
                        End Try

                        Dim newrow As DataRow = dt.NewRow
                        newrow("nCT") = linha.Item("Doc").ToString
                        newrow("ID") = linha.Item("ID").ToString
                        newrow("SituacaoCte") = linha.Item("SituacaoCte").ToString
                        ' The value is stored as two-decimal text in the current culture and later
                        ' added to the sums through implicit conversion back to Double.
                        newrow("vTPrest") = FormatNumber(ExtencaoSolar.isNumero(linha.Item("vTPrest").ToString), 2)
                        newrow("DEmis") = FormatDateTime(CDate(linha.Item("DEmis").ToString), 2)
                        newrow("CEmit") = linha.Item("CEmit").ToString
                        newrow("CDest") = linha.Item("CDest").ToString
                        newrow("CReme") = linha.Item("CReme").ToString
                        newrow("NReme") = linha.Item("NReme").ToString
                        newrow("NDest") = linha.Item("NDest").ToString
                        newrow("CaminhoCTe") = linha.Item("CaminhoCTe").ToString
                        newrow("XMLString") = linha.Item("XMLString").ToString
                        newrow("ProtocoloAutorizacao") = linha.Item("ProtocoloAutorizacao").ToString
                        newrow("MDFeIniciado") = linha.Item("MDFeIniciado").ToString
                        newrow("MDFeConcluido") = linha.Item("MDFeConcluido").ToString
                        newrow("cMDF") = linha.Item("cMDF").ToString
                        newrow("ChaveCTe") = linha.Item("ChaveCTe").ToString

                        ' The check is case-insensitive on "CANCELA". A cancelled row counts in
                        ' both sums: with 100 normal and 50 cancelled, the period total is 150 and
                        ' the cancelled total is 50.
                        If situacao.ToUpper.Contains("CANCELA") Then
                            somaCanceladafinal += newrow("vTPrest")

                            newrow("SituacaoCte") = "101-Cancelamento de CT-e Homologado"
                        End If

                        somaDtBuscadaCte += newrow("vTPrest")

                        If _LoadCte Then

                            ' A tpCTe or tpServ value not listed leaves that column unset for the
                            ' row.
                            Select Case _Cte.infCte.ide.tpCTe
                                Case Informacoes.Tipos.tpCTe.Anulacao
                                    newrow("tpCTe") = "Anulação"
                                Case Informacoes.Tipos.tpCTe.Complemento
                                    newrow("tpCTe") = "Complemento"
                                Case Informacoes.Tipos.tpCTe.Normal
                                    newrow("tpCTe") = "Normal"
                                Case Informacoes.Tipos.tpCTe.Substituicao
                                    newrow("tpCTe") = "Substituição"
                            End Select

                            Select Case _Cte.infCte.ide.tpServ
                                Case Informacoes.Tipos.tpServ.Normal
                                    newrow("tpServ") = "Normal"
                                Case Informacoes.Tipos.tpServ.Redespacho
                                    newrow("tpServ") = "Redespacho"
                                Case Informacoes.Tipos.tpServ.Subcontatacao
                                    newrow("tpServ") = "Subcontatação"
                            End Select

                            ' When the XML loads, the sender and recipient names from the XML
                            ' replace the names returned by the query.
                            newrow("NReme") = _Cte.infCte.rem.xNome.Trim
                            newrow("NDest") = _Cte.infCte.dest.xNome.Trim

                            ' toma4 takes precedence. With tomaBase3, only Destinatario and
                            ' Remetente set NToma, using the query's names; any other payer leaves
                            ' it unset.
                            If Not _Cte.infCte.ide.toma4 Is Nothing Then
                                newrow("NToma") = _Cte.infCte.ide.toma4.xNome.Trim

                            ElseIf Not _Cte.infCte.ide.tomaBase3 Is Nothing Then
                                If _Cte.infCte.ide.tomaBase3.toma = Informacoes.Tipos.toma.Destinatario Then
                                    newrow("NToma") = linha.Item("NDest").ToString
                                ElseIf _Cte.infCte.ide.tomaBase3.toma = Informacoes.Tipos.toma.Remetente Then
                                    newrow("NToma") = linha.Item("NReme").ToString
                                End If
                            End If
                        Else
                            newrow("tpCTe") = "Sem Informação"
                            newrow("tpServ") = "Sem Informação"
                            newrow("NToma") = "Sem Informação"
                            newrow("CReme") = "Sem Informação"
                            newrow("NReme") = "Sem Informação"
                            newrow("CDest") = "Sem Informação"
                            newrow("NDest") = "Sem Informação"
                        End If

                        dt.Rows.Add(newrow)

                        Application.DoEvents()

                        ' The parsed CTe is dropped and a collection is forced after every row,
                        ' which keeps memory flat over long lists.
                        _Cte = Nothing
                        GC.Collect()
                    Else
                        Exit For
                    End If
                Next
            End If

            ' The rebuilt table replaces the query result as the grid source, so only rows that
            ' passed the loop are shown.
            dtRelacaoCTe = dt
            Me.gridCtes.DataSource = dtRelacaoCTe

            PFormataGridView()

            txtTotalPeriodo.Text = FormatNumber(somaDtBuscadaCte, 2)
            txtCanceladas.Text = FormatNumber(somaCanceladafinal, 2)

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.Botoes.BtnOK)
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally runs even after an error, so the wait dialog closes,
            ' VerificaDadosDataGrid runs and the business object is released every time.
            Wait.BLL.Wait.Close()

            VerificaDadosDataGrid()

            _ObterRelacaoCTe = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Returns at once for a blank argument. The command line uses the form field sCaminProt rather
    ''' than the argument, and the Finally clears that field.
    ''' </summary>
    Public Sub ImprimirDocumento(ByVal caminProt As String)
        If caminProt.Trim = "" Then Return

        Dim vSettings As New System.Drawing.Printing.PrinterSettings

        Dim _Impressora As String
        Try
            _Impressora = vSettings.PrinterName
        Catch ex As Exception
            _Impressora = ""
        End Try

        Dim _Caminho As String = ""
        Dim __impVirtual As Integer = 0

        Dim _emailExt As New EmailUnidanfe.BLL.emailExt
        _emailExt.DadosEmpresaLogada = DadosEmpresaLogada
        ' The auxiliary file is created in the temp folder from the document number in txtDoc and
        ' is referenced by the au= argument below.
        Dim _arquivoAux As String = _emailExt.CriarArquivoAuxiliar(System.IO.Path.GetTempPath, txtDoc.Text.Trim, "aux.XML", 1, "RETRATO")
        _emailExt.executavelUninfe = executavelUninfe

        Try
            Dim cmdLine As String = ""
            cmdLine = pastaUninfedaEmpresaSelecionada + "\unidanfe.exe a=" + sCaminProt + " p=1 au=" + System.IO.Path.GetTempPath.ToString + txtDoc.Text.Trim + "_aux.XML"

            ' Shell starts the process and returns without waiting for printing to finish.
            Shell(cmdLine, vbNormalFocus)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, MetroMessageBox.Botoes.BtnOK)
            frmModalGlobal.ShowDialog()
        Finally

            _emailExt = Nothing
            GC.Collect()
            sCaminProt = ""
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing for a null image; otherwise ImageConverter serializes the image into a byte
    ''' array.
    ''' </summary>
    Public Function ImageToByte(ByVal img As Image) As Byte()
        If img Is Nothing Then
            Return Nothing
        End If

        Dim conv As New System.Drawing.ImageConverter()
        Return DirectCast(conv.ConvertTo(img, GetType(Byte())), Byte())
    End Function

    ''' <summary>
    ''' On failure the error is shown and the default 0 is returned, so callers cannot tell an error
    ''' from a real NSU of zero.
    ''' </summary>
    Public Function ObterUltimoNSUInterno() As Integer
        Dim retUltimoNSU As Integer
        Try
            _ObterUltimoNSUInterno = New ObterUltimaNSuBo

            retUltimoNSU = _ObterUltimoNSUInterno.ObterUltimaNSu()

        Catch exx As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exx.Message, MetroMessageBox.Botoes.BtnOK)
            frmModalGlobal.ShowDialog()
        End Try

        Return retUltimoNSU
    End Function

    Public Sub AdicionoDFE()

    End Sub
End Class
