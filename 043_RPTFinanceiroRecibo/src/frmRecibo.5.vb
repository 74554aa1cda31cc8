' Handles events on the receipt form. It opens the people form with this session's settings, moves
' focus on Enter between the date and parameter fields, and keeps the value fields in step. It
' also exports the documents grid to an XML Spreadsheet file that Excel opens. Plexiglass shows a
' modal dialog above a dimmed full-screen overlay and carries the export's empty-grid warning. The
' shared DataTable field is static, so it holds one value per application rather than one per
' form.
Imports System.IO
Imports Loguin.Entidades
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Partial Public Class frmRecibo
    Inherits System.Windows.Forms.Form

    '['ESTA PARTE E PARA PEGAR UM FORMULARIO MODAL E MOSTRALO POSICIONADO NO CENTRO DO PAI (LEI DO PLEXIGLASS)]
    Public Shared dt_uninfeEmpresaSelecionada As DataTable

    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click
        ' Show on frmPessoas is not modal and returns at once, so the wait message closes as soon
        ' as the new form appears, not when it is closed.
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")


        Dim f As New VIew.Cadastros.frmPessoas

        ' Assigned on the type rather than on f, so every frmPessoas instance sees this same
        ' table.
        VIew.Cadastros.frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        f.dtConfigGeral = dtConfigGeral
        f._pathApp = _pathApp
        f.executavelUninfe = executavelUninfe
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada


        f.ShowInTaskbar = True
        f.Show()
        Wait.BLL.Wait.Close()

    End Sub


    Private Sub dtInicio_ValueChanged(sender As Object, e As EventArgs) Handles dtInicio.ValueChanged


    End Sub

    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()

        End If
    End Sub

    Private Sub txtV1_TextChanged(sender As Object, e As EventArgs) Handles txtV1.TextChanged
        Try

            ' txtValor takes txtV1's value with two decimals only while txtValor's isNumero result
            ' is zero or less. Once that result is positive, later edits to txtV1 no longer copy
            ' over. Any exception is swallowed, leaving the field unchanged.
            If txtValor.Text.Trim.isNumero <= 0 Then
                txtValor.Text = FormatNumber(txtV1.Text.isNumero, 2)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then


            txtParametro.Focus()

        End If

    End Sub

    Private Sub txJuros_TextChanged(sender As Object, e As EventArgs) Handles txJuros.TextChanged

    End Sub

    Private Sub txtV1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtV1.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' While txtV1's isNumero result is zero or less, Enter does not advance and focus
            ' stays in txtV1.
            If txtV1.Text.Trim.isNumero <= 0 Then

                txtV1.Focus()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Covers the screen that holds the dialog's current location with a borderless, topmost, 45%
    ''' opaque black form. It then shows the dialog modally with that overlay as owner, so
    ''' CenterParent centers the dialog on that screen. Using disposes the overlay once the dialog
    ''' closes. If anything throws, the function falls through and returns DialogResult.None.
    ''' </summary>
    Public Function Plexiglass(dialog As Form) As DialogResult


        Try
            Using baseForm As New Form()
                baseForm.FormBorderStyle = FormBorderStyle.None
                baseForm.Bounds = Screen.FromPoint(dialog.Location).Bounds
                baseForm.StartPosition = FormStartPosition.Manual
                baseForm.AutoScaleMode = AutoScaleMode.None
                baseForm.ShowInTaskbar = False
                baseForm.BackColor = Color.Black
                baseForm.Opacity = 0.45
                baseForm.TopMost = True
                baseForm.Show()
                dialog.StartPosition = FormStartPosition.CenterParent
                Return dialog.ShowDialog(baseForm)
            End Using
        Catch ex As Exception

        End Try


    End Function
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click

        ' An empty grid shows the warning over the overlay and returns before any file is
        ' requested.
        If dvDocumentos.RowCount = 0 Then
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Aviso .", "Não existem registros para EXPORTAR.", 6, 0, "", "", False, False, "")


            Me.Plexiglass(Me.frmModalGlobal)
            Me.Select()

            Exit Sub

        End If
        Dim myDialog As SaveFileDialog = New SaveFileDialog
        myDialog.InitialDirectory = CStr(0)
        myDialog.Filter = "Arquivo Excel|*.xls"
        myDialog.Title = "Salvar Como Arquivo do Excel"
        ' The dialog result is ignored, because cancelling leaves FileName empty and the next
        ' check catches that.
        myDialog.ShowDialog()

        If myDialog.FileName.Equals("") Then
            Exit Sub
        End If

        Dim myStreamWriter As StreamWriter = New StreamWriter(myDialog.FileName, False)
        Try
            myStreamWriter.WriteLine("<?xml version=""1.0""?>")
            myStreamWriter.WriteLine("<?mso-application progid=""Excel.Sheet""?>")
            myStreamWriter.WriteLine("<ss:Workbook xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
            myStreamWriter.WriteLine("    <ss:Styles>")
            ' Style ID 1 is the bold style that the header row refers to.
            myStreamWriter.WriteLine("        <ss:Style ss:ID=""1"">")
            myStreamWriter.WriteLine("           <ss:Font ss:Bold=""1""/>")
            myStreamWriter.WriteLine("           <ss:FontName=""Courier New""/>")
            myStreamWriter.WriteLine("        </ss:Style>")
            myStreamWriter.WriteLine("    </ss:Styles>")
            myStreamWriter.WriteLine("    <ss:Worksheet ss:Name=""Sheet1"">")
            myStreamWriter.WriteLine("        <ss:Table>")
            Dim x1 As Integer = 0


            ' All three column loops stop at Columns.Count - 7, so the last six columns are never
            ' exported. With 10 columns, only indices 0 to 3 are considered, and of those only the
            ' visible ones. The same bound and Visible test keep widths, headers and cells
            ' aligned.
            For x1To1 As Integer = 0 To (dvDocumentos.Columns.Count - 7)
                If dvDocumentos.Columns(x1To1).Visible = True Then
                    myStreamWriter.WriteLine("            <ss:Column ss:Width=""{0}""/>", dvDocumentos.Columns(x1To1).Width)
                End If
            Next
            myStreamWriter.WriteLine("            <ss:Row ss:StyleID=""1"">")
            Dim y1 As Integer = 0
            For x1 = 0 To (dvDocumentos.Columns.Count - 7)
                If dvDocumentos.Columns(x1).Visible = True Then

                    myStreamWriter.WriteLine("                <ss:Cell>")
                    myStreamWriter.WriteLine(String.Format("                   <ss:Data ss:Type=""String"">{0}</ss:Data>", dvDocumentos.Columns(x1).HeaderText))
                    myStreamWriter.WriteLine("</ss:Cell>")
                End If
            Next
            myStreamWriter.WriteLine("            </ss:Row>")

            For y1 = 0 To (dvDocumentos.RowCount - 1)

                ' Each grid row becomes one spreadsheet row with the grid row's pixel height.
                myStreamWriter.WriteLine(String.Format("            <ss:Row ss:Height =""{0}"">", dvDocumentos.Rows(y1).Height))

                For x1 = 0 To (dvDocumentos.Columns.Count - 7)
                    If dvDocumentos.Columns(x1).Visible = True Then
                        myStreamWriter.WriteLine("                <ss:Cell>")
                        ' The indexer takes the column first and then the row. Convert.ToString
                        ' turns Nothing and DBNull into an empty string. Every cell is typed
                        ' String, so numbers reach Excel as text.
                        myStreamWriter.WriteLine(String.Format("                   <ss:Data ss:Type=""String"">{0}</ss:Data>", Convert.ToString(dvDocumentos(x1, y1).Value)))
                        myStreamWriter.WriteLine("                </ss:Cell>")
                    End If
                Next
                myStreamWriter.WriteLine("            </ss:Row>")

            Next

            myStreamWriter.WriteLine("        </ss:Table>")
            myStreamWriter.WriteLine("    </ss:Worksheet>")
            myStreamWriter.WriteLine("</ss:Workbook>")
            ' The writer is closed before Process.Start so the content is flushed and the file is
            ' released for the program that opens it.
            myStreamWriter.Close()
            myStreamWriter.Dispose()
            myStreamWriter = Nothing

            Process.Start(myDialog.FileName)

        Catch ex As Exception
            myStreamWriter.Close()
            myStreamWriter.Dispose()
            myStreamWriter = Nothing

            MessageBox.Show("Error While Exporting Data To Excel. Error : " & ex.Message)

        End Try

    End Sub


    Private Sub dvDocumentos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvDocumentos.CellContentClick

    End Sub

    Private Sub txJuros_Enter(sender As Object, e As EventArgs) Handles txJuros.Enter
        ' Entering the interest field without a positive txtV1 sends focus back to txtV1, so
        ' interest cannot be typed first.
        If txtV1.Text.Trim.isNumero <= 0 Then

            txtV1.Focus()
        End If

    End Sub

    Public Enum ImpressoraPadrao As Integer
        Matricial = 0
        Lazer = 1
        Termica = 2
        Generic = 3
    End Enum

End Class
