''' <summary>
''' The ANP screens only declare a field of this type and never create it or call a member, so it
''' holds none; no data-layer class updates ANP rows.
''' </summary>
Public Class AlterarANPBo
End Class
