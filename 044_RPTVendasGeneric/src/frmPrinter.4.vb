' Binds the tables of one shared DataSet, ds, to a Crystal Reports layout chosen by printer type
' and model number, then either sends it straight to the printer or shows it in this form's
' viewer. Imprimir2 covers both the dot-matrix and laser choices and ends each branch with
' PrintReport. Visualizar covers laser models one to seven and ends by showing the form. Every
' branch follows the same order: load the report, give it each named table from ds, make it the
' viewer's source, refresh, then print or show. ds must already hold dtCabecalho, dtRodape,
' dtEmitente, dtDestinatario, dtProduto and, for most layouts, dtParcela before either method is
' called.
Imports System.Data.OleDb
Imports Key.BLL
Imports Cadastro.BLL
Imports Vendas.BLL
Imports System.Windows.Forms
Imports CrystalDecisions.Shared
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao.Funcoes.Enums

Partial Public Class frmPrinter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Report layout used only by the modelo10 branch of Imprimir2. It must refer to a report
    ''' instance by the time that branch runs, because its Load is called on it directly.
    ''' </summary>
    Dim rptinfinit As SolarLazer11

    ''' <summary>
    ''' Prints the order without showing the form. With the defaults, a call with no arguments
    ''' prints laser model 1 through rpt. The draft model is read only when the printer type is
    ''' Matricial, and the laser model only when it is Lazer. Any other printer type passes both
    ''' tests without a match and prints nothing.
    ''' </summary>
    Private Sub Imprimir2(
                Optional ByVal _TipoDeImpressora As ImpressoraPadrao = ImpressoraPadrao.Lazer,
                Optional ByVal _modeloImpressaoPedidoLazer As ModeloImpressaoPedidoLazer = ModeloImpressaoPedidoLazer.modelo1,
                Optional ByVal _modeloImpressaoPedidoDraft As ModeloImpressaoPedidoDraft = ModeloImpressaoPedidoDraft.modelo1)
        If (_TipoDeImpressora = ImpressoraPadrao.Matricial) Then
            ' Only draft modelo1 has a layout here, so every other draft model goes to the Case
            ' Else below.
            Select Case _modeloImpressaoPedidoDraft
                Case ModeloImpressaoPedidoDraft.modelo1
                    ' Load comes first so that the bindings below act on the loaded report. Each
                    ' report table is given the ds table of the same name, so a name must match
                    ' exactly in both places.
                    rptMatricialSolar1.Load()
                    rptMatricialSolar1.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rptMatricialSolar1.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rptMatricialSolar1.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                    rptMatricialSolar1.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rptMatricialSolar1.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rptMatricialSolar1.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                    ' The source is set only after all six tables are bound. Refresh makes the
                    ' viewer take up the new data before PrintReport sends the report to the
                    ' printer.
                    CrystalReportViewer1.ReportSource = rptMatricialSolar1
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()

                Case Else
                    ' Raised before anything is loaded, so a wrong draft model leaves the viewer's
                    ' current report as it was; the message is Portuguese for "not implemented".
                    Throw New Exception("Não implementado.")
            End Select
        ElseIf (_TipoDeImpressora = ImpressoraPadrao.Lazer) Then
            ' Model numbers do not follow field numbers throughout: modelo4 prints rpt5, modelo5
            ' prints rpt6, modelo6 prints rpt7 and modelo7 prints rpt4, while modelo9 to modelo11
            ' use named report fields. There is no Case Else, so a laser model with no case below
            ' returns silently.
            Select Case _modeloImpressaoPedidoLazer
                Case ModeloImpressaoPedidoLazer.modelo1
                    rpt.Load()
                    rpt.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rpt.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rpt.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                    rpt.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rpt.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rpt.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                    CrystalReportViewer1.ReportSource = rpt
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()

                ' This branch binds five tables instead of six and gives the layout no dtParcela.
                ' The modelo5, modelo6 and modelo8 branches do the same.
                Case ModeloImpressaoPedidoLazer.modelo2
                    rpt2.Load()
                    rpt2.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rpt2.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rpt2.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rpt2.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rpt2.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                    CrystalReportViewer1.ReportSource = rpt2
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()

                Case ModeloImpressaoPedidoLazer.modelo3
                    rpt3.Load()
                    rpt3.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rpt3.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rpt3.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                    rpt3.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rpt3.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rpt3.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                    CrystalReportViewer1.ReportSource = rpt3
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()

                ' modelo4 uses rpt5, not rpt4; rpt4 belongs to modelo7 further down.
                Case ModeloImpressaoPedidoLazer.modelo4
                    rpt5.Load()
                    rpt5.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rpt5.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rpt5.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                    rpt5.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rpt5.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rpt5.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                    ' Timer1 is enabled before the viewer gets its source. This happens on this
                    ' branch and on modelo5, 6, 8, 9, 10 and 11. The matricial path and laser
                    ' modelo1, 2, 3 and 7 leave the timer as it was.
                    Timer1.Enabled = True
                    CrystalReportViewer1.ReportSource = rpt5
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()

                Case ModeloImpressaoPedidoLazer.modelo5
                    rpt6.Load()
                    rpt6.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rpt6.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rpt6.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rpt6.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rpt6.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                    Timer1.Enabled = True
                    CrystalReportViewer1.ReportSource = rpt6
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()

                ' modelo6 prints rpt7 with five tables, again without dtParcela.
                Case ModeloImpressaoPedidoLazer.modelo6
                    rpt7.Load()
                    rpt7.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rpt7.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rpt7.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rpt7.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rpt7.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                    Timer1.Enabled = True
                    CrystalReportViewer1.ReportSource = rpt7
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()

                ' modelo7 prints rpt4 with all six tables, and it is one of the laser branches
                ' that leaves Timer1 untouched.
                Case ModeloImpressaoPedidoLazer.modelo7
                    rpt4.Load()
                    rpt4.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rpt4.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rpt4.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                    rpt4.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rpt4.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rpt4.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                    CrystalReportViewer1.ReportSource = rpt4
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()

                ' modelo8 prints rpt8 with five tables and enables Timer1, the same pattern as
                ' modelo5 and modelo6.
                Case ModeloImpressaoPedidoLazer.modelo8
                    rpt8.Load()
                    rpt8.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rpt8.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rpt8.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rpt8.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rpt8.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                    Timer1.Enabled = True
                    CrystalReportViewer1.ReportSource = rpt8
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()


                ' modelo9 binds all six tables and enables Timer1 before printing.
                Case ModeloImpressaoPedidoLazer.modelo9
                    rptpaulo.Load()
                    rptpaulo.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rptpaulo.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rptpaulo.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                    rptpaulo.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rptpaulo.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rptpaulo.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                    Timer1.Enabled = True
                    CrystalReportViewer1.ReportSource = rptpaulo
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()

                ' Uses the rptinfinit field declared at the top of this file. It binds dtParcela
                ' last, after the other five tables.
                Case ModeloImpressaoPedidoLazer.modelo10
                    rptinfinit.Load()
                    rptinfinit.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rptinfinit.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rptinfinit.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rptinfinit.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rptinfinit.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                    rptinfinit.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                    Timer1.Enabled = True
                    CrystalReportViewer1.ReportSource = rptinfinit
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()

                ' The last laser case. It binds all six tables, with dtParcela last as in
                ' modelo10, and enables Timer1.
                Case ModeloImpressaoPedidoLazer.modelo11
                    rptRequisicaocopina.Load()
                    rptRequisicaocopina.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rptRequisicaocopina.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rptRequisicaocopina.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rptRequisicaocopina.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rptRequisicaocopina.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                    rptRequisicaocopina.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                    Timer1.Enabled = True
                    CrystalReportViewer1.ReportSource = rptRequisicaocopina
                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Shows the order on screen instead of printing it. After binding, the form is shown
    ''' modelessly with MyBase.Show, so the call returns while the viewer stays open. The report is
    ''' picked by _modeloImpressaoPedidoLazer and covers modelo1 to modelo7 with the same field
    ''' mapping as Imprimir2. For any other value, no case matches and the method returns without
    ''' loading a report or showing the form.
    ''' </summary>
    Private Sub Visualizar(
                Optional ByVal _TipoDeImpressora As ImpressoraPadrao = ImpressoraPadrao.Lazer,
                Optional ByVal _modeloImpressaoPedidoLazer As ModeloImpressaoPedidoLazer = ModeloImpressaoPedidoLazer.modelo1,
                Optional ByVal _modeloImpressaoPedidoDraft As ModeloImpressaoPedidoDraft = ModeloImpressaoPedidoDraft.modelo1)

        ' The laser model defaults to modelo1, so a call with no arguments previews rpt.
        Select Case _modeloImpressaoPedidoLazer
            Case ModeloImpressaoPedidoLazer.modelo1
                ' Unlike Imprimir2, every case here binds all six tables, dtParcela included, even
                ' for rpt2, rpt6 and rpt7. So ds needs dtParcela for any model that is previewed.
                rpt.Load()
                rpt.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rpt.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rpt.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                rpt.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rpt.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rpt.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                ' Every preview case enables Timer1 before setting the viewer's source, including
                ' models whose print branch leaves it off.
                Timer1.Enabled = True
                CrystalReportViewer1.ReportSource = rpt
                CrystalReportViewer1.Refresh()
                ' Show takes the place of PrintReport and makes this a preview. It returns at once
                ' and leaves the form open with the report loaded.
                MyBase.Show()
            ' Same layout as modelo2 in Imprimir2, but here it also receives dtParcela.
            Case ModeloImpressaoPedidoLazer.modelo2
                rpt2.Load()
                rpt2.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rpt2.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rpt2.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                rpt2.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rpt2.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rpt2.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                Timer1.Enabled = True
                CrystalReportViewer1.ReportSource = rpt2
                CrystalReportViewer1.Refresh()
                MyBase.Show()
            Case ModeloImpressaoPedidoLazer.modelo3
                rpt3.Load()
                rpt3.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rpt3.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rpt3.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                rpt3.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rpt3.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rpt3.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                Timer1.Enabled = True
                CrystalReportViewer1.ReportSource = rpt3
                CrystalReportViewer1.Refresh()
                MyBase.Show()
            ' modelo4 previews rpt5, the same crossed mapping that Imprimir2 uses.
            Case ModeloImpressaoPedidoLazer.modelo4
                rpt5.Load()
                rpt5.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rpt5.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rpt5.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                rpt5.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rpt5.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rpt5.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                Timer1.Enabled = True
                CrystalReportViewer1.ReportSource = rpt5
                CrystalReportViewer1.Refresh()
                MyBase.Show()
            ' modelo5 previews rpt6 with six tables, where printing the same model binds five.
            Case ModeloImpressaoPedidoLazer.modelo5
                rpt6.Load()
                rpt6.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rpt6.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rpt6.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                rpt6.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rpt6.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rpt6.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                Timer1.Enabled = True
                CrystalReportViewer1.ReportSource = rpt6
                CrystalReportViewer1.Refresh()
                MyBase.Show()
            ' modelo6 previews rpt7, also with dtParcela added compared with its print branch.
            Case ModeloImpressaoPedidoLazer.modelo6
                rpt7.Load()
                rpt7.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rpt7.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rpt7.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                rpt7.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rpt7.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rpt7.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                Timer1.Enabled = True
                CrystalReportViewer1.ReportSource = rpt7
                CrystalReportViewer1.Refresh()
                MyBase.Show()
            ' modelo7 previews rpt4. It is the last case, so modelo8 and above have no preview
            ' path in this method.
            Case ModeloImpressaoPedidoLazer.modelo7
                rpt4.Load()
                rpt4.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rpt4.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rpt4.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                rpt4.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rpt4.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rpt4.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                Timer1.Enabled = True
                CrystalReportViewer1.ReportSource = rpt4
                CrystalReportViewer1.Refresh()
                ' As in every case above, the form is shown only after the viewer has been
                ' refreshed with the bound report.
                MyBase.Show()
        End Select
    End Sub

End Class
