' Tests two of the program's own controls under pt-BR culture, which the constructor sets and
' Dispose restores for each test. A small subclass of the text box feeds it keystrokes through
' OnKeyPress and raises OnLeave, so filtering and final formatting are exercised without a visible
' form. The Responder helper shows a message dialog modally and clicks a button chosen by its text
' once the dialog appears. It returns the dialog result and the buttons it found.
Imports Solar.Core
Imports System.Globalization
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

''' <summary>The program's own controls (056_SolarCore): the text box's kinds of value and the message dialog's answers.</summary>
Public Class SolarCoreTests
    Implements IDisposable

    Private ReadOnly culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = culturaAnterior
    End Sub

    ''' <summary>A box that types a text key by key, as the TextBox does with what OnKeyPress lets through.</summary>
    Private Class CaixaDigitada
        Inherits SolarTextBox_

        Public Sub Digitar(texto As String)
            For Each c As Char In texto
                Dim e As New KeyPressEventArgs(c)
                OnKeyPress(e)
                ' Only keys that OnKeyPress leaves unhandled are inserted, and e.KeyChar is read
                ' after the call, so any character the box swaps in is what gets typed.
                If Not e.Handled Then SelectedText = e.KeyChar.ToString()
            Next
        End Sub

        Public Sub Sair()
            OnLeave(EventArgs.Empty)
        End Sub
    End Class

    <Fact>
    Public Sub MoneyBoxTakesOnlyDigitsAndOneSeparatorAndShowsItsDecimalsOnLeaving()
        Using caixa As New CaixaDigitada With {.MEUTipodeCampo = SolarTextBox_.TipoCampo.Moeda,
                                               .MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Sim,
                                               .MEUDecimais = 2}
            ' The letter a is dropped and the dot goes in as the pt-BR decimal comma, so 12a34.5
            ' becomes 1234,5.
            caixa.Digitar("12a34.5")
            Assert.Equal("1234,5", caixa.Text)
            ' A second separator is rejected because the text already has one.
            caixa.Digitar(",")
            Assert.Equal("1234,5", caixa.Text)
            caixa.Sair()
            ' On leaving, 1234,5 gets the pt-BR thousands dot and is padded to two decimals.
            Assert.Equal("1.234,50", caixa.Text)
        End Using
    End Sub

    ''' <summary>Shows the dialog, clicks the button whose text is legenda once it is shown, and returns the answer and the buttons.</summary>
    Private Shared Function Responder(caixa As MetroMessageBox, legenda As String, ByRef botoes As List(Of Button)) As DialogResult
        Dim lista As New List(Of Button)
        ' The search runs inside Shown, because the buttons exist and can be clicked only once the
        ' dialog is on screen.
        AddHandler caixa.Shown, Sub()
                                    ' A stack walks every nested control, so buttons inside panels
                                    ' are found too.
                                    Dim pendentes As New Stack(Of Control)({caixa})
                                    While pendentes.Count > 0
                                        For Each c As Control In pendentes.Pop().Controls
                                            If TypeOf c Is Button Then lista.Add(CType(c, Button))
                                            pendentes.Push(c)
                                        Next
                                    End While
                                    Dim alvo = lista.FirstOrDefault(Function(b) b.Text = legenda)
                                    ' Closing the dialog when no button matches keeps ShowDialog
                                    ' from waiting forever.
                                    If alvo IsNot Nothing Then alvo.PerformClick() Else caixa.Close()
                                End Sub
        Dim resultado = caixa.ShowDialog()
        ' botoes is filled only after ShowDialog returns, when the Shown handler has finished
        ' collecting.
        botoes = lista
        Return resultado
    End Function

    <Fact>
    Public Sub QuestionDialogAnswersNoWhenNoIsClicked()
        Dim botoes As List(Of Button) = Nothing
        ' With 5 as the third argument the dialog shows two buttons, one of them reading Não.
        Using caixa As New MetroMessageBox("t", "x", 5)
            Assert.Equal(DialogResult.No, Responder(caixa, "Não", botoes))
        End Using
        Assert.Equal(2, botoes.Count)
    End Sub

    <Fact>
    Public Sub PlainMessageHasOnlyAnOkButton()
        Dim botoes As List(Of Button) = Nothing
        Using caixa As New MetroMessageBox("t", "x", 6)
            Assert.Equal(DialogResult.OK, Responder(caixa, "OK", botoes))
        End Using
        Assert.Equal("OK", Assert.Single(botoes).Text)
    End Sub
End Class
