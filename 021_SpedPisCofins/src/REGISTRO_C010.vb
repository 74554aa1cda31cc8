''' <summary>
''' Holds one C010 record, made of a CNPJ and an IND_ESCRI, plus lists of child records that start
''' out empty. RetornaRegistro builds only this record's own line: "|C010|" followed by each field
''' and a closing pipe. For example, CNPJ "X" with an IND_ESCRI whose value is 1 gives "|C010|X|1|".
''' The child lists are not part of that text.
''' </summary>
Public Class REGISTRO_C010

    Public Property CNPJ As String
    Public Property IND_ESCRI As T_IND_ESCRI
    ' Registro Filhos 
    Public Property REG_C100() As New List(Of REGISTRO_C100)
    Public Property REG_C180() As New List(Of REGISTRO_C180)
    Public Property REG_C190() As New List(Of REGISTRO_C190)
    Public Property REG_C380() As New List(Of REGISTRO_C380)
    Public Property REG_C395() As New List(Of REGISTRO_C395)
    Public Property REG_C400() As New List(Of REGISTRO_C400)
    Public Property REG_C490() As New List(Of REGISTRO_C490)
    Public Property REG_C500() As New List(Of REGISTRO_C500)
    Public Property REG_C600() As New List(Of REGISTRO_C600)
    Public Property REG_C800() As New List(Of REGISTRO_C800)
    Public Property REG_C860() As New List(Of REGISTRO_C860)

    Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro &= "|C010|"
        Registro &= Me.CNPJ & "|"
        Registro &= Me.IND_ESCRI & "|"

        Return Registro
    End Function

End Class
