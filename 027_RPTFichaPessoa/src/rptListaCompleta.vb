Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The list of people (rptListaCompleta.rpt): frmPrint binds dtEmpresa and dtPessoa of DSDados to
''' it when it is handed more than one person.
''' </summary>
Public Class rptListaCompleta
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptListaCompleta.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "RPT.Ficha.Pessoa.rptListaCompleta.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
