' Holds the child record lists for one establishment block and renders only its own line: |D010|
' followed by the CNPJ value and a trailing pipe. RetornaRegistro writes none of the child lists,
' so those rows must be produced separately.
Partial Public Class REGISTRO_D010
    Public Property REG_D100 As New List(Of REGISTRO_D100)
    Public Property REG_D200 As New List(Of REGISTRO_D200)
    Public Property REG_D300 As New List(Of REGISTRO_D300)
    Public Property REG_D350 As New List(Of REGISTRO_D350)
    Public Property REG_D500 As New List(Of REGISTRO_D500)
    Public Property REG_D600 As New List(Of REGISTRO_D600)

    Public Function RetornaRegistro() As String

        Dim Reg As String = ""

        '*************************************************************************************************
        'D010 REGISTRO IDENTIFICAÇÃO DO ESTABELECIMENTO
        '*************************************************************************************************
        Reg = "|D010|"
        Reg += CNPJ & "|"

        Return Reg
    End Function


End Class
