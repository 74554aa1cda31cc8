
''' <summary>
''' Plain data holder for eight values: it can be created empty and filled one property at a time,
''' or created in one call by the full constructor, which copies each argument into the property of
''' the same name.
''' </summary>
Public Class ListaTecnicosEServicosOS

    Public Property CTec As Integer
    Public Property NClifor As String
    Public Property VServ As Double
    Public Property CServ As Integer
    Public Property LinhaID As Integer
    Public Property ID As Integer
    Public Property nServ As String
    Public Property Doc As String

    Sub New()
    End Sub

    Sub New(_CTec As Integer, _NClifor As String, _VServ As Double, _CServ As Integer, _LinhaID As Integer, _ID As Integer, _nServ As String, _Doc As String)
        Me.CTec = _CTec
        Me.NClifor = _NClifor
        Me.VServ = _VServ
        Me.CServ = _CServ
        Me.LinhaID = _LinhaID
        Me.ID = _ID
        Me.nServ = _nServ
        Me.Doc = _Doc
    End Sub
End Class
