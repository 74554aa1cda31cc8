' Runs the product registration form's buttons and fields. It opens the related registration
' forms, each given the same context as this form. When Enter is pressed in a code field it either
' loads that code or opens a search. It checks field lengths when focus leaves a field, stores a
' chosen image, and runs the new/save, clear and delete actions. These handlers share form state:
' permission flags come from the first row of permissaoUsuario, every dialog goes through
' frmModalGlobal, and the outcome of a save or delete is read from the retorno field after the
' call that sets it.
Imports System.IO
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the form through three opacity steps: 0, 0.5 and 1.0. The check runs after the
    ''' increment, so when i reaches 1.5 the test 1.5 &gt; 1.1 ends the loop after the full-opacity
    ''' frame.
    ''' </summary>
    Sub fade_in()
        '' animaçao padrao
        Dim i As Double
        i = 0
        Do
            'adding the opacity 
            Me.Opacity = i
            'invoking the refresh method to display the changes 
            Me.Refresh()
            ' Sleeps on the UI thread, so the form takes no input while it fades in; Refresh is
            ' what makes each step visible despite the blocking.
            System.Threading.Thread.Sleep(2)
            'increasing the condition for the next loop 
            i = i + 0.5
        Loop Until i > 1.1

    End Sub
    ''' <summary>
    ''' Centers on the primary screen's full bounds, including the taskbar, whatever monitor the
    ''' form is on. For a 1920x1080 screen and an 800x600 form: Top = (1080-600)/2 = 240 and Left =
    ''' (1920-800)/2 = 560.
    ''' </summary>
    Public Sub CentralizaForm()
        ' The / operator gives a Double that is rounded into the Integer property, so an odd
        ' difference such as 479 becomes 239.5 and then 240.
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Opens the XML product list as a separate, modeless window and hands it the same company,
    ''' configuration, user and connection data this form holds.
    ''' </summary>
    Private Sub btnVerListaXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerListaXML.Click
        ' Show is modeless and returns at once, so the wait message covers only building and
        ' loading the new form.
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New ProdutoXML
        frm.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frm.dtConfigGeral = Me.dtConfigGeral
        frm._pathApp = Me._pathApp
        frm.executavelUninfe = Me.executavelUninfe
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        frm.ShowInTaskbar = True
        frm.Show()
        Wait.BLL.Wait.Close()
    End Sub
