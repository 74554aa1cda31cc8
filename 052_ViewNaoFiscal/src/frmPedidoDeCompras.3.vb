' Lets the user drag the form by its picture box, label or menu bar, and quickly registers a new
' person record from a typed name. All three handler sets share the drag flag and the
' mousex/mousey offsets: MouseDown records the cursor's offset from the form's corner, MouseMove
' repositions the form while the flag is set, and MouseUp clears it. CadastrarPessoa fills fresh
' entity objects, hands them to the supplier-adding business object, writes a log line on success
' and always discards the entities afterwards.
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

    Public WithEvents txtVTotP As Solar.Core.SolarTextBox_
    Public WithEvents txtVTotS As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel67 As Solar.Core.SolarLabel
    Private WithEvents txtObs_ As Solar.Core.SolarTextBox_
    Private WithEvents txtOriginal_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel20 As Solar.Core.SolarLabel
    Private WithEvents txtFisico_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel7 As Solar.Core.SolarLabel
    Private WithEvents txtFiscal_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel8 As Solar.Core.SolarLabel
    Private WithEvents txtFabrica As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Public WithEvents cboManterPadrao As Solar.Core.SolarComboBox_
    Private WithEvents btnCadastroRapido As Solar.Core.SolarUIButtonRodape
    Private WithEvents btnRepetir As System.Windows.Forms.Button

    Private Sub PictureBox1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Subtracting the offset captured in MouseDown keeps the form from jumping. Screen
            ' coordinates are used because e.Location is relative to the control.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Example: with the cursor at X=500 and the form's Left at 420, mousex is 80. A later
        ' cursor X of 600 then moves Left to 520, so the grab point stays under the pointer.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub


    ''' <summary>
    ''' Same drag behaviour as the picture box, using the same shared flag and offsets.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Despite the SolarPanel1 names, these handlers are wired to SolarBarraMenu.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Public Sub CadastrarPessoa(ByVal nomepessoa As String)
        Try
            _Pessoa = New Key.Entidades.Pessoa
            _Fornecedor = New Key.Entidades.Fornecedor
            _Cliente = New Key.Entidades.Cliente

            Dim BLL As New Cadastro.BLL.AdicionarFornecedorBo

            ' The fields get fixed defaults: person kind "F" and type "CLI". The trimmed,
            ' upper-cased name fills both NCliFor and Fant.
            _Pessoa.Pessoa = "F"
            _Pessoa.Tipo = "CLI"
            _Pessoa.NCliFor = nomepessoa.ToString.Trim.ToUpper
            _Pessoa.Fant = nomepessoa.ToString.Trim.ToUpper
            ' The registration date is today's date as a short-date string in the current
            ' culture's format.
            _Fornecedor.DCad = FormatDateTime(Date.Now, DateFormat.ShortDate)
            ' The country code and country name are set together and should be changed as a pair.
            _Pessoa.CPais = "1058"
            _Pessoa.NPais = "BRASIL"

            _Fornecedor.tTributo = 9

            BLL._Pessoa = _Pessoa
            BLL._Fornecedor = _Fornecedor
            BLL._Cliente = _Cliente

            ' retornoC is a form-level field. A False result is turned into an exception so the
            ' Catch shows it in the same error modal as any other failure.
            retornoC = BLL.AdicionarFornecedor()

            BLL = Nothing
            GC.Collect()


            If retornoC = False Then
                Throw New Cadastro.BLL.AdicionarClienteExceptions("Não conseguimos INCLUIR O NOVO CADASTRO DE PESSOA !!!.")
            Else
                ''======================= INICIO LOG =======================
                _log = New KeyLog
                ' The log file name combines the user's code and name with today's date passed
                ' through PreparaStringNFe, so it varies per user and per day.
                Dim _arquivoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' Log entries are pipe-separated: person name, application user, Windows account
                ' name, then a full timestamp.
                msgLog = "Incluiu nova pessoa " & _Pessoa.NCliFor & "|"
                msgLog += usuario.CUsuario & "-" & usuario.NUsuario & "|"
                msgLog += Environment.UserName & "|"
                msgLog += FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp + "\LOG\", msgLog, _arquivoLog)
                _log = Nothing
                GC.Collect()
                ''======================= FIM LOG =======================
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally block runs on both success and failure. Callers cannot read the new
            ' record from _Pessoa or related fields after this method returns.
            _Cliente = Nothing
            _Fornecedor = Nothing
            _Pessoa = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
