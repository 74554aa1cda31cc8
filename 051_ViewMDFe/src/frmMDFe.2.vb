' Backs the MDF-e screen's lookups and file output: it lists issued manifests for a date range,
' opens person and vehicle search dialogs, and fills the owner, driver, insurer and vehicle fields
' from the selected records. Each search dialog passes back a code, which goes to a loader
' (RelacaoPessoa, RelacaoSeguradora, RelacionaVeiculosCliente) that queries the business layer and
' stores the result in a form-level DataTable. Those tables also act as "already loaded" flags: a
' non-empty dtproprietario, dtMotorista, dtSeguradoa or dtVeiculoPessoa stops a second query.
' Three sets of mouse handlers share the drag, mousex and mousey fields to let the borderless
' window be dragged.
Imports System.IO
Imports DFe.Classes
Imports DFe.Utils
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Key.Entidades
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports MDFe.Utils
Imports MDFe.Classes

Partial Public Class frmMDFe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Being Shared, one table serves every instance of this form.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    ''' <summary>
    ''' Ends a drag started in PictureBox1_MouseDown, so later mouse moves no longer reposition the
    ''' form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        Me.drag = False
    End Sub
    ''' <summary>
    ''' Keeps the cursor-to-form offset captured on MouseDown. For example, with an offset of 200, a
    ''' cursor at X=520 gives Left=320.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If Me.drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Records the cursor's offset from the form's top-left corner. With the cursor at X=500 and
    ''' Left=300, mousex becomes 200.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        Me.drag = True
        Me.mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        Me.mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Parses Conteudo as XML before writing it, so malformed content throws and nothing is saved.
    ''' The file is written to pasta joined to Arquivo with a backslash. Errors are shown in a modal
    ''' box and not rethrown, so the caller cannot tell whether the file was written.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(Arquivo As String, Conteudo As String, Optional isUTF8 As Boolean = True, Optional pasta As String = "")
        Try
            If String.IsNullOrEmpty(Arquivo) Then Throw New Exception("Nome do arquivo deve ser informado")
            Dim temX As MemoryStream
            ' The flag only chooses which helper turns the string into a stream; the XmlDocument
            ' then loads from that stream.
            If (isUTF8) Then
                temX = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                temX = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If
            Dim xmlDoc = New XmlDocument()
            ' With no resolver, external DTDs and entities referenced by the content are not
            ' fetched during Load.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(temX)
            xmlDoc.Save(pasta & "\" & Arquivo)
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Clears the current selection state first, so nothing from a previously selected manifest
    ''' survives a new search.
    ''' </summary>
    Public Sub Relaciona()
        situacaoColuna = ""
        numeroMDFe = ""
        achaveMDfe = ""
        xmlPath = ""
        xmlBackup = ""
        oProt = ""
        _oDoc = ""
        Try
            ' The single parameter box acts as a manifest number when optDoc is checked and as an
            ' access key when optChave is checked. If neither is checked, or the box is blank,
            ' both filters stay empty.
            Dim vNumero As String = ""
            If optDoc.Checked Then
                If txtParametro.Text.Trim <> "" Then
                    vNumero = txtParametro.Text.Trim
                End If
            End If
            Dim vChave As String = ""
            If optChave.Checked Then
                If txtParametro.Text.Trim <> "" Then
                    vChave = txtParametro.Text.Trim
                End If
            End If
            _ObterRelacaoMDFeBo = New ObterRelacaoMDFeBo
            ' Detaching the grid before the query means stale rows are not left on screen if the
            ' query throws.
            dtRelacaoMDFe = Nothing
            dgMDFe.DataSource = dtRelacaoMDFe
            ' Uses the date range together with whichever filter was filled in.
            dtRelacaoMDFe = _ObterRelacaoMDFeBo.ObterRelacaoMDFe(dtInicio.Value, dtFim.Value, vNumero, vChave)
            dgMDFe.DataSource = dtRelacaoMDFe
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
            VerificaDadosDataGrid()
            _ObterRelacaoMDFeBo = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the person search and copies the chosen person into the owner field as "code  name".
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            ' Asks the search dialog to hide blocked clients.
            oFormPessoa.bloquarVisaoClientesBloqueados = 1
            ' Closed before ShowDialog, because the modal dialog blocks this method until it is
            ' dismissed.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' A code above zero means a person was picked. Val returns 0 for blank or non-numeric
            ' values, so cancelling does nothing.
            If Val(oFormPessoa.CClifor) > 0 Then
                txtCprop.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oFormPessoa.CClifor.ToString, 5) & _
                                "  " & _
                                oFormPessoa.NClifor.ToString
                If dtproprietario Is Nothing OrElse dtproprietario.Rows.Count = 0 Then 'RESOLVE O PROBLEMA DE CARREGAR 2X
                    ' Parses the first five characters of the text just written back into the
                    ' numeric code, so the field must start with the code block.
                    RelacaoPessoa(CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCprop.Text.ToString.Trim, 5)))
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Clearing the starting-municipality box stops a municipality from the previous state from
    ''' staying paired with the new one.
    ''' </summary>
    Private Sub cboUFIni_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUFIni.SelectedIndexChanged
        txtxMunIni.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the vehicle search and loads the chosen vehicle only when no vehicle table is loaded
    ''' yet.
    ''' </summary>
    Public Sub ChamaFormPesquisaVeiculoPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormVeiculoCliente = New VIew.Cadastros.frmVeiculoCliente
            oFormVeiculoCliente.dtConfigGeral = dtConfigGeral
            oFormVeiculoCliente.usuario = usuario
            oFormVeiculoCliente.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormVeiculoCliente.ShowDialog()
            ' idCVeic is read from the frmVeiculoCliente type itself, not from the dialog
            ' instance, so it holds whatever value that class last stored.
            If Val(VIew.Cadastros.frmVeiculoCliente.idCVeic) > 0 Then
                If dtVeiculoPessoa Is Nothing OrElse dtVeiculoPessoa.Rows.Count = 0 Then
                    RelacionaVeiculosCliente(VIew.Cadastros.frmVeiculoCliente.idCVeic)
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same person search as the owner lookup, but writes "code  name" into the insurer
    ''' field and loads the insurer record.
    ''' </summary>
    Public Sub ChamaFormPesquisaSeguradora()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            oFormPessoa.bloquarVisaoClientesBloqueados = 1
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            If Val(oFormPessoa.CClifor) > 0 Then
                txtinfSeg_CNPJ.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oFormPessoa.CClifor.ToString, 5) & _
                                "  " & _
                                oFormPessoa.NClifor.ToString
                ' Queries only if no insurer table is loaded yet; the code is taken back from the
                ' field's first five characters.
                If dtSeguradoa Is Nothing OrElse dtSeguradoa.Rows.Count = 0 Then
                    RelacaoSeguradora(CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtinfSeg_CNPJ.Text.ToString.Trim, 5)))
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the owner lookup, writing to the driver field. The follow-up query runs only
    ''' while dtMotorista is empty.
    ''' </summary>
    Public Sub ChamaFormPesquisaMotorista()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            oFormPessoa.bloquarVisaoClientesBloqueados = 1
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            If Val(oFormPessoa.CClifor) > 0 Then
                txtCMoto.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oFormPessoa.CClifor.ToString, 5) & _
                                "  " & _
                                oFormPessoa.NClifor.ToString
                If dtMotorista Is Nothing OrElse dtMotorista.Rows.Count = 0 Then
                    RelacaoMotorista(CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCMoto.Text.ToString.Trim, 5)))
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Loads a vehicle by id and/or plate and copies the first returned row into the vehicle
    ''' controls. It may also fill the owner RNTRC and load the owner.
    ''' </summary>
    Public Sub RelacionaVeiculosCliente(Optional ByVal idVeiculo As Integer = 0, Optional ByVal placa As String = "")
        Try
            Dim _ObterVeiculosClienteBo As New ObterVeiculosClienteBo
            _Pessoa = New Pessoa
            _Local = New CLI_LOCAL
            _Veiculo = New CLI_VEIC
            _Veiculo.CVeic = idVeiculo
            _Veiculo.Placa = placa.Trim

            ' The business object filters by these three entities. Only the vehicle entity carries
            ' criteria, so the id and plate decide the result.
            _ObterVeiculosClienteBo._Pessoa = _Pessoa
            _ObterVeiculosClienteBo._Cli_Local = _Local
            _ObterVeiculosClienteBo._Cli_Veic = _Veiculo
            dtVeiculoPessoa = _ObterVeiculosClienteBo.ObterVeiculosCliente

            If dtVeiculoPessoa.Rows.Count > 0 Then
                ' Columns map to controls by position, not by name: Marca goes to the RENAVAM box,
                ' Modelo to the internal code box, and Chassis holds the ownership text.
                txtplaca.Text = dtVeiculoPessoa.Rows(0)("Placa").ToString.Trim
                txtRENAVAM.Text = dtVeiculoPessoa.Rows(0)("Marca").ToString.Trim
                txtcInt.Text = dtVeiculoPessoa.Rows(0)("Modelo").ToString.Trim
                cboUFPlaca.Text = dtVeiculoPessoa.Rows(0)("UF").ToString.Trim
                If dtVeiculoPessoa.Rows(0)("Chassis").ToString.Trim = "P - Prórprio" Then
                    cboPropriedade.SelectedIndex = 1
                ElseIf dtVeiculoPessoa.Rows(0)("Chassis").ToString.Trim = "T - Terceiro" Then
                    cboPropriedade.SelectedIndex = 1
                Else
                    cboPropriedade.SelectedIndex = 0
                End If

            End If
            ' The first two characters of the Cor column select the rodado type. "01" selects
            ' index 1, and so on up to "06"; blank selects 0. Any other code leaves the current
            ' selection unchanged.
            Select Case Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(dtVeiculoPessoa.Rows(0)("Cor").ToString.Trim, 2)
                Case "" : cbotpRodado.SelectedIndex = 0
                Case "01" : cbotpRodado.SelectedIndex = 1
                Case "02" : cbotpRodado.SelectedIndex = 2
                Case "03" : cbotpRodado.SelectedIndex = 3
                Case "04" : cbotpRodado.SelectedIndex = 4
                Case "05" : cbotpRodado.SelectedIndex = 5
                Case "06" : cbotpRodado.SelectedIndex = 6
            End Select
            ' Obs carries the body type. "00" maps to index 1, shifted one place from the rodado
            ' mapping because index 0 is kept for blank. Unmatched codes leave the selection as it
            ' is.
            Select Case Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(dtVeiculoPessoa.Rows(0)("Obs").ToString.Trim, 2)
                Case "" : cboTpCarroceria.SelectedIndex = 0
                Case "00" : cboTpCarroceria.SelectedIndex = 1
                Case "01" : cboTpCarroceria.SelectedIndex = 2
                Case "02" : cboTpCarroceria.SelectedIndex = 3
                Case "03" : cboTpCarroceria.SelectedIndex = 4
                Case "04" : cboTpCarroceria.SelectedIndex = 5
                Case "05" : cboTpCarroceria.SelectedIndex = 6
            End Select

            ' Runs only for emitter type index 0, and only fills the owner RNTRC when it is blank.
            ' The form's own RNTRC takes priority over the vehicle's Serie column.
            If cbotpEmit.SelectedIndex = 0 Then
                If txtRNTRC_Prop.Text.Trim = "" Then 'VAI COLOCAR A RNTRC COMO PROPREITARIO
                    If txtRNTRC.Text.Trim <> "" Then
                        txtRNTRC_Prop.Text = txtRNTRC.Text.Trim
                    Else
                        txtRNTRC_Prop.Text = dtVeiculoPessoa.Rows(0)("Serie").ToString.Trim
                    End If
                End If
            End If

            ' When no owner is loaded yet, the vehicle's CCliFor code pulls in the owner through
            ' RelacaoPessoa, which also fills the owner field.
            If dtproprietario.Rows.Count = 0 Then
                Dim vReadonly As Integer = 0
                'BUSCA O PROPRIETARIO DO VEICULO SE NAO HOUVER PROPRIETARIO SELECIONADO O VEICULO ESCOLHIDO
                If Val(dtVeiculoPessoa.Rows(0)("CCliFor")) > 0 Then
                    RelacaoPessoa(CInt(Val(dtVeiculoPessoa.Rows(0)("CCliFor"))))
                End If
            End If


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Finds one person by CNPJ/CPF or by code, then fills the owner field. It also fills the owner
    ''' RNTRC and plate when the person's Obs text mentions them.
    ''' </summary>
    Public Sub RelacaoPessoa(Optional ByVal CClifor As Integer = 0, Optional ByVal cnpjcpf As String = "")
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor


            ' A document number takes precedence over the code. A 14-character value is treated as
            ' a CNPJ; any other length as a CPF (11 digits). With both blank, no filter is set.
            If cnpjcpf.ToString.Trim <> "" Then
                If cnpjcpf.ToString.Trim.Length = 14 Then
                    _Cliente.Cgc = cnpjcpf.ToString.Trim
                Else
                    _Cliente.Cpf = cnpjcpf.ToString.Trim
                End If
            Else
                If Val(CClifor) > 0 Then
                    _Pessoa.IdClifor = CClifor
                End If
            End If


            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            ' The result is kept in dtproprietario, which the search methods then check before
            ' loading an owner again.
            dtproprietario = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            ' A Nothing result is turned into ObterRelacaoClientesExceptions so that it reaches
            ' the support-oriented message below rather than a generic one.
            If dtproprietario Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            ElseIf dtproprietario.Rows.Count > 0 Then
                txtCprop.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtproprietario.Rows(0)("CClifor").ToString, 5) & _
                                  "  " & _
                                  dtproprietario.Rows(0)("NClifor").ToString
                ' Matching is upper-cased, so "rntrc" or "antt" in any case triggers extraction.
                If dtproprietario.Rows(0)("Obs").ToString.ToUpper.Contains("RNTRC") OrElse _
                   dtproprietario.Rows(0)("Obs").ToString.ToUpper.Contains("ANTT") Then
                    Dim vNumero As String
                    ' Takes the text around the RNTRC keyword and drops the keyword. It keeps 9
                    ' characters, pulls the digits from those, and keeps at most 8 digits for the
                    ' RNTRC.
                    vNumero = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarParteDeUmaString(dtproprietario.Rows(0)("Obs").ToString, "RNTRC").Replace("RNTRC", "").Trim
                    vNumero = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(vNumero, 9))
                    txtRNTRC_Prop.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(vNumero, 8)
                End If
                If dtproprietario.Rows(0)("Obs").ToString.ToUpper.Contains("PLACA") Then
                    Dim vNumero As String
                    ' Takes the text after PLACA and keeps at most 7 characters for the plate.
                    vNumero = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarParteDeUmaString(dtproprietario.Rows(0)("Obs").ToString, "PLACA").Replace("PLACA", "").Trim
                    vNumero = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(vNumero, 8)
                    txtplaca.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(vNumero, 7)

                End If
            End If
        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", _
                    "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & _
                        "Informe o problema ao Suporte.")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Like RelacaoPessoa, but the lookup is by code only and the result goes to dtSeguradoa and
    ''' the insurer field.
    ''' </summary>
    Public Sub RelacaoSeguradora(Optional ByVal CClifor As Integer = 0)
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor



            ' With a code of 0, no IdClifor filter is set, and the business object runs with empty
            ' filter entities.
            If Val(CClifor) > 0 Then
                _Pessoa.IdClifor = CClifor
            End If


            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtSeguradoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            If dtSeguradoa Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            ElseIf dtSeguradoa.Rows.Count > 0 Then
                txtinfSeg_CNPJ.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtSeguradoa.Rows(0)("CClifor").ToString, 5) & _
                                  "  " & _
                                  dtSeguradoa.Rows(0)("NClifor").ToString

            End If
        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", _
                    "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & _
                        "Informe o problema ao Suporte.")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub


    ''' <summary>
    ''' The menu bar and the label repeat the PictureBox drag logic on the same shared fields, so
    ''' the window can be dragged from any of the three.
    ''' </summary>
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        Me.drag = True
        Me.mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        Me.mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        Me.drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If Me.drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Ends a label-started drag.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        Me.drag = False
    End Sub
    ''' <summary>
    ''' Moves the form while a drag is active.
    ''' </summary>
    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If Me.drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Starts a drag from the label.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        Me.drag = True
        Me.mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        Me.mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

End Class
