Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' An employee's payroll statement (rptFolha.rpt): frmPrinterFolha binds dtFolha, dtEmpresa and
''' dtParametros of dsFolha to it.
''' </summary>
Public Class rptFolha
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptFolha.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "RPT.Ficha.Pessoa.rptFolha.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
