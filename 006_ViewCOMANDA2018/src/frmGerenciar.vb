''' <summary>
''' Opacity starts at 0, so this borderless form stays invisible until raised.
''' </summary>
Public Class frmGerenciar

End Class