#Region "BOTÕES PARA EXIBIR FORMULARIOS SECUNDÁRIOS"
    ''' <summary>
    ''' Deletes an XML product entry; this needs the Permis04 flag in the user's permission row.
    ''' </summary>
    Private Sub btnRemover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemover.Click
        If CBool(permissaoUsuario.Rows(0).Item("Permis04")) = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Only No stops here; Yes, or any other result of the dialog, goes on to the deletion
            ' below.
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.Yes '' yes
                Case DialogResult.No '' No
                    btnExcluir.Tag = "nao"
                    Me.Select()
                    Exit Sub
            End Select
            ' The result is not returned but read from the shared retorno field, so the message
            ' and the list reload happen only when this call leaves it True.
            ExcluirProdutoXML()
            If retorno = True Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Processo Concluído.", "Registro Excluído com Sucesso !!!", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                RelacionaProdutosXML()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Opens the CEST form modelessly, passing on this form's context fields in the same way as the
    ''' other secondary-form buttons.
    ''' </summary>
    Private Sub SolarUIButtonRodape3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape3.Click
        '' tela cest
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New frmCest
        frm.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frm.dtConfigGeral = Me.dtConfigGeral
        frm._pathApp = Me._pathApp
        frm.executavelUninfe = Me.executavelUninfe
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        frm.ShowInTaskbar = True
        frm.Show()
        Wait.BLL.Wait.Close()
    End Sub
    ''' <summary>
    ''' Opens the tax situation form with the same context fields.
    ''' </summary>
    Private Sub btnCtrib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCtrib.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New frmSituacaoTributaria
        frm.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frm.dtConfigGeral = Me.dtConfigGeral
        frm._pathApp = Me._pathApp
        frm.executavelUninfe = Me.executavelUninfe
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        frm.ShowInTaskbar = True
        frm.Show()
        Wait.BLL.Wait.Close()
    End Sub
    ''' <summary>
    ''' Opens the group, subgroup and section form with the same context fields.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape2.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New frmGrupoSubGrupoSecao
        frm.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frm.dtConfigGeral = Me.dtConfigGeral
        frm._pathApp = Me._pathApp
        frm.executavelUninfe = Me.executavelUninfe
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        frm.ShowInTaskbar = True
        frm.Show()
        Wait.BLL.Wait.Close()
    End Sub
    ''' <summary>
    ''' Opens the NCM form with the same context fields.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape1.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New frmNCM
        frm.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frm.dtConfigGeral = Me.dtConfigGeral
        frm._pathApp = Me._pathApp
        frm.executavelUninfe = Me.executavelUninfe
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        frm.ShowInTaskbar = True
        frm.Show()
        Wait.BLL.Wait.Close()
    End Sub
    ''' <summary>
    ''' Opens the ANP form with the same context fields.
    ''' </summary>
    Private Sub SolarUIButtonRodape4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape4.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New frmANP
        frm.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frm.dtConfigGeral = Me.dtConfigGeral
        frm._pathApp = Me._pathApp
        frm.executavelUninfe = Me.executavelUninfe
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        frm.ShowInTaskbar = True
        frm.Show()
        Wait.BLL.Wait.Close()
    End Sub
#End Region
    ''' <summary>
    ''' Takes its size from the working area of the monitor under the form's top-left corner, then
    ''' moves the form to coordinate (0,0), which is the origin of the primary screen.
    ''' </summary>
    Private Sub Maximizar()
        Dim SourceScreen As Screen = Screen.FromPoint(Me.Location)
        Me.Size = SourceScreen.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub
    ''' <summary>
    ''' Enter loads a group by code. Only the first five characters count, and Val reads their
    ''' leading digits: "12 - Bebidas" gives "12 - ", which is 12 and is loaded, while "Abc" gives 0
    ''' and opens the search.
    ''' </summary>
    Private Sub txtCGru_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCGru.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cod As Integer = 0
            If txtCGru.Text.Trim <> "" Then
                ' Any lookup failure is shown in an error box and does not propagate out of the
                ' key handler.
                Try
                    If Val(txtCGru.Text.Trim.Left(5)) > 0 Then
                        cod = Val(txtCGru.Text.Trim.Left(5))
                        DadodoGSS(GSS.GRUPO, cod)
                    Else
                        ChamaFormPesquisaGSS(GSS.GRUPO)   '' BUSCAR NA LUPA
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaGSS(GSS.GRUPO) '' BUSCAR NA LUPA
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter loads a subgroup by code, reading its first five characters the same way as the group
    ''' field.
    ''' </summary>
    Private Sub txtCSub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCSub.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cod As Integer = 0
            If txtCGru.Text.Trim <> "" Then
                Try
                    If Val(txtCSub.Text.Trim.Left(5)) > 0 Then
                        cod = Val(txtCSub.Text.Trim.Left(5))
                        DadodoGSS(GSS.SUBGRUPO, cod)
                    Else
                        ChamaFormPesquisaGSS(GSS.SUBGRUPO)   '' BUSCAR NA LUPA
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaGSS(GSS.SUBGRUPO) '' BUSCAR NA LUPA
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter loads a section by code. Empty text or text whose leading digits give 0 opens the
    ''' section search.
    ''' </summary>
    Private Sub txtCSec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCSec.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cod As Integer = 0
            If txtCSec.Text.Trim <> "" Then
                Try
                    If Val(txtCSec.Text.Trim.Left(5)) > 0 Then
                        cod = Val(txtCSec.Text.Trim.Left(5))
                        DadodoGSS(GSS.SECAO, cod)
                    Else
                        ChamaFormPesquisaGSS(GSS.SECAO)   '' BUSCAR NA LUPA
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaGSS(GSS.SECAO) '' BUSCAR NA LUPA
            End If

        End If
    End Sub
    ''' <summary>
    ''' The CEST lookup runs only when the CST field's numeric value is in the listed set. For any
    ''' other CST, Enter does nothing here. Val drops leading zeros, so a CST of "060" matches 60.
    ''' </summary>
    Private Sub txtlegal_tbc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtlegal_tbc.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cod As String = ""
            If txtlegal_tbc.Text.Trim <> "" Then
                Try
                    Select Case Val(txtCTri.Text.Trim)
                        Case 10, 30, 60, 90, 70, 201, 202, 203, 500, 900
                            ' Numeric CEST text is passed as the trimmed string, which keeps any
                            ' leading zeros; text starting with a non-digit opens the search.
                            If Val(txtlegal_tbc.Text.Trim) > 0 Then
                                cod = Trim(txtlegal_tbc.Text.Trim)
                                DadosDaCEST(cod)
                            Else
                                ChamaFormPesquisaCEST()   '' BUSCAR NA LUPA
                            End If
                        Case Else
                    End Select
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                Select Case Val(txtCTri.Text.Trim)
                    Case 10, 30, 60, 90, 70, 201, 202, 203, 500, 900
                        ChamaFormPesquisaCEST() '' BUSCAR NA LUPA
                    Case Else
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter loads a CST code. Because it is handled as text, leading zeros in the code are kept.
    ''' </summary>
    Private Sub txtCTri_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCTri.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cod As String = ""
            If txtCTri.Text.Trim <> "" Then
                Try
                    If Trim(txtCTri.Text.Trim) <> "" Then
                        ' Keeps only the first three characters, so "060 - description" is looked
                        ' up as "060".
                        cod = Trim(txtCTri.Text.Trim.Left(3))
                        DadosDaCST(cod)
                    Else
                        ChamaFormPesquisaCST()   '' BUSCAR NA LUPA
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaCST() '' BUSCAR NA LUPA
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter loads an NCM code. The whole trimmed text is passed as a string, and text whose
    ''' leading digits give 0 opens the search.
    ''' </summary>
    Private Sub text30_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles text30.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cod As String = ""
            If text30.Text.Trim <> "" Then
                Try
                    If Val(text30.Text.Trim) > 0 Then
                        cod = Trim(text30.Text.Trim)
                        DadosDaNCM(cod)
                    Else
                        ChamaFormPesquisaNCM()   '' BUSCAR NA LUPA
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaNCM() '' BUSCAR NA LUPA
            End If
        End If
    End Sub
    ''' <summary>
    ''' Counts characters after trimming, not digits. Empty text also fails, while "1234.56.78"
    ''' passes with 10 characters. On failure, focus is pulled back and the text selected, so the
    ''' user stays in the field.
    ''' </summary>
    Private Sub text30_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles text30.Leave
        If text30.Text.Trim.Length < 8 Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro no Código NCM.", "UM Código NCM PRECISA ter no mínimo 8 DÍGITOS.!!!", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            text30.Focus()
            text30.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Enter loads an ANP code. Unlike the other code fields, an empty field does nothing and opens
    ''' no search.
    ''' </summary>
    Private Sub txtANP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtANP.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cod As String = ""
            If txtANP.Text.Trim <> "" Then
                Try
                    If Val(txtANP.Text.Trim) > 0 Then
                        cod = Trim(txtANP.Text.Trim)
                        DadosDaANP(cod)
                    Else
                        ChamaFormPesquisaANP()   '' BUSCAR NA LUPA
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the chosen image, then copies it into an IMAGENS folder beside the data source taken
    ''' from the connection string. The stored path, and txtFoto, point at that copy rather than at
    ''' the original file.
    ''' </summary>
    Private Sub btnBuscarFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarFoto.Click
        Dim Opf As New OpenFileDialog
        Opf.Title = "Selecione a imagem."
        ' Any dialog result other than Cancel is taken as a selection.
        If Not Opf.ShowDialog = DialogResult.Cancel Then
            ' Image.FromFile keeps the source file open for as long as the picture box holds this
            ' image.
            picFoto.Image = Image.FromFile((Opf.FileName))
            caminhoImagem = Opf.FileName
            ' The folder comes from the connection string: the provider prefix and the text
            ' "DADOS" are removed, the remainder goes through the path extension, and its
            ' directory is taken. Replace matches case exactly, so a lower-case prefix would
            ' remain.
            Dim caminho As String = Path.GetDirectoryName(LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "").Replace("DADOS", "").PegarPastadeumArquivo_PATH)
            caminho = caminho & "\IMAGENS"

            If Directory.Exists(caminho) = False Then
                ' entra quando não eciste o diretório 
                Directory.CreateDirectory(caminho)
            End If
            ' The target name is the logged company's CGC plus the source file's extension, for
            ' example a ".jpg" source becomes "<CGC>.jpg" in IMAGENS.
            Dim extencao As String = caminhoImagem.PegarExtencaodeUmArquivoemUmCaminho_FILE
            If DadosEmpresaLogada.CGC.Trim <> "" Then
                ' File.Copy without overwrite throws if the target exists, so any earlier file
                ' with that name is deleted first.
                If File.Exists(caminho & "\" & DadosEmpresaLogada.CGC.Trim & extencao) Then File.Delete(caminho & "\" & DadosEmpresaLogada.CGC.Trim & extencao)
                File.Copy(caminhoImagem, caminho & "\" & DadosEmpresaLogada.CGC.Trim & extencao)
                caminhoImagem = caminho & "\" & DadosEmpresaLogada.CGC.Trim & extencao
                txtFoto.Text = caminhoImagem
            Else
                frmModalGlobal = New Solar.Core.MetroMessageBox("Completar informações.", "Você precisa antes ter pelo menos definido para este cadastro um CPF ou CNPJ válidos para prosseguir.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                picFoto.Image = My.Resources.semImagem128
                caminhoImagem = ""
                txtFoto.Text = caminhoImagem
            End If
        Else
            picFoto.Image = My.Resources.semImagem128
            caminhoImagem = ""
            txtFoto.Text = caminhoImagem
        End If
    End Sub
    ''' <summary>
    ''' Empty text is accepted. Non-empty text shorter than 7 characters shows the message and
    ''' brings focus back to the field.
    ''' </summary>
    Private Sub txtANP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtANP.Leave
        If txtANP.Text.Trim <> "" Then
            If txtANP.Text.Trim.Length < 7 Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro no Código A.N.P", "UM Código ANP PRECISA ter no mínimo 9 DÍGITOS.!!!", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtANP.Focus()
                txtANP.SelectAll()
            End If
        End If
    End Sub
    ''' <summary>
    ''' When Enter is pressed, the control's focus target is set to the button that is in edit
    ''' state, Tag "sim". btnNovo is checked first, then btnEditar; if neither is in edit state,
    ''' nothing is set.
    ''' </summary>
    Private Sub txtObs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtObs.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnNovo.Tag = "sim" Then
                txtObs.MEUPassaFoco = Solar.Core.SimNao.sim
                txtObs.PassaFoco = btnNovo
            ElseIf btnEditar.Tag = "sim" Then
                txtObs.MEUPassaFoco = Solar.Core.SimNao.sim
                txtObs.PassaFoco = btnEditar
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter loads a supplier. The whole text's numeric value decides between lookup and search,
    ''' but the code passed is taken from the first five characters only: "123 - X" passes 123.
    ''' </summary>
    Private Sub txtCForn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCForn.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cod As Integer = 0
            If txtCForn.Text.Trim <> "" Then
                Try
                    If Val(txtCForn.Text.Trim) > 0 Then
                        cod = Val(Trim(txtCForn.Text.Trim.Left(5)))
                        DadosDaFornecedor(cod, 0)
                    Else
                        ' An empty field does nothing, while text whose value is 0 opens the
                        ' supplier search.
                        ChamaFormPesquisaFornecedor()   '' BUSCAR NA LUPA
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs a product search by name as the user types, once the text reaches a minimum length.
    ''' KeyPress fires before the typed character reaches Text, so the length checked is the length
    ''' before this key.
    ''' </summary>
    Private Sub txtNProd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNProd.KeyPress
        If txtNProd.Text.Trim <> "" Then
            Select Case e.KeyChar
                Case Chr(Keys.Enter)
                Case Else
                    Dim numero As Integer = 0
                    ' Sets the shared view's RowFilter to the setting row, so any other code
                    ' reading dv afterwards sees this filter until it is changed again.
                    filtro = "CHAVE = 61"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        ' The minimum length is the Dados column of that row, converted to Integer
                        ' implicitly, so a non-numeric value throws here. With no such row it
                        ' stays 0 and every key runs the search. Example: with Dados "3", the key
                        ' typed after "ab" does not search, and the key typed after "abc" does.
                        numero = dv(0).Row("Dados").ToString()
                    End If
                    If txtNProd.Text.Trim.Length >= numero Then
                        DadosProdutosPadrao(OqueBusco.NProd, txtNProd.Text.Trim)
                    End If
            End Select
        Else
            lstDados.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same search-while-typing for the reference field, using the same minimum length setting.
    ''' </summary>
    Private Sub txtRef_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRef.KeyPress
        If txtRef.Text.Trim <> "" Then
            Select Case e.KeyChar
                Case Chr(Keys.Enter)
                Case Else
                    Dim numero As Integer = 0
                    filtro = "CHAVE = 61"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        numero = dv(0).Row("Dados").ToString()
                    End If
                    If txtRef.Text.Trim.Length >= numero Then
                        DadosProdutosPadrao(OqueBusco.Ref, txtRef.Text.Trim)
                    End If
            End Select
        Else
            lstDados.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' In new or repeat mode, the reference is copied into txtNOrig as focus leaves the field.
    ''' </summary>
    Private Sub txtRef_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRef.Leave
        lstDados.Visible = False
        ' Is compares object references rather than text. It matches a Tag that was assigned the
        ' literal "sim", because equal string literals are interned.
        If btnNovo.Tag Is "sim" OrElse btnRepetir.Tag Is "sim" Then
            txtNOrig.Text = txtRef.Text.Trim
        End If
    End Sub
    ''' <summary>
    ''' Toggles on btnNovo.Tag. With "nao" it opens a blank record with a new code and turns the
    ''' button into Save. With "sim" it saves and, if retorno is True afterwards, clears and locks
    ''' the panel. Any other Tag value does nothing.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        ' Creating a product requires the Permis02 flag in the first permission row.
        If CBool(permissaoUsuario.Rows(0).Item("Permis02")) = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            If btnNovo.Tag = "nao" Then
                LimparControles(True, 1)
                NovoCodigoProduto()
                btnNovo.Tag = "sim"
                pnCadastros.Enabled = True
                tm2.Enabled = True
                btnNovo.Text = "&Salvar"
            ElseIf btnNovo.Tag = "sim" Then
                ' A failed save leaves the panel enabled and the data in place, so the user can
                ' correct it and save again.
                GravarDados()
                If retorno = True Then
                    LimparControles(True, 0)
                    pnCadastros.Enabled = False
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Does nothing while blUsouNumero is True. Otherwise it calls LIBERANUMERO before clearing the
    ''' controls and locking the panel.
    ''' </summary>
    Private Sub btnLimpar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        If blUsouNumero = False Then

            LIBERANUMERO()
            LimparControles(True, 0)
            pnCadastros.Enabled = False
            btnNovo.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Deletes the current product. It needs Permis04 and the same confirmation as the XML delete,
    ''' where only No stops it.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If CBool(permissaoUsuario.Rows(0).Item("Permis04")) = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.Yes '' yes
                Case DialogResult.No '' No
                    btnExcluir.Tag = "nao"
                    Me.Select()
                    Exit Sub
            End Select
            btnExcluir.Tag = "sim"
            If btnExcluir.Tag = "sim" Then
                ' Success is read from retorno after the call. Only then is the form cleared, the
                ' list reloaded, the search text emptied, the first tab selected and the panel
                ' locked.
                ExcluirRegistro()
                If retorno = True Then
                    LimparControles(True, 0)
                    Relaciona()
                    txtParametro.Text = ""
                    Me.tabProduto.SelectedIndex = 0
                    pnCadastros.Enabled = False
                End If

            End If
        End If

    End Sub

End Class
