''' <summary>
''' The business object of a document scanner reached over the network. The registration screen
''' keeps a reference to one and lets it go; no member of it is called.
''' </summary>
Public Class RemoteScannerBo

End Class
