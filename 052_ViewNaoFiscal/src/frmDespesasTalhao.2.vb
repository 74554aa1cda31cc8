' Lets the user move the form by dragging its picture box, label or menu bar, and turns images
' into byte arrays. The three sets of drag handlers share the drag flag and the mousex/mousey
' offsets: MouseDown records where the cursor sits relative to the form's corner, MouseMove moves
' the form while the flag is set, and MouseUp clears it. carregaImagem picks an image source. When
' it is given raw bytes, it first has ImagemdeByte write them to a bitmap file, then reads that
' file back.
Imports System.IO
Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents txtObsChuva As Solar.Core.SolarTextBox_

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' The offset keeps the grab point fixed. For example, a cursor at X 500 with form Left 420
        ' gives mousex 80, so a later cursor X of 600 puts Left at 520.
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Despite their names, these three handlers belong to SolarBarraMenu and behave like the
    ''' PictureBox1 handlers.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag = True Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Function ImagemdeByte(ByVal img() As Byte) As String
        Try
            Dim tmpStream As IO.MemoryStream = New IO.MemoryStream(img)
            Dim tmpPhoto As Bitmap = Image.FromStream(tmpStream)
            ' Each call overwrites the same img.bmp in the application base directory.
            tmpPhoto.Save(System.AppDomain.CurrentDomain.BaseDirectory & "img" & ".bmp", Imaging.ImageFormat.Bmp)
            tmpPhoto.Dispose()
            tmpStream.Dispose()
        Catch ex As Exception

        End Try

        ' The path is returned even when decoding or saving failed, so the caller may read a file
        ' left by an earlier call, or none at all.
        Return System.AppDomain.CurrentDomain.BaseDirectory & "img" & ".bmp"

    End Function

    'função que carrega a imagem. caso não seja passada carrega uma imagem padrão do sistema.
    Private Function carregaImagem(Optional ByVal img() As Byte = Nothing, Optional ByVal filePath As String = "") As Byte()
        ' An existing file at filePath takes priority over img. With neither, the built-in
        ' resource is used.
        Dim imageByte() As Byte = Nothing
        Dim imagem
        'se o caminho não estiver vazio carrega o arquivo
        If File.Exists(filePath) Then
            imagem = filePath
        ElseIf img Is Nothing Then
            imagem = My.Resources.sem
        Else
            imagem = ImagemdeByte(img)
        End If


        Dim fileStream As IO.FileStream = Nothing
        Try

            fileStream = New IO.FileStream(imagem, IO.FileMode.Open, IO.FileAccess.Read)
            ' The whole stream is read in one call, sized by its length.
            Dim binaryReader As New IO.BinaryReader(fileStream)
            'le os bytes e converte para byte array
            imageByte = binaryReader.ReadBytes(Convert.ToInt32(binaryReader.BaseStream.Length))

        Catch ex As Exception

        Finally

            ' The stream is closed on every path. After any exception imageByte stays Nothing, and
            ' that is what gets returned.
            If fileStream IsNot Nothing Then fileStream.Close()
            GC.Collect()

        End Try

        Return imageByte

    End Function

End Class
