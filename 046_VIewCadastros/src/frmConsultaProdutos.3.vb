' Runs the product search screen: the user drags the borderless window by its picture box, label
' or menu bar, and the search fills a text list with matching products. The three drag handler
' sets share the drag, mousex and mousey fields, so MouseDown must run before MouseMove has any
' effect. RelacaoViewProdutos3Camadas turns the option buttons and the two parameter boxes into
' nullable filter values, passes them to the product business object with LinhaConexao, and writes
' one formatted line per returned row into lstResultado. VerificaDados reads that list's count to
' choose its status text, and ChecarPermissaoUsuarioModulo separately fetches the user's
' permissions for the "VENDAS" module.
Imports System.Data.SqlClient
Imports Key.BLL
Imports Key.Entidades
Imports Cadastro.BLL
Imports Solar.Core
Imports Solar.Fiscal
Imports System.Timers
Imports Extencoes_Solar.Solar.Extencao
Partial Public Class frmConsultaProdutos
    Inherits System.Windows.Forms.Form

#Region "Arrastar Form"

    ''' <summary>
    ''' Clearing the flag ends the drag, so later moves leave the window where it is.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' The stored offset keeps the grab point under the cursor: if the cursor was at X 500
            ' with Left 300, mousex is 200, and moving the cursor to 520 puts Left at 320.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Screen coordinates from Cursor.Position are used instead of e.Location, because they
        ' match the form's Left and Top and do not depend on which control was pressed.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic for the label, sharing the same flag and offsets.
    ''' </summary>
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

    ''' <summary>
    ''' Despite the SolarPanel1 names, these handlers are wired to SolarBarraMenu.
    ''' </summary>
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
#End Region


#Region "Subs"

    Private Sub VerificaDados()

        ' An empty list shows the loading message, not a zero count, so a search that found
        ' nothing still reads as loading.
        If lstResultado.Items.Count = 0 Then
            lblResult.Visible = True
            lblResult.Text = "Aguarde Carregando !!!"
            lblMensagem.Visible = True
        Else
            lblResult.Visible = True
            ' With 3 items this shows "Foram Encontrados  = 3 ,registro(s).".
            lblResult.Text = ("Foram Encontrados  = " & lstResultado.Items.Count & " ,registro(s).")
            lblMensagem.Visible = False
        End If

    End Sub
