Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The slip report (rptBase2.rpt) that frmEntrega binds the table dtBoleto of dsBoleto to, and
''' shows, prints and exports.
''' </summary>
Public Class rptBase2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptBase2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "BoletoBancario.rptBase2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
