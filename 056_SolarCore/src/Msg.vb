' Texts of the program's questions, read as Solar.Core.Msg.<name>: the module's members stand in
' the namespace Msg, which hides no type that a file also imports.
Namespace Msg

    Public Module Mensagens

        ''' <summary>The question before an invoice item is swapped for another product.</summary>
        Public Const TrocaItemNota As String = "O item da nota será trocado pelo produto selecionado."

    End Module

End Namespace
