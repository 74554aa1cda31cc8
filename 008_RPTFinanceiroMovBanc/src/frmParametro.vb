' Gathers the filters for a bank-movement report, fetches the matching CX_BANCO rows through
' ObterRelacaoCX_BancoBo, copies them into typed tables of a DataSet and opens frmPrinter with
' that DataSet. The print button runs three steps in a fixed order. Relaciona turns combo indices
' and text boxes into query arguments and stores the result in dtRelacaoMovBanco. PreparaImpressao
' reads that table and builds ds from a company row, a parameter row and one data row per
' movement. ProcessarRelatorio hands ds to the printer form. The Favorecido, Origem and Banco
' boxes resolve a typed code or open a lookup dialog on Enter, and write text whose first five
' characters the other methods parse back as the code.
Imports Solar.Core.TryParse
Imports Solar.Extencao
Imports Solar.Extencao.ExtencaoSolar
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports VIew.Cadastros
Imports Key.Entidades
Imports System.ComponentModel
Public Class frmParametro
    ''' <summary>
    ''' Shared, so this one table is common to every instance of the form.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    ' ####################################################################################
    '                          VARIAVEIS  DE USO GERAIS  
    ' ####################################################################################
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Passed unchanged to the frmPrinter constructor in ProcessarRelatorio.
    ''' </summary>
    Public _pathApp As String
    Public LinhaConexao As String

    ' ####################################################################################
    '                         VARIAVEIS ENVIADAS POR PARAMETRO
    ' ####################################################################################
    Public usuario As Loguin.Entidades.Key_Usuario
    ''' <summary>
    ''' Supplies the company header row in PreparaImpressao and the text of the version label, and
    ''' is passed on to both lookup dialogs and to frmPrinter.
    ''' </summary>
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    '

    Public executavelUninfe As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public parametrosPelaTela As Boolean


    ''' <summary>
    ''' Drag state shared by the three MouseDown/MouseMove/MouseUp sets below, so the PictureBox,
    ''' the label and the menu bar can each move the form. mousex and mousey hold the cursor's
    ''' offset from the form's top-left corner, taken at MouseDown.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    ' #################################################################################
    '                             VARIAVEIS  LOCAIS 
    ' #################################################################################
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Both lookup dialogs are created anew on every call to their Chama… method, so nothing
    ''' selected earlier carries over.
    ''' </summary>
    Private oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    Private oFormBancos As VIew.Cadastros.frmConsultaBancos
    Private Filtro As String = String.Empty
    ''' <summary>
    ''' Holds the last code parsed from whichever of the Favorecido, Origem or Banco boxes handled
    ''' Enter most recently; the three handlers share it.
    ''' </summary>
    Private CClifor As Integer = 0
    ''' <summary>
    ''' Replaced in PreparaImpressao and then passed to frmPrinter by ProcessarRelatorio.
    ''' </summary>
    Dim ds As New DataSet
    'Variaveis para preencher o DATASET
    '-----------------------------------------------
    Private dtEmpresa As New dsMovimentos_1.dtEmpresaDataTable
    Private dtParametros As New dsMovimentos_1.dtParametrosDataTable
    Private dtDados As New dsMovimentos_1.dtDados1DataTable
    '

    Private dv As New DataView



    '
    Dim dtSacado As New DataTable
    Dim dtBancos As New DataTable
    ''' <summary>
    ''' Result of the last successful Relaciona query; PreparaImpressao reads it.
    ''' </summary>
    Dim dtRelacaoMovBanco As New DataTable
    Private _Pessoa As Pessoa
    Private _Cliente As Cliente
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor
    Private _ObterRelacaoBancos As ObterRelacaobancosBo
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Private _ObterRelacaoCX_BancoBo As ObterRelacaoCX_BancoBo

    ''' <summary>
    ''' Releasing the button ends the drag, so later moves without a button press leave the form
    ''' where it is.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Keeps the stored offset constant. With mousex = 30, a cursor at X 200 puts Left at 170.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the offset instead of the raw position, so the form does not jump under the cursor.
    ''' For example, Left 100 with the cursor at 130 gives mousex = 30.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True

        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag handling as the PictureBox handlers, on the title label.
    ''' </summary>
    Private Sub lblRotulo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseUp
        drag = False
    End Sub

    Private Sub lblRotulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub lblRotulo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseDown
        drag = True

        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag handling again, on SolarBarraMenu.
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

    ''' <summary>
    ''' Turns the filter controls into the arguments of ObterRelacaoCX_Banco and stores the rows it
    ''' returns. Any combo index with no branch keeps the default set in the declarations: Filtro
    ''' "DMov", and an empty order, type or situation, which are passed as empty strings.
    ''' </summary>
    Public Sub Relaciona()
        Dim Filtro As String = "DMov"
        Dim OrdemCampo As String = String.Empty
        Dim TipoMovimento As String = String.Empty
        Dim Compensado As String = String.Empty
        Dim bModeloCH As Boolean = False
        '
        Dim fav As Integer = 0
        Dim ORig As Integer = 0
        Dim banc As Integer = 0

        Dim obs As String = String.Empty
        Dim Valor As Double = 0

        Dim Doc As String = String.Empty
        Dim Origem As String = String.Empty


        'Seleciona filtro de pesquisa
        '------------------------------------------


        If cboFiltrar.SelectedIndex = 0 Then
            Filtro = "DMov"
        ElseIf cboFiltrar.SelectedIndex = 1 Then
            Filtro = "DEmis"
        ElseIf cboFiltrar.SelectedIndex = 2 Then
            Filtro = "DVenc"
        ElseIf cboFiltrar.SelectedIndex = 3 Then
            Filtro = "DComp"
        End If

        '############################################

        'Faz a Ordenação
        '
        'Movimento', 'Vencimento', 'Emissão', 'ID
        If cboOrdenar.SelectedIndex = 0 Then
            OrdemCampo = "CX_BANCO.DMov"
        ElseIf cboOrdenar.SelectedIndex = 1 Then
            OrdemCampo = "CX_BANCO.DVenc"
        ElseIf cboOrdenar.SelectedIndex = 2 Then
            OrdemCampo = "CX_BANCO.DEmis"
        ElseIf cboOrdenar.SelectedIndex = 3 Then
            OrdemCampo = "CX_BANCO.Valor"
        ElseIf cboOrdenar.SelectedIndex = 4 Then
            OrdemCampo = "CX_BANCO.Doc"
        ElseIf cboOrdenar.SelectedIndex = 5 Then
            OrdemCampo = "CX_BANCO.NDestino"
        ElseIf cboOrdenar.SelectedIndex = 6 Then
            OrdemCampo = "CX_BANCO.Natu"
        ElseIf cboOrdenar.SelectedIndex = 7 Then
            OrdemCampo = "CX_BANCO.DComp"
        ElseIf cboOrdenar.SelectedIndex = 8 Then
            OrdemCampo = "CX_BANCO.ID"
        End If
        '############################################

        'Faz Tipo
        '
        'Todos', 'Pagamento', 'Recebimentos
        If cboTipo.SelectedIndex = 1 Then
            TipoMovimento = "D"
        ElseIf cboTipo.SelectedIndex = 2 Then
            TipoMovimento = "C"
        End If
        '############################################

        'Verfica se estão compensado ou não
        'Todos', 'Compensados', 'Não Comensados
        If cboSituacao.SelectedIndex = 1 Then
            Compensado = " Is Not Null"
        ElseIf cboSituacao.SelectedIndex = 2 Then
            Compensado = " Is Null"
        End If
        '############################################

        'Verfica se é cheque ou não
        If cboModelo.SelectedIndex > 0 Then
            bModeloCH = True
        End If
        '############################################

        'Verifica se o favorecido foi preenchido com o código
        If Val(txtFavorecido.Text.Trim) > 0 Then
            fav = ExtencaoSolar.Left(txtFavorecido.Text, 5)
        End If
        '############################################

        'Verifica se as Origem do Recurso foi preenchido com o código
        If Val(txtOrigemRecurso.Text.Trim) > 0 Then
            ORig = ExtencaoSolar.Left(txtOrigemRecurso.Text, 5)
        End If
        '############################################

        'Verifica se o BCO foi preenchido com o código
        If Val(txtBanco.Text.Trim) > 0 Then
            banc = ExtencaoSolar.Left(txtBanco.Text, 5)
        End If
        '############################################

        'Verifica se foi digitado parte da observação
        If txtObs.Text.Trim <> "" Then
            obs = txtObs.Text.Trim
        End If
        '############################################

        'Verifica se foi preenchido com valor numerico
        If isNumero(txtValor.Text.Trim) > 0 Then
            Valor = isNumero(txtValor.Text.Trim)
        End If
        '############################################

        'Verifica se foi preenchido número
        If txtDoc.Text.Trim <> "" Then
            Doc = txtDoc.Text.Trim
        End If
        '#######################################


        'Verificando se foi foi digitado o número do movimento bancário
        If txtOrigem.Text.Trim <> "" Then
            Origem = txtOrigem.Text.Trim
        End If
        '#######################################

        'Faz Relacionamentos
        _ObterRelacaoCX_BancoBo = New ObterRelacaoCX_BancoBo
        Try

            ' The short-date round trip drops the time part of both pickers, so the range runs
            ' from midnight to midnight. The literal 0, "" and False arguments are fixed
            ' positional values of this call. If the call throws, dtRelacaoMovBanco keeps whatever
            ' the previous search left in it.
            dtRelacaoMovBanco = _ObterRelacaoCX_BancoBo.ObterRelacaoCX_Banco(Origem, banc, Doc, CDate(FormatDateTime(dtIni.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtFin.Value, DateFormat.ShortDate)), Filtro, 0, "", TipoMovimento, Valor, ORig, "", fav, "", obs, 0, False, "", 0, 0, "", "", "", bModeloCH, Compensado, OrdemCampo)


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            ' Clears the business-object reference and forces a collection whether or not the
            ' query succeeded.
            _ObterRelacaoCX_BancoBo = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Builds ds for frmPrinter from dtRelacaoMovBanco, so Relaciona must have run first. Errors,
    ''' including the empty-result case, are shown in a message box and are not rethrown.
    ''' </summary>
    Public Sub PreparaImpressao()
        Dim dr As DataRow
        Dim AgrupaPor As String

        Try

            'Limpa as Tablas do DataSet'

            Try
                ' Any exception while clearing is ignored; ds is replaced a line later anyway.
                ds.Tables.Clear()
            Catch ex As Exception

            End Try

            '

            'Cria uma nova instanecia do DataSet'
            ds = New DataSet
            ' Fresh typed tables on every run, so rows from an earlier print never build up.
            dtEmpresa = New dsMovimentos_1.dtEmpresaDataTable
            dtParametros = New dsMovimentos_1.dtParametrosDataTable
            dtDados = New dsMovimentos_1.dtDados1DataTable
            'Cria uma linha para inserir dados no DataTable Empresa
            dr = dtEmpresa.NewRow
            ' Exactly one company row is written, and each field is trimmed. The CEP and CNPJ go
            ' through FormataCEP and FormataCNPJ before they are stored.
            dr("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            dr("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            dr("End") = DadosEmpresaLogada.End.ToString.Trim
            dr("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            dr("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            dr("UF") = DadosEmpresaLogada.UF.ToString.Trim
            dr("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            dr("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            dr("Email") = DadosEmpresaLogada.email.ToString.Trim
            dr("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            dr("IE") = DadosEmpresaLogada.IE.ToString.Trim
            'Acrescenta o DataRow no DataTable'
            dtEmpresa.Rows.Add(dr)
            ' Autualizar o DataTable'
            dtEmpresa.AcceptChanges()
            'Faz o Agrupamento
            '
            'Listagem', 'Vencimento', 'Compensação', 'Favorecido', 'Origem', 'Tipo'
            AgrupaPor = ""
            ' Index 0 ("Listagem") or no selection leaves AgrupaPor empty.
            If cboAgrupar.SelectedIndex = 1 Then
                AgrupaPor = "DVenc"
            ElseIf cboAgrupar.SelectedIndex = 2 Then
                AgrupaPor = "DComn"
            ElseIf cboAgrupar.SelectedIndex = 3 Then 'FAVORECIDO
                AgrupaPor = "NDestino"
            ElseIf cboAgrupar.SelectedIndex = 4 Then
                AgrupaPor = "NOrigem"
            ElseIf cboAgrupar.SelectedIndex = 5 Then
                AgrupaPor = "Natu"
            End If
            '############################################

            '' =======================================================
            '' Preaparando o DataView para Enviar'
            ''
            dr = dtParametros.NewRow
            ' The dates are stored as short-date text, not as Date values.
            dr("dtIni") = FormatDateTime(dtIni.Value, DateFormat.ShortDate)
            dr("dtFim") = FormatDateTime(dtFin.Value, DateFormat.ShortDate)

            Dim modelo As Integer = 0

            ' With only one Case, which also assigns 0, modelo ends as 0 whatever AgrupaPor holds.
            Select Case AgrupaPor.Trim
                Case "DVenc"
                    modelo = 0
            End Select

            dr("modelo") = modelo

            dtParametros.Rows.Add(dr)
            dtParametros.AcceptChanges()


            'iniciando o processamento dos dados, exibindo a tela de aguarde... 
            Wait.BLL.Wait.Show("Aguarde..." & Chr(13) & Chr(10) & "Preparando dados para Impressão.")

            'Verifica se a consulta trouxe alguma informação

            If dtRelacaoMovBanco.Rows.Count <= 0 Then
                dr = Nothing
                Throw New System.Exception("Não existem dados para Exibição.")
            End If

            For Each Item As DataRow In dtRelacaoMovBanco.Rows
                dr = dtDados.NewRow()
                ' In the query result the key column is named "CX_BANCO.ID" and not "ID", and it
                ' is converted to Integer before it is stored.
                Dim id As Integer = CType(Item("CX_BANCO.ID"), Integer)
                dr("ID") = id
                dr("Origem") = Item("Origem").ToString
                dr("CBco") = Item("CBco").ToString
                dr("NBco") = Item("NBco").ToString
                dr("DOC") = Item("DOC").ToString
                dr("Agencia") = Item("Agencia").ToString
                dr("DMov") = Item("DMov").ToString
                dr("DEmis") = Item("DEmis").ToString
                dr("DVenc") = Item("DVenc").ToString
                ' A DBNull DComp gives "" from ToString, so it is written back as DBNull and the
                ' row stays uncompensated rather than holding an empty string.
                If String.IsNullOrEmpty(Item("DComp").ToString) Then
                    dr("DComp") = DBNull.Value
                Else
                    dr("DComp") = Item("DComp").ToString
                End If
                dr("Natu") = Item("Natu").ToString

                ' Valor, Credito and Debito are copied as text, and the typed column converts
                ' them.
                dr("Valor") = Item("Valor").ToString
                dr("Credito") = Item("Credito").ToString
                dr("Debito") = Item("Debito").ToString


                dr("COrigem") = Item("COrigem").ToString
                dr("NOrigem") = Item("NOrigem").ToString
                ' When there is no destination code, both CDestino and NDestino become null
                ' together, so a name is never left without its code.
                If Not String.IsNullOrEmpty(Item("CDestino").ToString) Then
                    dr("CDestino") = Item("CDestino").ToString
                    dr("NDestino") = Item("NDestino").ToString
                Else
                    dr("CDestino") = DBNull.Value
                    dr("NDestino") = DBNull.Value
                End If

                dr("OBS") = Item("OBS").ToString

                dtDados.Rows.Add(dr)
                dtDados.AcceptChanges()
            Next
            dr = Nothing
            ' ds is rebuilt here with exactly the three tables the report uses, in the order
            ' parameters, company, data.
            ds = Nothing
            ds = New DataSet
            '' ======================================================================'
            ''
            Wait.BLL.Wait.Close()
            dr = Nothing
            ds.Tables.Add(dtParametros)
            ds.Tables.Add(dtEmpresa)
            ds.Tables.Add(dtDados)
            '
            ds.AcceptChanges()

        Catch ex As Exception
            ' Close is also called in Finally, so the wait screen is closed on every path.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Opens frmPrinter with the DataSet built by PreparaImpressao and the grouping index, then
    ''' minimizes this form.
    ''' </summary>
    Public Sub ProcessarRelatorio()
        Try

            Dim i As Integer = 0

            'Seleciona o agrupamento
            '------------------------------------------


            If cboAgrupar.SelectedIndex = 0 Then
                i = 0
            ElseIf cboAgrupar.SelectedIndex = 1 Then
                i = 1
            ElseIf cboAgrupar.SelectedIndex = 2 Then
                i = 2
            ElseIf cboAgrupar.SelectedIndex = 3 Then
                i = 3
            ElseIf cboAgrupar.SelectedIndex = 4 Then
                i = 4
            ElseIf cboAgrupar.SelectedIndex = 5 Then
                i = 5

            End If
            Dim newframe As New frmPrinter
            newframe.executavelUninfe = Me.executavelUninfe
            ' The variable now points to the instance built by the parameterized constructor,
            ' which receives the connection string, the user, the company, the titles,
            ' dtConfigGeral and ds.
            newframe = New frmPrinter(_pathApp,
                                usuario,
                                DadosEmpresaLogada,
                                Me.LinhaConexao,
                                "Relatório de Movimento ",
                                "(Bancário). ",
                                "Relatório de Movimento (Bancário)",
                                IIf(optVerS.Checked, True, False),
                                "Movimento Bancário : " & FormatDateTime(dtIni.Value, DateFormat.ShortDate) & "-" & FormatDateTime(dtFin.Value, DateFormat.ShortDate),
                                Nothing,
                                Me.dtConfigGeral,
                                ds,
                                CByte(i))

            ' frmPrinter is shown without a modal wait. This form then stays in the taskbar,
            ' minimized, so it can be restored for another report.
            Me.ShowInTaskbar = True
            newframe.Show()
            Me.WindowState = FormWindowState.Minimized
            '

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado", ex.Message)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Raises Opacity in 0.5 steps: 0, 0.5, 1.0. The next value, 1.5, exceeds 1.1 and ends the
    ''' loop, so the fade takes three refreshes about 2 ms apart.
    ''' </summary>
    Sub fade_in()
        Dim i As Double = 0.0
        Do
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i = i + 0.5
        Loop Until i > 1.1
    End Sub

    ''' <summary>
    ''' Opens the person lookup as a modal dialog, then loads the chosen code through DadosDoSacaco.
    ''' tipo 1 fills txtFavorecido and any other value fills txtOrigemRecurso.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa(Optional ByVal tipo As Byte = 1)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            oFormPessoa.bloquarVisaoClientesBloqueados = 0
            ' The wait screen closes before ShowDialog so it does not sit over the dialog. Finally
            ' closes it again if an exception came first.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' If the dialog leaves CClifor at 0 or less, DadosDoSacaco runs its query without
            ' setting IdClifor.
            DadosDoSacaco(oFormPessoa.CClifor, tipo)
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the bank lookup and writes "code  name" into txtBanco only when the dialog returns a
    ''' positive _CBCO; otherwise the box is left as it was.
    ''' </summary>
    Public Sub ChamaFormPesquisaBanco()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormBancos = New frmConsultaBancos
            oFormBancos.dtConfigGeral = dtConfigGeral
            oFormBancos.usuario = usuario
            oFormBancos.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormBancos.ShowDialog()
            If Val(oFormBancos._CBCO) > 0 Then txtBanco.Text = ZeroFill(oFormBancos._CBCO.ToString, 5) & "  " & oFormBancos._NBCO.ToString
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one person by code and writes "code-name" into a text box: op 1 writes
    ''' txtFavorecido and any other op writes txtOrigemRecurso. Only the first row returned is used.
    ''' The five-character padded code is what the KeyDown handlers and Relaciona read back.
    ''' </summary>
    Public Sub DadosDoSacaco(ByVal CClifor As Integer, Optional ByVal op As Byte = 0)
        Try
            Try
                _ObterRelacaoPessoas = New ObterRelacaoClientesBo
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor

                ' A code of 0 or less leaves IdClifor unset on the new Pessoa.
                If Val(CClifor) > 0 Then
                    _Pessoa.IdClifor = CClifor
                End If
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor
                dtSacado = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                ' No rows raises an exception carrying the support message. The outer Catch shows
                ' it if the inner Catch's type does not match it.
                If dtSacado.Rows.Count = 0 Then
                    Throw New ObterRelacaoClientesExceptions("Não conseguimos obter do Cliente." & vbCrLf & "Contacte o Suporte e informe o problema.")
                Else
                    If op = 1 Then
                        txtFavorecido.Text = ZeroFill(dtSacado.Rows(0)("CCLifor").ToString, 5) & "-" & dtSacado.Rows(0)("NClifor").ToString
                    Else
                        txtOrigemRecurso.Text = ZeroFill(dtSacado.Rows(0)("CCLifor").ToString, 5) & "-" & dtSacado.Rows(0)("NClifor").ToString
                    End If
                End If
            Catch ex As ObterRelacaoContasAReceberExceptions

                frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao carregar Sacado / Pagador", ex.Message)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            ' Each entity object and the business object are cleared on every path, then a
            ' collection is forced.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one bank by code and writes "code-name" into txtBanco from the first row returned.
    ''' No rows raises the support message, which is shown by whichever Catch matches it.
    ''' </summary>
    Public Sub DadosBanco(ByVal CBanco As Integer)
        Try
            Try
                Me._ObterRelacaoBancos = New ObterRelacaobancosBo
                ' Only the bank code is used as a filter; the other arguments are fixed empty
                ' values.
                dtBancos = _ObterRelacaoBancos.ObterRelacaobancos(CBanco, "", "", "", "", Nothing, 0, Nothing)
                If dtBancos.Rows.Count = 0 Then
                    Throw New ObterRelacaoClientesExceptions("Não conseguimos obter do Banco." & vbCrLf & "Contacte o Suporte e informe o problema.")
                Else
                    txtBanco.Text = ZeroFill(dtBancos.Rows(0)("CBco").ToString, 5) & "-" & dtBancos.Rows(0)("NBCo").ToString
                End If
            Catch ex As ObterRelacaoContasAReceberExceptions

                frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao carregar Banco", ex.Message)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Me._ObterRelacaoBancos = Nothing
            GC.Collect()
        End Try
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim frmPrinter As New frmPrinter
    End Sub

    ''' <summary>
    ''' Disposes the form directly, which closes it without going through Close.
    ''' </summary>
    Private Sub btnDesistir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesistir.Click
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself on the first tick, so dtIni gets focus once, after Load
    ''' has finished and the form is visible.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False

        dtIni.Focus()

    End Sub

    Private Sub frmParametro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Turns off the WinForms check for control access from other threads, before the worker
        ' below starts.
        CheckForIllegalCrossThreadCalls = False

        BackgroundWorker1.RunWorkerAsync()

        ' Appends to the label's designer text instead of replacing it.
        Me.lblUsuario.Text += usuario.NUsuario.ToString

        ' If reading the company fields fails, the catch still shows the assembly version without
        ' the company part.
        Try
            Dim Min As Version = My.Application.Info.Version


            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & _
                                      " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

            Min = Nothing
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try


        ' Runs before the default values below are set, so the form fades in while it is still
        ' being filled.
        fade_in()

        ' dv views dtConfigGeral. The default period is the current month, from its first to its
        ' last day, with the time removed by the short-date round trip.
        dv = New DataView(dtConfigGeral)

        'Inicio'
        dtIni.Value = CDate(FormatDateTime(CDate(ExtencaoSolar.PrimeiroDiaMes(Date.Now)), DateFormat.ShortDate))
        'Fim'
        dtFin.Value = CDate(FormatDateTime(ExtencaoSolar.UltimoDiaMes(Date.Now), DateFormat.ShortDate))

        'FILTRAR POR
        cboFiltrar.SelectedIndex = 0
        'Ordenar por
        cboOrdenar.SelectedIndex = 1
        'Separar por
        cboAgrupar.SelectedIndex = 0

        'Opções Tipo
        cboTipo.SelectedIndex = 0

        'Opções Situação
        cboSituacao.SelectedIndex = 0

        'Opções Modelo
        cboModelo.SelectedIndex = 0

        ' The defaults above filter by DMov, order by CX_BANCO.DVenc (index 1), and apply no
        ' grouping, type, situation or model. Enabling the timer last gives dtIni focus through
        ' tm1_Tick.
        tm1.Enabled = True

    End Sub

    ''' <summary>
    ''' On Enter, focus moves to dtFin and dtFin becomes the last day of dtIni's month. For example,
    ''' a dtIni in the middle of March sets dtFin to 31 March.
    ''' </summary>
    Private Sub dtIni_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtIni.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Movendo o Foco'
            Me.dtFin.Focus()
            'Definindo o intervalo de dias'
            dtFin.Value = CDate(FormatDateTime(UltimoDiaMes(dtIni.Value), DateFormat.ShortDate))
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the filter combo, continuing the keyboard path that starts at dtIni.
    ''' </summary>
    Private Sub dtFin_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtFin.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Movendo o Foco'
            Me.cboFiltrar.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The order cannot change: PreparaImpressao reads the table Relaciona filled, and
    ''' ProcessarRelatorio sends the DataSet PreparaImpressao built.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        Me.Relaciona()

        Me.PreparaImpressao()

        Me.ProcessarRelatorio()
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub txtFavorecido_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFavorecido.TextChanged
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub txtOrigemRecurso_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOrigemRecurso.TextChanged
    End Sub

    ''' <summary>
    ''' On Enter, a positive code in the first five characters (for example "00012-ANA" gives 12)
    ''' loads that person directly. Any other non-empty text opens the person lookup, and the box is
    ''' then checked again for a usable code. If none is found, the user is asked to select a
    ''' person. Focus goes to the print button either way.
    ''' </summary>
    Private Sub txtFavorecido_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFavorecido.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Tratar a entrada'
            'Se a caixa de texto estiver com texto'
            If txtFavorecido.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtFavorecido.Text.Trim, 5)) > 0 Then
                        ' The code is kept in CClifor, which the Origem and Banco handlers also
                        ' overwrite.
                        CClifor = Val(ExtencaoSolar.Left(txtFavorecido.Text.Trim, 5))
                        DadosDoSacaco(CClifor, 1)
                    Else
                        Me.ChamaFormPesquisaPessoa(1)
                        CClifor = Val(ExtencaoSolar.Left(txtFavorecido.Text.Trim, 5))
                        'Verificando se o cliente foi selecionado, cancelado ou está com código incorreto

                        If Val(ExtencaoSolar.Left(txtFavorecido.Text.Trim, 5)) > 0 Then
                            Me.DadosDoSacaco(CClifor, 1)
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
                    frmModalGlobal.ShowDialog()

                End Try
                'Se caixa de texto não tiver preenchida
            Else
                ' An empty box goes straight to the lookup, with no Try, so errors here are
                ' handled only inside ChamaFormPesquisaPessoa and DadosDoSacaco.
                Me.ChamaFormPesquisaPessoa(1)
                'Verificando se o cliente foi selecionado, cancelado ou está com código incorreto
                CClifor = Val(ExtencaoSolar.Left(txtFavorecido.Text.Trim, 5))
                If Val(ExtencaoSolar.Left(txtFavorecido.Text.Trim, 5)) > 0 Then
                    Me.DadosDoSacaco(CClifor, 1)
                Else
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6)
                    frmModalGlobal.ShowDialog()
                End If
            End If
            Me.btnImprimir.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same Enter flow as txtFavorecido_KeyDown, but it passes 0 so the results go into
    ''' txtOrigemRecurso.
    ''' </summary>
    Private Sub txtOrigemRecurso_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOrigemRecurso.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Tratar a entrada'
            'Se a caixa de texto estiver com texto'
            If txtOrigemRecurso.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtOrigemRecurso.Text.Trim, 5)) > 0 Then
                        CClifor = Val(ExtencaoSolar.Left(txtOrigemRecurso.Text.Trim, 5))
                        DadosDoSacaco(CClifor, 0)
                    Else
                        Me.ChamaFormPesquisaPessoa(0)
                        CClifor = Val(ExtencaoSolar.Left(txtOrigemRecurso.Text.Trim, 5))
                        'Verificando se o cliente foi selecionado, cancelado ou está com código incorreto

                        If Val(ExtencaoSolar.Left(txtOrigemRecurso.Text.Trim, 5)) > 0 Then
                            Me.DadosDoSacaco(CClifor, 0)
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
                    frmModalGlobal.ShowDialog()
                End Try
                'Se caixa de texto não tiver preenchida
            Else
                ' An empty box opens the lookup with op 0 and then checks the five-character code
                ' that it wrote.
                Me.ChamaFormPesquisaPessoa(0)
                'Verificando se o cliente foi selecionado, cancelado ou está com código incorreto
                CClifor = Val(ExtencaoSolar.Left(txtOrigemRecurso.Text.Trim, 5))
                If Val(ExtencaoSolar.Left(txtOrigemRecurso.Text.Trim, 5)) > 0 Then
                    Me.DadosDoSacaco(CClifor, 0)
                Else
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6)
                    frmModalGlobal.ShowDialog()
                End If
            End If
            Me.btnImprimir.Focus()
        End If
    End Sub

    Private Sub btnImprimir_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
    End Sub

    ''' <summary>
    ''' Bank version of the same Enter flow. CClifor is reused to hold the bank code, and the lookup
    ''' is ChamaFormPesquisaBanco, which writes "code  name" with two spaces; the first five
    ''' characters still parse as the code.
    ''' </summary>
    Private Sub SolarTextBox_1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBanco.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Tratar a entrada'
            'Se a caixa de texto estiver com texto'
            If txtBanco.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtBanco.Text.Trim, 5)) > 0 Then
                        CClifor = Val(ExtencaoSolar.Left(txtBanco.Text.Trim, 5))
                        DadosBanco(CClifor)
                    Else
                        Me.ChamaFormPesquisaBanco()
                        CClifor = Val(ExtencaoSolar.Left(txtBanco.Text.Trim, 5))
                        'Verificando se o banco foi selecionado, cancelado ou está com código incorreto

                        If Val(ExtencaoSolar.Left(txtBanco.Text.Trim, 5)) > 0 Then
                            Me.DadosBanco(CClifor)
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes um Banco.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
                    frmModalGlobal.ShowDialog()
                End Try
                'Se caixa de texto não tiver preenchida
            Else
                '
                Me.ChamaFormPesquisaBanco()

                ' After the dialog closes, the box is read again: a cancelled lookup leaves the
                ' text empty or unchanged, so Val gives 0 and the message below is shown.
                CClifor = Val(ExtencaoSolar.Left(txtBanco.Text.Trim, 5))

                If Val(ExtencaoSolar.Left(txtBanco.Text.Trim, 5)) > 0 Then
                    Me.DadosBanco(CClifor)
                Else
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes um Banco.", 6)
                    frmModalGlobal.ShowDialog()
                End If
            End If
            Me.btnImprimir.Focus()
        End If
    End Sub


End Class
