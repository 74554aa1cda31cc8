' Inherits all of frmPrinter and changes only which report object NovoRelatorio returns. The base
' constructor calls GerarRelatorio, which in turn calls the overridable NovoRelatorio.
' rptIndiceInad2 is therefore chosen, loaded and bound while MyBase.New is still running.
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The delinquency index shown as data, without the chart ("Exibir em Forma de Dados" on
''' frmParametro): the same data and screen as frmPrinter, with the data layout.
''' </summary>
Public Class frmPrinter2
    Inherits frmPrinter

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal _pathApp As String,
                   ByVal _usuario As Loguin.Entidades.Key_Usuario,
                   ByVal _DadosEmpresaLogada As Key.Entidades.Key_Empresa,
                   ByVal LinhaConexao As String,
                   ByVal _lblRotuloValue1 As String,
                   ByVal _lblRotuloValue2 As String,
                   ByVal _rotuloRelatorio As String,
                   ByVal _Visualisar As Boolean,
                   ByVal _referenteA As String,
                   ByVal _dtContas As DataTable,
                   Optional ByVal _oListaEmailsdestino As ToolStripComboBox = Nothing,
                   Optional ByVal _dtConfigGeral As DataTable = Nothing,
                   Optional ByVal _Ver As Boolean = False,
                   Optional ByVal _de01a30 As Boolean = False,
                   Optional ByVal _de31a60 As Boolean = False,
                   Optional ByVal _de61a90 As Boolean = False,
                   Optional ByVal _de91a120 As Boolean = False,
                   Optional ByVal _acimade120 As Boolean = False,
                   Optional ByVal _dtGrafico As DataTable = Nothing)
        ' Arguments are forwarded in the base constructor's order. A parameter added there has to
        ' be added and forwarded here too before callers of this form can pass it.
        MyBase.New(_pathApp, _usuario, _DadosEmpresaLogada, LinhaConexao, _lblRotuloValue1, _lblRotuloValue2, _rotuloRelatorio,
                   _Visualisar, _referenteA, _dtContas, _oListaEmailsdestino, _dtConfigGeral, _Ver,
                   _de01a30, _de31a60, _de61a90, _de91a120, _acimade120, _dtGrafico)
    End Sub

    ''' <summary>
    ''' Runs inside MyBase.New, before this class's constructor body, so it may depend on nothing
    ''' this class sets.
    ''' </summary>
    Protected Overrides Function NovoRelatorio() As ReportClass
        Return New rptIndiceInad2
    End Function
End Class
