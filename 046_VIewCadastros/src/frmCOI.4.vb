' Lets the user drag this borderless form by its picture box, title label or menu bar, and styles
' the links grid and the CST grid. It also checks, stores and looks up links between a COI, an
' entry CFOP, a second CFOP and a tax situation code through the Cadastro business objects. A CFOP
' search dialog fills one of the two CFOP text boxes, and DadosDoCFOP then loads that CFOP's data.
' Every error is shown in a modal MetroMessageBox instead of being passed to the caller. The drag
' handlers share the drag, mousex and mousey fields.
Imports Solar.Core
Imports Key.Entidades.Entidades
Imports Key.BLL
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frmCOI
    Inherits System.Windows.Forms.Form

    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Private WithEvents SolarUIButtonRodape2 As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarLabel4 As Solar.Core.SolarLabel
    ''' <summary>
    ''' Filled by ChamaFormPesquisaCFOP when it is called with any bitop other than 0.
    ''' </summary>
    Public WithEvents txtCFOPFE As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel3 As Solar.Core.SolarLabel
    ''' <summary>
    ''' Filled by ChamaFormPesquisaCFOP when it is called with bitop 0.
    ''' </summary>
    Public WithEvents txtCFOPDE As Solar.Core.SolarTextBox_
    ''' <summary>
    ''' Styled by PFormataGridView1; VerificaDadosDataGrid shows lblMensagem2 while it has no rows.
    ''' </summary>
    Public WithEvents dgVinculos As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Styled by PFormataGridView2; VerificaDadosDataGrid2 shows lblmensagem1 while it has no rows.
    ''' </summary>
    Public WithEvents dgCST As System.Windows.Forms.DataGridView

    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        ' Releasing the button on any of the three handles stops the drag, because all of them
        ' share one flag.
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag = True Then
            ' Keeps the press-time offset between cursor and form corner. With the cursor at X 500
            ' and Left 300, mousex is 200, so moving the cursor to 520 puts Left at 320.
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Records where inside the form the cursor grabbed it, so the form does not jump to the
        ' cursor when the drag starts.
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic as the picture box, so the label also works as a handle.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag = True Then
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
    ''' Same drag logic again, so the menu bar also works as a handle.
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

    Private Sub PFormataGridView1()
        With dgVinculos
            'Nome das Linhas
            .AutoGenerateColumns = False
            'Formatação das colunas
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            ' GridColor is set again further down to Silver, and that later value is the one that
            ' takes effect.
            .GridColor = Color.Blue

            With .DefaultCellStyle
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
                .ForeColor = Color.Black
            End With

            .RowsDefaultCellStyle.BackColor = Color.White
            ' Alternating rows get a different background, which makes long lists easier to read.
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption

            .GridColor = Color.Silver
            'Formata linhas
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With

    End Sub

    Private Sub PFormataGridView2()
        ' Gives the CST grid the same styling as the links grid, so the two grids look alike.
        With dgCST
            'Nome das Linhas
            .AutoGenerateColumns = False
            'Formatação das colunas
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            .GridColor = Color.Blue

            With .DefaultCellStyle
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
                .ForeColor = Color.Black
            End With

            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption

            .GridColor = Color.Silver
            'Formata linhas
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Stores a link only when tem is False, so callers pass the result of VerificaSeTenhoVinculo
    ''' to avoid a duplicate. The id argument is not read here.
    ''' </summary>
    Public Function CadastraOuDescadastraVinculo(ByVal oCOI As Integer, ByVal CFOPDE As String, ByVal CFOPFE As String, ByVal STClicada As String, ByVal tem As Boolean, Optional ByVal id As Integer = 0)
        retorno = False
        Try
            ' A blank entry CFOP leaves before any business object is created; the Finally block
            ' still runs.
            If CFOPDE.Trim = "" Then Exit Function
            _AdicionarCOICFOP = New Cadastro.BLL.AdicionarCOICFOPBo()

            If tem = False Then
                ' The clicked ST goes through ZeroFill with width 3, as in the lookup, so the
                ' stored and queried codes take the same form.
                retorno = _AdicionarCOICFOP.AdicionarCOICFOP(oCOI, CFOPDE, CFOPFE, Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(STClicada, 3))
            End If

        Catch ex As Exception
            ' On failure the message is shown and retorno stays False.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _AdicionarCOICFOP = Nothing
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Returns True when the lookup finds at least one row. It returns False when nothing is found
    ''' or when the query throws.
    ''' </summary>
    Public Function VerificaSeTenhoVinculo(ByVal oCOI As Integer, ByVal CFOPDE As String, ByVal CFOPFE As String, ByVal STClicada As String) As Object
        Dim Result = False
        Try
            _ObterRelacaoCOICFOPBo = New Cadastro.BLL.ObterRelacaoCOICFOPBo()
            ' The rows are kept in the form field dtCOICFOP_I after the call, not only used for
            ' the count.
            dtCOICFOP_I = _ObterRelacaoCOICFOPBo.ObterRelacaoCOICFOP(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(STClicada, 3), oCOI, CFOPDE, CFOPFE)
            If dtCOICFOP_I.Rows.Count > 0 Then
                Result = True
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCOICFOPBo = Nothing
        End Try
        Return Result
    End Function


    ''' <summary>
    ''' Loads the CFOP's data into dtCFOP. The two other filters are passed as empty strings.
    ''' </summary>
    Public Sub DadosDoCFOP(ByVal CCFOP As String)
        Try
            _ObterRelacaoCFOP = New Cadastro.BLL.ObterRelacaoCFOPBo

            dtCFOP = _ObterRelacaoCFOP.ObterRelacaoCFOP(CCFOP, "", "")

        Catch ex1 As Cadastro.BLL.ObterRelacaoCFOPExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf &
                                        "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCFOP = Nothing
            ' Forces a collection right after the business object reference is dropped.
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' bitop 0 puts the chosen CFOP in txtCFOPDE; any other value puts it in txtCFOPFE.
    ''' </summary>
    Public Sub ChamaFormPesquisaCFOP(ByVal bitop As Byte)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormCFOP = New frmConsultaCFOP
            oFormCFOP.dtConfigGeral = dtConfigGeral
            oFormCFOP.usuario = usuario

            ' The search type follows the first COI row: "E" gives "1", any other value gives "2",
            ' and an empty dtCOI gives "".
            If dtCOI.Rows.Count > 0 Then
                If dtCOI.Rows(0).Item("Tipo").ToString() = "E" Then
                    ' Tipo and _CCFOP are set and read on frmConsultaCFOP itself, while the dialog
                    ' shown is the oFormCFOP instance.
                    frmConsultaCFOP.Tipo = "1"
                Else
                    frmConsultaCFOP.Tipo = "2"
                End If
            Else
                frmConsultaCFOP.Tipo = ""
            End If

            oFormCFOP.DadosEmpresaLogada = DadosEmpresaLogada
            ' Closes the wait screen before the modal dialog opens so it does not stay on top of
            ' the dialog. Finally closes it again in case an exception happens earlier.
            Wait.BLL.Wait.Close()

            oFormCFOP.ShowDialog()

            ' Val gives 0 for empty or non-numeric text, so the text boxes change only when a
            ' positive code comes back, for example "5102" gives 5102.
            If Val(frmConsultaCFOP._CCFOP) > 0 Then
                If bitop = 0 Then
                    txtCFOPDE.Text = frmConsultaCFOP._CCFOP.ToString()
                    txtCFOPDE.Focus()
                    txtCFOPDE.SelectAll()
                Else
                    txtCFOPFE.Text = frmConsultaCFOP._CCFOP.ToString()
                    txtCFOPFE.Focus()
                    txtCFOPFE.SelectAll()
                End If
                ' Loads the chosen CFOP's data only after the text box has been filled.
                DadosDoCFOP(frmConsultaCFOP._CCFOP.ToString())
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    Private Sub VerificaDadosDataGrid()
        Try
            ' Rows.Count also counts the new-row placeholder when the grid lets users add rows.
            If dgVinculos.Rows.Count > 0 Then
                lblMensagem2.Visible = False
            Else
                lblMensagem2.Visible = True
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub VerificaDadosDataGrid2()
        Try
            ' Shows lblmensagem1 only when the CST grid has no rows.
            If dgCST.Rows.Count > 0 Then
                lblmensagem1.Visible = False
            Else
                lblmensagem1.Visible = True
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

End Class
