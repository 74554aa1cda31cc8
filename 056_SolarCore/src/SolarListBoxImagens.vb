''' <summary>
''' The main menu's list of found items, drawn by the list itself (its designer sets
''' DrawMode.OwnerDrawFixed): each entry's text on the list's colours, the chosen one highlighted.
''' </summary>
Public Class SolarListBoxImagens
    Inherits ListBox

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        MyBase.OnDrawItem(e)
        If e.Index < 0 OrElse e.Index >= Items.Count Then Return
        e.DrawBackground()
        Dim escolhido As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected
        TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds,
                              If(escolhido, SystemColors.HighlightText, e.ForeColor),
                              TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        e.DrawFocusRectangle()
    End Sub

End Class
