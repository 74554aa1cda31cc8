Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Layout rptNFSeSollemex.rpt: the printed NFS-e of the Sollemex prefectures (MT). frmPrinterSollemex
''' binds the tables of dsNFSe to it. The layout file is not in the source; the report stand-in
''' shows the bound tables.
''' </summary>
Public Class rptNFSeSollemex
    Inherits ReportClass

End Class
