' Lets the user drag the borderless form by three controls, places a select-all checkbox over the
' dgProdutosOSa grid, and turns image bytes into a file so they can be read back as bytes. The
' three drag handler pairs share the drag, mousex and mousey fields. The header checkbox ticks
' every row and replays a column-7 click per row, using agora_POSA and FODENDOGRID_POSA to tell
' dgProdutosOSa_CellClick which pass it is in. carregaImagem may route bytes through
' ImagemdeByte's fixed file.
Imports System.IO


Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    Private WithEvents btnCadastroRapido As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Public WithEvents txtObsDiversas_1 As Solar.Core.SolarTextBox_
    Private WithEvents btnRepetir As System.Windows.Forms.Button

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner in screen coordinates. Example:
    ''' Left 100 and cursor X 150 give mousex 50; MouseMove then sets Left to cursor X minus 50, so
    ''' the form follows without jumping.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Same offset capture as the picture box, so dragging from the label moves the form
    ''' identically.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' The menu bar is a third drag handle that shares the same drag state.
    ''' </summary>
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub


    Sub CheckboxNoHeader()


    End Sub


    Private Sub HeaderCheckBox_Clicked(ByVal sender As Object, ByVal e As EventArgs)


    End Sub


    ''' <summary>
    ''' Any exception, such as the grid having no row 0 to measure, is swallowed and leaves the
    ''' checkbox unplaced.
    ''' </summary>
    Sub CheckboxNoHeaderPOSA()
        Try
            Dim headerColumnRectangle As Point = Me.dgProdutosOSa.GetCellDisplayRectangle(0, -1, True).Location

            Dim p = Me.dgProdutosOSa.GetCellDisplayRectangle(6, 0, True).Location

            ' The checkbox is placed 100 px right of and 40 px above the top-left of cell (column
            ' 6, row 0). It is added as a child of the grid, so these coordinates are relative to
            ' the grid.
            Dim xLocacional = (p.X + 100)
            Dim yLocacional = (p.Y - 40)

            headerCheckBoxPOSA.Location =
           New Point(xLocacional, yLocacional)

            headerCheckBoxPOSA.BackColor = Color.SteelBlue

            headerCheckBoxPOSA.Size =
             New Size(18, 18)

            AddHandler headerCheckBoxPOSA.Click,
                New EventHandler(AddressOf HeaderCheckBoxPOSA_Clicked)

            Me.dgProdutosOSa.Controls.Add(headerCheckBoxPOSA)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub HeaderCheckBoxPOSA_Clicked(ByVal sender As Object, ByVal e As EventArgs)

        agora_POSA = False

        ' Commits any pending cell edit so the loop's values are not overwritten when the edit
        ' ends.
        Me.dgProdutosOSa.EndEdit()

        Dim Variavei As Integer = 0

        FODENDOGRID_POSA = False

        For Each row1 As DataGridViewRow In Me.dgProdutosOSa.Rows
            Dim checkBoxCell As DataGridViewCheckBoxCell = TryCast(row1.Cells("FecharPOSA"),
                DataGridViewCheckBoxCell)
            checkBoxCell.Value = headerCheckBoxPOSA.Checked


            ' Variavei is the 1-based count of rows processed, so Variavei - 1 is the current row
            ' index.
            Variavei += 1


            ' agora_POSA turns True only before the last row's replayed click. With 3 rows, the
            ' calls for rows 0 and 1 see False and the call for row 2 sees True.
            If Variavei = dgProdutosOSa.Rows.Count Then
                agora_POSA = True
            End If

            ' Both branches replay the same column-7 click. Only FODENDOGRID_POSA differs,
            ' carrying the header's checked state into dgProdutosOSa_CellClick.
            If headerCheckBoxPOSA.Checked = True Then
                FODENDOGRID_POSA = True

                dgProdutosOSa_CellClick(dgProdutosOSa, New DataGridViewCellEventArgs(7, Variavei - 1))
            Else
                FODENDOGRID_POSA = False

                dgProdutosOSa_CellClick(dgProdutosOSa, New DataGridViewCellEventArgs(7, Variavei - 1))
            End If

        Next

    End Sub

    Private Function ImagemdeByte(ByVal img As Byte()) As String
        Try
            Dim ms As MemoryStream = New MemoryStream(img)
            Dim bm As Bitmap = Image.FromStream(ms)
            ' The image is saved as a BMP under a fixed name in the application folder, so every
            ' call overwrites the same file.
            bm.Save((AppDomain.CurrentDomain.BaseDirectory & "img.bmp"), Imaging.ImageFormat.Bmp)
            bm.Dispose()
            ms.Dispose()
        Catch ex As Exception

        End Try
        ' The path is returned whether or not decoding and saving succeeded.
        Return (AppDomain.CurrentDomain.BaseDirectory & "img.bmp")
    End Function

    Private Function carregaImagem(Optional ByVal img As Byte() = Nothing, Optional ByVal filePath As String = "") As Byte()

        Dim foto As Byte() = Nothing
        Dim path

        ' Source precedence is an existing filePath first, then My.Resources.sem when no bytes are
        ' given, otherwise bytes written out through ImagemdeByte.
        If System.IO.File.Exists(filePath) Then
            path = filePath
        Else
            If img Is Nothing Then
                path = My.Resources.sem
            Else
                path = ImagemdeByte(img)
            End If
        End If

        Dim fs As FileStream = Nothing
        Try
            fs = New FileStream(path, FileMode.Open, FileAccess.Read)
            Dim br As BinaryReader = New BinaryReader(fs)
            ' Reads the whole file in one call. If opening or reading fails, the exception is
            ' swallowed and the function returns Nothing.
            foto = br.ReadBytes(Convert.ToInt32((br.BaseStream.Length)))

        Catch ex As Exception
        Finally
            If fs IsNot Nothing Then fs.Dispose()
            GC.Collect()
        End Try

        Return foto
    End Function


End Class
