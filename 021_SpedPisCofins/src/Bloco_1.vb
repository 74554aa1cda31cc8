''' <summary>
''' Holds one list per block 1 record type. Each list collects the instances of that record type,
''' and each record renders its own line through RetornaRegistro.
''' </summary>
Public Class BLOCO_1

    Public Property REG_1010 As List(Of REGISTRO_1010)
    Public Property REG_1020 As List(Of REGISTRO_1020)

    Public Property REG_1100 As List(Of REGISTRO_1100)
    Public Property REG_1200 As List(Of REGISTRO_1200)
    Public Property REG_1300 As List(Of REGISTRO_1300)

    Public Property REG_1500 As List(Of REGISTRO_1500)
    Public Property REG_1600 As List(Of REGISTRO_1600)
    Public Property REG_1700 As List(Of REGISTRO_1700)
    Public Property REG_1800 As List(Of REGISTRO_1800)
    Public Property REG_1900 As List(Of REGISTRO_1900)

    ''' <summary>
    ''' Creates every list up front, so callers can Add to any property without a Nothing check. A
    ''' new instance has all lists empty.
    ''' </summary>
    Public Sub New()
        REG_1010 = New List(Of REGISTRO_1010)
        REG_1020 = New List(Of REGISTRO_1020)

        REG_1100 = New List(Of REGISTRO_1100)
        REG_1200 = New List(Of REGISTRO_1200)
        REG_1300 = New List(Of REGISTRO_1300)
        REG_1500 = New List(Of REGISTRO_1500)
        REG_1600 = New List(Of REGISTRO_1600)
        REG_1700 = New List(Of REGISTRO_1700)
        REG_1800 = New List(Of REGISTRO_1800)
        REG_1900 = New List(Of REGISTRO_1900)

    End Sub

End Class
