Namespace AutoCompleteTextBoxSample

    ''' <summary>
    ''' A SolarTextBox_ that offers, under itself, the entries of AutoCompleteList holding what
    ''' was typed (at least MinTypedCharacters characters, matched with or without case as
    ''' CaseSensitive says) while LigarAutoComplete is on. Up and Down walk the offer; Enter or
    ''' a click takes the entry into Text, ValorSelecionado and SelectedIndex (its place in
    ''' AutoCompleteList); Esc closes the offer.
    ''' </summary>
    Public Class AutoCompleteTextbox
        Inherits SolarTextBox_

        Private _lista As New List(Of String)
        Private ReadOnly _sugestoes As New ListBox With {.Visible = False, .TabStop = False, .IntegralHeight = False}
        Private _escolhendo As Boolean

        ''' <summary>The entries offered.</summary>
        Public Property AutoCompleteList As List(Of String)
            Get
                Return _lista
            End Get
            Set(value As List(Of String))
                _lista = If(value, New List(Of String))
            End Set
        End Property

        ''' <summary>Whether typing opens the offer.</summary>
        Public Property LigarAutoComplete As Boolean = True

        ''' <summary>Whether the case of letters counts in matching.</summary>
        Public Property CaseSensitive As Boolean

        ''' <summary>The characters to type before the offer opens.</summary>
        Public Property MinTypedCharacters As Integer = 2

        ''' <summary>The place in AutoCompleteList of the entry taken last; -1 for none.</summary>
        Public Property SelectedIndex As Integer = -1

        ''' <summary>The entry taken last.</summary>
        Public Property ValorSelecionado As String = ""

        Public Sub New()
            AddHandler _sugestoes.MouseClick, Sub() Escolher()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If _escolhendo Then Return
            If LigarAutoComplete AndAlso Focused Then MostrarSugestoes() Else Esconder()
        End Sub

        ''' <summary>Opens the offer with the entries holding the typed text, or closes it where none does.</summary>
        Private Sub MostrarSugestoes()
            Dim texto As String = Text
            Dim formulario As Form = FindForm()
            If texto.Length < Math.Max(MinTypedCharacters, 1) OrElse formulario Is Nothing OrElse Parent Is Nothing Then
                Esconder()
                Return
            End If
            Dim comparacao As StringComparison = If(CaseSensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim encontrados As String() = _lista.Where(Function(s) s IsNot Nothing AndAlso s.IndexOf(texto, comparacao) >= 0).ToArray()
            If encontrados.Length = 0 Then
                Esconder()
                Return
            End If

            If _sugestoes.Parent IsNot formulario Then formulario.Controls.Add(_sugestoes)
            _sugestoes.Font = Font
            _sugestoes.BeginUpdate()
            _sugestoes.Items.Clear()
            _sugestoes.Items.AddRange(encontrados)
            _sugestoes.EndUpdate()
            Dim posicao As Point = formulario.PointToClient(Parent.PointToScreen(New Point(Left, Bottom)))
            _sugestoes.Bounds = New Rectangle(posicao, New Size(Width, Math.Min(encontrados.Length, 8) * _sugestoes.ItemHeight + 4))
            _sugestoes.Visible = True
            _sugestoes.BringToFront()
        End Sub

        Private Sub Esconder()
            _sugestoes.Visible = False
        End Sub

        ''' <summary>Takes the entry chosen in the offer.</summary>
        Private Sub Escolher()
            If _sugestoes.SelectedIndex < 0 Then Return
            Dim valor As String = CStr(_sugestoes.SelectedItem)
            _escolhendo = True
            Text = valor
            SelectionStart = TextLength
            _escolhendo = False
            ValorSelecionado = valor
            SelectedIndex = _lista.IndexOf(valor)
            Esconder()
            If Not Focused Then Focus()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If _sugestoes.Visible Then
                Select Case e.KeyCode
                    Case Keys.Down
                        If _sugestoes.SelectedIndex < _sugestoes.Items.Count - 1 Then _sugestoes.SelectedIndex += 1
                        e.Handled = True
                    Case Keys.Up
                        If _sugestoes.SelectedIndex > 0 Then _sugestoes.SelectedIndex -= 1
                        e.Handled = True
                    Case Keys.Enter
                        Escolher()
                    Case Keys.Escape
                        Esconder()
                        e.Handled = True
                End Select
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            ' A click on the offer takes the focus first; the offer stays for the click to choose.
            If Not _sugestoes.ClientRectangle.Contains(_sugestoes.PointToClient(MousePosition)) Then Esconder()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _sugestoes.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
