' Lets the borderless form be dragged by its picture, label and menu bar, and loads activity-log
' files into the dgvSolicit grid. All three drag handler pairs share the drag flag and the
' mousex/mousey offsets: MouseDown stores the cursor's distance from the form's corner, MouseMove
' keeps that distance while drag is set, and MouseUp clears it. buscarlogs scans the LOG folder
' under _pathApp and keeps files whose names carry a date between dtInicio and dtFim. It splits
' each kept file into four-field records, adds one dtLogsTMP row per record, and reports progress
' on pbG while it works.
Imports Solar.Core
Imports Cadastro.BLL
Imports Key.Entidades
Imports System.IO
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Financeiro.BLL
Imports Vendas.BLL

Partial Public Class frmPermiss
    Inherits System.Windows.Forms.Form

    Private WithEvents btnNovo As System.Windows.Forms.Button
    Public WithEvents cboDepart As Solar.Core.SolarComboBox_
    Public WithEvents txtFoto As Solar.Core.SolarTextBox_
    Private WithEvents btnBuscarFoto As Solar.Core.SolarUIButtonRodape
    Private WithEvents btnRemoveImagem As Solar.Core.SolarUIButtonRodape
    Private WithEvents picFoto As System.Windows.Forms.PictureBox
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents txtCriterio As Solar.Core.SolarTextBox_

    ''' <summary>
    ''' Holds whichever modal message box is shown; buscarlogs replaces it with a MetroMessageBox
    ''' when loading fails.
    ''' </summary>
    Dim frmModalGlobal As New System.Windows.Forms.Form
    Dim frmModalGlobalImput As New System.Windows.Forms.Form
    Dim filtro As String = ""
    Public Sub New()

        ' Chamada necessária para o Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização após a chamada de InitializeComponent().

    End Sub
    Dim campoFiltroRetorno1f As Integer = 0
    ''' <summary>
    ''' Grid source for buscarlogs; it must already have the columns acao, UsuarioSistema,
    ''' UsuarioWindows, data and hora, or NewRow assignments throw and that file is skipped.
    ''' </summary>
    Dim dtLogsTMP As New Data.DataTable
    Private retorno As Boolean = False
    Dim toclicandomesmo As Boolean = False
    Dim msgLog As String = String.Empty

    Private dtPessoa As New Data.DataTable
    Private dtModulo As New Data.DataTable
    Private dtUsuario As New Data.DataTable
    Private dtPermis As New Data.DataTable
#Region "Mover Form"
    ''' <summary>
    ''' Set only between MouseDown and MouseUp on a drag handle, so MouseMove moves the form only
    ''' while the button is held.
    ''' </summary>
    Dim drag As Boolean = False
#End Region


    Dim oModulo As Integer = 0
    Dim oUsuario As Integer = 0

#Region "Botoes Pricipais"

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Saving the offset rather than the cursor position keeps the form from jumping so its
        ' corner sits under the pointer.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
#End Region
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Public Sub buscarlogs()
        Try
            ' Clearing and rebinding first means an empty folder or range leaves an empty grid
            ' rather than the previous results.
            dtLogsTMP.Clear()
            dgvSolicit.DataSource = dtLogsTMP
            Dim path As String = _pathApp & "\LOG"
            Dim dir = New DirectoryInfo(path)
            Dim files = dir.GetFiles
            pbG.Minimum = 0
            pbG.Value = 0
            pbG.Step = 1
            ' One step per file, whether or not its date falls in range, so the bar tracks files
            ' scanned.
            pbG.Maximum = files.Count
            pbG.Visible = True
            pbG.DisplayFormat = "{0}% Aguarde Buscando LOG'S... !!!"
            For Each arquivo As FileInfo In files
                Try
                    ' The code reads the date from the file name: for a name ending in ddMMyyyy
                    ' plus a four-character extension such as .txt, the last twelve characters
                    ' minus the extension give ddMMyyyy, rebuilt as dd/MM/yyyy.
                    Dim dataLOGABERTURA As String = arquivo.FullName.ToString.Right(12)
                    dataLOGABERTURA = dataLOGABERTURA.Left(8)
                    dataLOGABERTURA = dataLOGABERTURA.Left(2) & "/" & Mid(dataLOGABERTURA, 3, 2) & "/" & dataLOGABERTURA.Right(4)
                    ' Files whose names do not yield a valid date are skipped silently.
                    If IsDate(dataLOGABERTURA) Then
                        ' DateValue drops the time part, so both ends of the range are inclusive
                        ' whole days.
                        If DateValue(dataLOGABERTURA) >= DateValue(dtInicio.Value) And DateValue(dataLOGABERTURA) <= DateValue(dtFim.Value) Then
                            Dim LOG As StreamReader = File.OpenText(arquivo.FullName)
                            ' Each line break becomes a field separator, so a line and the fields
                            ' inside it split alike and one record runs over four consecutive
                            ' fields.
                            Dim logCompleto As String = LOG.ReadToEnd.Replace(vbCr, "|").Replace(vbLf, "")
                            Dim pCampoLOG() As String = Split(logCompleto, "|")
                            Dim iTMP As Integer = 0
                            ' iTMP cycles 0 to 3: field 0 starts a row, fields 1 and 2 fill it,
                            ' field 3 completes it. A trailing empty field after the last line
                            ' break only starts a row that is never added.
                            For i As Integer = 0 To pCampoLOG.Length - 1
                                If iTMP <= 3 Then
                                    Select Case iTMP
                                        Case 0
                                            rowNew = dtLogsTMP.NewRow
                                            rowNew("acao") = pCampoLOG(i).ToUpper
                                        Case 1
                                            rowNew("UsuarioSistema") = pCampoLOG(i).ToUpper
                                        Case 2
                                            rowNew("UsuarioWindows") = pCampoLOG(i).ToUpper
                                        Case 3
                                            ' A value like dd/MM/yyyy HH:mm:ss gives its first ten
                                            ' characters as the date and its last eight as the
                                            ' time.
                                            Dim databrasil As String = pCampoLOG(i).Left(10)
                                            Dim Hora As String = pCampoLOG(i).Right(8)
                                            rowNew("data") = databrasil
                                            rowNew("hora") = Hora
                                            dtLogsTMP.Rows.Add(rowNew)
                                            dtLogsTMP.AcceptChanges()
                                    End Select
                                End If
                                iTMP = iTMP + 1
                                If iTMP > 3 Then
                                    iTMP = 0
                                End If
                            Next
                            dgvSolicit.DataSource = dtLogsTMP
                        End If
                    End If
                Catch ex As Exception
                End Try
                ' Wraps the bar back to zero instead of stepping past its maximum.
                If pbG.Value = pbG.Maximum Then pbG.Value = 0
                pbG.PerformStep()
            Next
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            pbG.Value = 0
            pbG.Visible = False
            VerificaDadosGridViewSolicit()
        End Try
    End Sub

End Class
