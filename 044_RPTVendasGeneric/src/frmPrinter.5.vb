' Prints a sales order through Crystal Reports. It picks one report object from the printer type
' and the layout model, binds six tables of the form's dataset ds to it, and hands it to
' CrystalReportViewer1 to print. Matrix printers accept only the Padrao draft layout. Each laser
' layout has its own report field. Three of the laser layouts also switch on Timer1 before
' printing. The report and ds must both hold tables named dtCabecalho, dtRodape, dtParcela,
' dtEmitente, dtDestinatario and dtProduto.
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmPrinter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The defaults are a laser printer and the Padrao model for both layout kinds, so a call with
    ''' no arguments prints through rpt. Only the model that matches the chosen printer type is
    ''' read; the other one is ignored. A printer type that is neither Matricial nor Lazer falls
    ''' through both branches and prints nothing.
    ''' </summary>
    Private Sub Imprimir(Optional ByVal _TipoDeImpressora As ImpressoraPadrao = ImpressoraPadrao.Lazer, Optional ByVal _modeloImpressaoPedidoLazer As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.Padrao, Optional ByVal _modeloImpressaoPedidoDraft As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.Padrao)
        If _TipoDeImpressora = ImpressoraPadrao.Matricial Then
            ' The draft model is only checked here, after the printer type has been found to be
            ' Matricial.
            Select Case _modeloImpressaoPedidoDraft
                Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.Padrao
                    ' The report is loaded before any table is bound. Each report table is then
                    ' bound by name to the dataset table with the same name, so renaming a table
                    ' in either the report or ds breaks this mapping.
                    rptMatricialSolar1.Load()
                    rptMatricialSolar1.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rptMatricialSolar1.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rptMatricialSolar1.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                    rptMatricialSolar1.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rptMatricialSolar1.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rptMatricialSolar1.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))

                    ' The viewer gets its report source only after all six tables are bound, then
                    ' it is refreshed so it renders with the current data before PrintReport runs.
                    ' Every branch below keeps this same order.
                    CrystalReportViewer1.ReportSource = rptMatricialSolar1

                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()

                Case Else
                    ' Any draft model other than Padrao raises a generic exception, and nothing is
                    ' printed.
                    Throw New Exception("Não implementado.")
            End Select
        ElseIf _TipoDeImpressora = ImpressoraPadrao.Lazer Then

            ' This Select has no Case Else. A laser model not listed here returns quietly, without
            ' an error and without printing.
            Select Case _modeloImpressaoPedidoLazer
                Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.Padrao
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
                ' AOEstendido binds rpt2 and prints it in the same way as the Padrao layout, with
                ' no timer involved.
                Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.AOEstendido
                    rpt2.Load()
                    rpt2.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rpt2.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rpt2.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                    rpt2.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rpt2.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rpt2.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))

                    CrystalReportViewer1.ReportSource = rpt2

                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()
                ' OSFMaxLine uses rpt3. Unlike the other OSF layouts, it does not enable Timer1.
                Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.OSFMaxLine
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
                ' OSF uses rpt5, not rpt4. The number of a report field does not follow the order
                ' of the cases.
                Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.OSF
                    rpt5.Load()
                    rpt5.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rpt5.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rpt5.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                    rpt5.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rpt5.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rpt5.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))

                    ' Timer1 is enabled after binding but before the report source is set and
                    ' printed. Its Tick handler therefore starts counting while the viewer is
                    ' still rendering and printing. OSF, OSFP and OSF2 are the only cases that do
                    ' this.
                    Timer1.Enabled = True

                    CrystalReportViewer1.ReportSource = rpt5

                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()
                ' OSFP follows the same steps as OSF, including the timer, but with rpt6.
                Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.OSFP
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
                    CrystalReportViewer1.PrintReport()
                ' OSF2 follows the same steps as OSF, including the timer, but with rpt7.
                Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.OSF2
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
                    CrystalReportViewer1.PrintReport()
                ' Inviolavel prints rpt4. Like Padrao and AOEstendido, it does not enable Timer1.
                Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.Inviolavel
                    rpt4.Load()
                    rpt4.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                    rpt4.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                    rpt4.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                    rpt4.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                    rpt4.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                    rpt4.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))

                    ' This is the last case, and it shares the bind-then-refresh-then-print order
                    ' of all the others.
                    CrystalReportViewer1.ReportSource = rpt4

                    CrystalReportViewer1.Refresh()
                    CrystalReportViewer1.PrintReport()
            End Select
        End If

    End Sub


End Class
