''' <summary>
''' Emits the D001 line: the record tag followed by the IND_MOV field.
''' </summary>
Public Class REGISTRO_D001

    Public Property IND_MOV As T_IND_MOV
    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro += "|D001|"
        Registro += IND_MOV & "|"

        Return Registro
    End Function


End Class
