''' <summary>
''' A plain data holder with no logic of its own: 34 auto-implemented properties, each starting with
''' a non-null default so a new instance reads as empty rather than Nothing. The 9 String properties
''' start as "", the 16 Boolean flags as False, the 7 Integer codes as 0, _Base as 0.0 and the Byte
''' NFE as 0. Nothing here ties the flags together, so any combination of them can be set.
''' </summary>
Public Class COI
    Public Property ID() As String = ""
    Public Property CCoi() As String = ""
    Public Property NCoi() As String = ""
    Public Property Tipo() As String = ""
    Public Property _Class() As String = ""
    Public Property Fisico() As Boolean = False
    Public Property Fiscal() As Boolean = False
    Public Property AReceber() As Boolean = False
    Public Property APagar() As Boolean = False
    Public Property Comis() As Boolean = False
    Public Property AVista() As Boolean = False
    Public Property APrazo() As Boolean = False
    Public Property Conv() As Boolean = False
    Public Property Transf() As Boolean = False
    Public Property Devol() As Boolean = False
    Public Property Diverso() As Boolean = False
    Public Property CC() As Boolean = False
    Public Property VDI() As Boolean = False
    Public Property CXV() As Boolean = False
    Public Property Consig() As Boolean = False
    Public Property CContaD1() As Integer = 0
    Public Property CContaC1() As Integer = 0
    Public Property CContaD2() As Integer = 0
    Public Property CContaC2() As Integer = 0
    Public Property CCusto() As Integer = 0
    Public Property _Base() As Double = 0.0
    Public Property Desab() As Boolean = False
    Public Property NatOPP() As String = ""
    Public Property CSTTP As String = ""
    Public Property NFE As Byte = 0
    Public Property IMOB() As Integer = 0
    Public Property NCONTA() As String = ""
    Public Property CCONTA As Integer = 0
    Public Property OBSCOI() As String = ""


End Class