#End Region


    Private Sub PFormataGridView()

        With dgProdutos
            ' With auto-generation off, binding a data source fills only the columns defined on
            ' the grid.
            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.FromArgb(224, 224, 224)
                .ForeColor = Color.Black
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(224, 224, 224)
            ' This later assignment replaces the Blue set above, so grid lines end up Silver.
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With


    End Sub

    ''' <summary>
    ''' Returns the permission table for the current user on "VENDAS", or Nothing if either Catch
    ''' ran after showing its message box.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        ' Reset first so a failed lookup cannot return a table from an earlier call.
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(
                Me.usuario.CUsuario, "VENDAS", 0)
        Catch ue As ObterPermissaoUsuarioAoModuloExceptions
            ' The specific exception must stay above the general Catch, because VB uses the first
            ' Catch whose type matches.
            frmModalGlobal = New MetroMessageBox("Falha na consulta",
                                                 "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.",
                                                 MetroMessageBoxButtons.OK,
                                                 MetroMessageBoxIcon.Error)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.",
                                                 ex.Message,
                                                 MetroMessageBoxButtons.OKCancel,
                                                 MetroMessageBoxIcon.Error)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and failure alike, dropping the business object reference.
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

#Region "Timer Em MileSegundos Para Executar Uma Ação"

    ''' <summary>
    ''' Starts a one-shot 100 ms timer and records its start time; each call creates a new timer
    ''' with its own handler.
    ''' </summary>
    Private Sub InitTimer()
        _Start = DateTime.Now
        _Timer = New System.Timers.Timer(100)
        ' With AutoReset off, Elapsed fires once, not every 100 ms.
        _Timer.AutoReset = False
        AddHandler _Timer.Elapsed, AddressOf Timer_Elapsed
        _Timer.Start()
    End Sub

    ''' <summary>
    ''' Any exception in the handler is swallowed, for example Invoke failing when the form has no
    ''' window handle.
    ''' </summary>
    Private Sub Timer_Elapsed(sender As Object, e As ElapsedEventArgs)
        Try
            ' Invoke may not be required for a Timer whose SynchronizingObject is a Control.  In the example for Control.Invoke, 
            ' they use the Control.IsHandleCreated method to determine whether Invoke is required.
            ' Invoke shown here just to be safe.  If you remove this Invoke, you will have to use other means to access the UI thread
            Dim eleapsedTime As TimeSpan = DateTime.Now - _Start
            Me.Invoke(DirectCast(Sub()
                                 End Sub, MethodInvoker))

        Catch ex As Exception
        End Try
    End Sub
#End Region


#Region "Produtos Relação De View"
    Sub RelacaoViewProdutos3Camadas()

        InitTimer()

        ' Cleared before the query so old rows vanish even if the search exits early or fails.
        Me.lstResultado.Items.Clear()
        dtProduto = Nothing
        dtProduto = New DataTable
        Dim Compr As Boolean?
        Dim Inativ As Boolean? = Nothing
        Dim Local As String = Nothing
        Dim Obs As String = Nothing
        Dim Codefor As Integer = 0
        Dim Nrfornec As String = ""
        Dim CCProd As Integer = 0
        Dim NCProd As String = Nothing
        Dim Ref As String = Nothing
        Dim Original As String = Nothing
        Dim Marca As String = Nothing

        Try

            'comprado/estoque S/N
            Compr = Nothing
            ' Only the last checked option decides the value; with none checked it stays Nothing.
            If optTotos.Checked = True Then Compr = Nothing
            If optSem.Checked = True Then Compr = False
            If optCom.Checked = True Then Compr = True

            'Ativos/Inativos

            If chkTodos.Checked = True Then Inativ = False ' ativos e Inativos
            If chkDesab.Checked = True Then Inativ = True ' So os Desabilitados


            'local
            If optLocal.Checked = True Then If txtParametro2.Text.Trim <> "" Then Local = txtParametro2.Text.Trim

            'obs
            If optObs.Checked = True Then If txtParametro2.Text.Trim <> "" Then Obs = txtParametro2.Text.Trim

            '---------------------------------------------------------------------------------------------------
            'CodeFonecedor ParametroAdd
            Codefor = 0
            Nrfornec = ""
            If optpessoa.Checked = True Then
                ' Val reads only the leading number, so text giving 123 sets Codefor to 123, while
                ' text like "ACME", where Val is 0, is sent as Nrfornec.
                If Val(txtParametro2.Text.Trim.Left(5)) > 0 Then
                    Codefor = Val(txtParametro2.Text.Trim.Left(5))

                Else
                    Nrfornec = txtParametro2.Text.Trim

                End If
            End If

            '---------------------------------------------------------------------------------------------------

            'CodeProd
            CCProd = 0
            If optCProd.Checked = True Then
                If txtParametro.Text.Trim <> "" Then CCProd = Val(txtParametro.Text.Trim)
                ' In product-code mode, an empty or non-positive code ends the search with the
                ' list already cleared and the timer already started.
                If CCProd <= 0 Then Exit Sub
            End If

            'Nome Produto
            NCProd = Nothing
            If optNProd.Checked = True Then
                If txtParametro.Text.Trim <> "" Then NCProd = txtParametro.Text.Trim
            End If

            'Referencia
            If optRef.Checked = True Then
                If txtParametro.Text.Trim <> "" Then
                    'Verifica se tem a extenção da empresa (ex: 100 - CAL 200 )
                    Me.filtro = "CHAVE = " & 607 & ""
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        If dv(0).Row.Item("Dados").ToString = "1" Then
                            ' Mid takes characters 2 through 6, so "A00150X" gives "00150" and
                            ' CCProd 150; text that is not numeric there makes CInt throw, which
                            ' the outer Catch reports.
                            CCProd = CInt(Mid(txtParametro.Text.Trim, 2, 5))
                        Else
                            Ref = txtParametro.Text.Trim
                        End If
                    Else
                        Ref = txtParametro.Text.Trim

                    End If
                End If
            End If
            Original = Nothing
            If optOriginal.Checked = True Then
                If txtParametro.Text.Trim <> "" Then Original = txtParametro.Text.Trim
            End If
            Marca = Nothing
            If optMarca.Checked = True Then
                If txtParametro.Text.Trim <> "" Then Marca = txtParametro.Text.Trim
            End If

            ' Unset filters go as Nothing, 0 or "", and the refine checkbox maps checked to 0 and
            ' unchecked to 1.
            dtProduto = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(LinhaConexao,
                                                                       "", CCProd, NCProd, Ref, Original, Marca, "M", 0, 0, 0,
                                                                       Inativ, Local, "", Obs, Nothing, Nothing,
                                                                       If(chkRefinaN.Checked, 0, 1), Codefor, Nrfornec, Nothing, "",
                                                                       False, Nothing, Nothing, 0)

            Me.lstResultado.Items.Clear()
            Me.lstResultado.Items.Clear()
            Me.lstResultado.Items.Clear()

            Me.lstResultado.Refresh()

            For Each Linha As DataRow In dtProduto.Rows
                ' Each line joins the code through ZeroFill with 5, then Ref, Original and Nprod
                ' through AlinT with 15, 20 and 60, plus an extra space after Original.
                Dim ITEMProduto As String = String.Format("{0} - {1} {2} {3} ",
                                                          ZeroFill(Linha("Cprod").ToString, 5),
                                                          AlinT(Linha("Ref").ToString, 15),
                                                          AlinT(Linha("Original").ToString, 20) & " ",
                                                          AlinT(Linha("Nprod").ToString, 60))
                Me.lstResultado.Items.Add(ITEMProduto)
            Next

        Catch ex As Exception
            ' Any failure, including the CInt conversion above, ends here, and the message repeats
            ' the first parameter text so the user can see which input failed.
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros",
                                                 String.Concat("Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : ",
                                                               vbCrLf,
                                                               txtParametro.Text.Trim,
                                                               vbCrLf,
                                                               "Se o problema persistir.",
                                                               vbCrLf,
                                                               "Informe ao Suporte."),
                                                               MetroMessageBoxButtons.OK,
                                                               MetroMessageBoxIcon.Error)
            frmModalGlobal.ShowDialog()

        End Try

    End Sub
#End Region


End Class
