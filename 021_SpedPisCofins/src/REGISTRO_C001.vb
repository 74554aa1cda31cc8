Public Class REGISTRO_C001

    ''' <summary>
    ''' Campo 02 - IND_MOV
    ''' Tipo de movimento com dados
    ''' </summary>
    Public Property IND_MOV As T_IND_MOV

    Public Function RetornaRegistro() As String
        Dim LINHA As String = ""
        LINHA &= "|C001|"
        ' Concatenation writes IND_MOV as its numeric enum value, not its member name.
        LINHA &= Me.IND_MOV & "|"
        Return LINHA
    End Function

End Class
