''' <summary>
''' Holds the M block of the PIS/COFINS file as nine typed record lists, one for each record type
''' from M100 to M800, which callers fill and read; the class builds no text itself.
''' </summary>
Public Class BLOCO_M

    Public Property REG_M100 As List(Of REGISTRO_M100)
    Public Property REG_M200 As List(Of REGISTRO_M200)
    Public Property REG_M300 As List(Of REGISTRO_M300)
    Public Property REG_M350 As List(Of REGISTRO_M350)
    Public Property REG_M400 As List(Of REGISTRO_M400)
    Public Property REG_M500 As List(Of REGISTRO_M500)
    Public Property REG_M600 As List(Of REGISTRO_M600)
    Public Property REG_M700 As List(Of REGISTRO_M700)
    Public Property REG_M800 As List(Of REGISTRO_M800)

    ''' <summary>
    ''' Creates every list empty, so callers can add records at once and an unused record type gives
    ''' an empty list rather than Nothing.
    ''' </summary>
    Sub New()
        REG_M100 = New List(Of REGISTRO_M100)
        REG_M200 = New List(Of REGISTRO_M200)
        REG_M300 = New List(Of REGISTRO_M300)
        REG_M350 = New List(Of REGISTRO_M350)
        REG_M400 = New List(Of REGISTRO_M400)
        REG_M500 = New List(Of REGISTRO_M500)
        REG_M600 = New List(Of REGISTRO_M600)
        REG_M700 = New List(Of REGISTRO_M700)
        REG_M800 = New List(Of REGISTRO_M800)
    End Sub

End Class
