''' <summary>Texts of the program's questions.</summary>
Public NotInheritable Class Msg

    Private Sub New()
    End Sub

    ''' <summary>The question before an invoice item is swapped for another product.</summary>
    Public Const TrocaItemNota As String = "O item da nota será trocado pelo produto selecionado."

End Class
