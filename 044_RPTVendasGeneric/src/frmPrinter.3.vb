' Shows a sales order in the form's Crystal Reports viewer, using one of several laser report
' layouts chosen from a print-model enum. Visualizar2 picks a report object for that model and
' binds its tables, by name, to same-named tables in the shared dataset ds. It then enables
' Timer1, hands the report to CrystalReportViewer1 and shows the form. The fields ds, the rpt*
' report objects, Timer1 and the viewer are shared with the other parts of the class, so ds must
' be filled before this method runs.
Imports RPT.Vendas.Generic.dtOS
Imports Extencoes_Solar.Solar.Extencao.Funcoes.Enums


Partial Public Class frmPrinter
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' All three parameters are optional, so a bare call Visualizar2() takes the SolarLazer_1
    ''' branch and shows rpt. Only _modeloImpressaoPedidoLazer decides which branch runs. Show is
    ''' modeless, so the method returns as soon as the form is displayed and does not wait for the
    ''' user.
    ''' </summary>
    Private Sub Visualizar2(Optional ByVal _TipoDeImpressora As ImpressoraPadrao = ImpressoraPadrao.Lazer, Optional ByVal _modeloImpressaoPedidoLazer As ModeloImpressaoPedidoLazer = ModeloImpressaoPedidoLazer.SolarLazer_1, Optional ByVal _modeloImpressaoPedidoDraft As ModeloImpressaoPedidoDraft = ModeloImpressaoPedidoDraft.Generica)

        ' There is no Case Else. An enum value not listed below binds nothing, leaves Timer1 as it
        ' was and does not show the form, so a new layout needs its own Case here.
        Select Case _modeloImpressaoPedidoLazer
            Case ModeloImpressaoPedidoLazer.SolarLazer_1

                ' Every branch follows the same order: load the report, bind its tables, enable
                ' Timer1, set the viewer source, refresh, then show. Binding comes before the
                ' report reaches the viewer, so the viewer sees populated tables on its first
                ' draw.
                rpt.Load()
                ' Each report table is matched to a dataset table with the same name. ds must
                ' therefore contain dtCabecalho, dtRodape, dtParcela, dtEmitente, dtDestinatario
                ' and dtProduto under exactly these names.
                rpt.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rpt.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rpt.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))
                rpt.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rpt.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rpt.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))

                ' Timer1 is enabled before the form is shown in every branch, so its Tick can only
                ' start once a report has been bound.
                Timer1.Enabled = True
                ' Refresh follows the ReportSource assignment so the viewer redraws with the
                ' report and data just bound, rather than any report shown earlier.
                CrystalReportViewer1.ReportSource = rpt
                CrystalReportViewer1.Refresh()
                Me.Show()

            ' This layout binds five tables and skips dtParcela, unlike SolarLazer_1 and
            ' SolarLazer_3.
            Case ModeloImpressaoPedidoLazer.SolarLazer_2

                rpt2.Load()
                rpt2.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rpt2.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rpt2.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rpt2.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rpt2.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))

                Timer1.Enabled = True
                CrystalReportViewer1.ReportSource = rpt2
                CrystalReportViewer1.Refresh()
                Me.Show()

            ' Like SolarLazer_1, this layout binds all six tables, dtParcela included, in the same
            ' order.
            Case ModeloImpressaoPedidoLazer.SolarLazer_3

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
                Me.Show()

            ' Solar_5 uses rpt5 and binds all six tables, dtParcela included.
            Case ModeloImpressaoPedidoLazer.Solar_5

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
                Me.Show()

            ' Solar_6 uses rpt6 and binds five tables, without dtParcela.
            Case ModeloImpressaoPedidoLazer.Solar_6

                rpt6.Load()
                rpt6.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rpt6.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rpt6.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rpt6.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rpt6.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))

                Timer1.Enabled = True
                CrystalReportViewer1.ReportSource = rpt6
                CrystalReportViewer1.Refresh()
                Me.Show()

            ' Solar_7 uses rpt7 and binds five tables, without dtParcela.
            Case ModeloImpressaoPedidoLazer.Solar_7

                rpt7.Load()
                rpt7.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rpt7.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rpt7.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rpt7.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rpt7.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))

                Timer1.Enabled = True
                CrystalReportViewer1.ReportSource = rpt7
                CrystalReportViewer1.Refresh()
                Me.Show()

            ' Report object numbers do not follow the enum names here: Solar_8 is shown through
            ' rpt4, and it binds all six tables.
            Case ModeloImpressaoPedidoLazer.Solar_8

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
                Me.Show()

            ' Solar_9 is shown through rpt8, not an rpt9, and binds five tables without dtParcela.
            Case ModeloImpressaoPedidoLazer.Solar_9

                rpt8.Load()
                rpt8.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rpt8.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rpt8.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rpt8.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rpt8.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))

                Timer1.Enabled = True
                CrystalReportViewer1.ReportSource = rpt8
                CrystalReportViewer1.Refresh()
                Me.Show()

            ' Solvovel uses rptpaulo and binds all six tables, dtParcela included.
            Case ModeloImpressaoPedidoLazer.Solvovel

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
                Me.Show()

            ' Drarodor uses rptdrarodor and binds all six tables, but dtParcela is set last
            ' instead of after dtRodape. Because each table is looked up by name, the position in
            ' the sequence is just how the branch is written.
            Case ModeloImpressaoPedidoLazer.Drarodor

                rptdrarodor.Load()
                rptdrarodor.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rptdrarodor.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rptdrarodor.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rptdrarodor.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rptdrarodor.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                rptdrarodor.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))

                Timer1.Enabled = True
                CrystalReportViewer1.ReportSource = rptdrarodor
                CrystalReportViewer1.Refresh()
                Me.Show()

            ' RequisicaoPribetor is shown through rptRequisicaocopina (SolarLazer12) and binds all
            ' six tables, dtParcela included.
            Case ModeloImpressaoPedidoLazer.RequisicaoPribetor

                ' As in the Drarodor branch, dtParcela is bound last here, after dtProduto.
                rptRequisicaocopina.Load()
                rptRequisicaocopina.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rptRequisicaocopina.Database.Tables("dtRodape").SetDataSource(ds.Tables("dtRodape"))
                rptRequisicaocopina.Database.Tables("dtEmitente").SetDataSource(ds.Tables("dtEmitente"))
                rptRequisicaocopina.Database.Tables("dtDestinatario").SetDataSource(ds.Tables("dtDestinatario"))
                rptRequisicaocopina.Database.Tables("dtProduto").SetDataSource(ds.Tables("dtProduto"))
                rptRequisicaocopina.Database.Tables("dtParcela").SetDataSource(ds.Tables("dtParcela"))

                ' The final steps match every other branch, so Timer1 and the viewer behave the
                ' same whichever layout was chosen.
                Timer1.Enabled = True
                CrystalReportViewer1.ReportSource = rptRequisicaocopina
                CrystalReportViewer1.Refresh()
                Me.Show()

        End Select

    End Sub

End Class
