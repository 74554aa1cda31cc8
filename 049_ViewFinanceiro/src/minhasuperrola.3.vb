' Lets the user drag the window by pressing on a picture box, a label or the menu bar, and
' provides helpers that register a new person, load person and cost-centre lists through BLL
' business objects, and open modal search forms whose choice is written back into text boxes. The
' drag handlers share the drag flag and the mousex and mousey offsets. The entity fields _Pessoa,
' _Cliente, _Fornecedor and _Funcionario are reused by several methods, and each method sets them
' to Nothing in its Finally block, so none keeps them after it returns. Errors are caught locally
' and shown in a MetroMessageBox instead of being passed to the caller.
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Cadastro.BLL
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Financeiro.BLL

Imports Extencoes_Solar.Solar.Extencao
Imports System.Windows.Forms
Imports RPT.Financeiro.Recebidas_1
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization
Imports RPT.Financeiro.Areceber_1
Imports System.IO.File
Imports RPT.Financeiro.Pagas_1
Imports RPT.Financeiro.apagar_1
Imports Solar.Core
Imports Transitions
Imports WIA
Imports VIew.Cadastros
Imports Loguin.Entidades
Imports Loguin.BLL
Imports RPT.Financeiro.Recibo
Imports Compras.BLL
Imports Solar
Imports System.String
Imports Wait.BLL
Imports System.Drawing.Imaging

Partial Public Class minhasuperrola
    Inherits System.Windows.Forms.Form

    Public WithEvents picCalc1 As System.Windows.Forms.PictureBox
    Public WithEvents picFluxo As System.Windows.Forms.PictureBox
    Public WithEvents picHP As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Releasing the button ends the drag, so later mouse moves no longer reposition the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' The form keeps the offset recorded on MouseDown. For example, a cursor at X 500 over a
        ' form with Left 300 gives mousex 200, and moving the cursor to 550 sets Left to 350.
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' Stores the cursor's offset from the form's top-left corner in screen coordinates, so the
        ' form does not jump to the cursor when the drag starts.
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic as the picture box, so the label also works as a grip for moving the form.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        ' Shares the drag flag and offsets with the other grips, using the same screen-relative
        ' offset calculation.
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The handler names refer to SolarPanel1, but they are wired to SolarBarraMenu through the
    ''' Handles clauses.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Builds a minimal person record from a single name and saves it through
    ''' AdicionarFornecedorBo. A successful insert is logged. Any failure, including a null name, is
    ''' shown as a message box rather than thrown to the caller.
    ''' </summary>
    Public Sub CadastrarPessoa(ByVal nomepessoa As String)
        Try
            _Pessoa = New Pessoa()
            _Fornecedor = New Fornecedor()
            _Cliente = New Cliente()
            _incluirFornecedor = New AdicionarFornecedorBo()

            ' Marks the record with Pessoa "F" and Tipo "CLI". The trimmed, upper-cased name fills
            ' both NCliFor and Fant, so " ana " is stored as "ANA" in both fields.
            _Pessoa.Pessoa = "F"
            _Pessoa.Tipo = "CLI"
            _Pessoa.NCliFor = nomepessoa.ToString.Trim.ToUpper
            _Pessoa.Fant = nomepessoa.ToString.Trim.ToUpper
            _Fornecedor.DCad = FormatDateTime(Date.Now, DateFormat.ShortDate)
            ' The country code is stored together with the country name BRASIL. The registration
            ' date is today's short date.
            _Pessoa.CPais = "1058"
            _Pessoa.NPais = "BRASIL"
            _Fornecedor.tTributo = 9

            _incluirFornecedor._Pessoa = _Pessoa
            _incluirFornecedor._Fornecedor = _Fornecedor
            _incluirFornecedor._Cliente = _Cliente

            ' AdicionarFornecedor reports failure by returning False. That result is turned into
            ' an exception, so the log below is written only after a successful insert.
            retorno = _incluirFornecedor.AdicionarFornecedor()

            If retorno = False Then
                Throw New AdicionarClienteExceptions("Não conseguimos INCLUIR O NOVO CADASTRO DE PESSOA !!!.")
            End If
            '|=> GRAVANDO O LOG <=|

            _log = New KeyLog()

            Dim arquivo As String
            Dim aSerGravado As String

            ' The log file name combines the user code, the user name and today's date passed
            ' through PreparaStringNFe, so each user writes one file per day.
            arquivo = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            ' The log line is pipe-separated: the action with the person's name, the application
            ' user, an empty field, the Windows user name and the full timestamp.
            msgLog = "Incluiu nova pessoa " & _Pessoa.NCliFor & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & "" &
                     Environment.UserName _
                     & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp + "\LOG\", msgLog, arquivo)
            _log = Nothing
            GC.Collect()

        Catch ex As Exception
            ' Reports every failure, including the insert failure thrown above, with the
            ' exception's own message.
            FrmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            FrmModalGlobal.ShowDialog()
        Finally
            ' _incluirFornecedor is not cleared here, unlike the entity objects.
            _Cliente = Nothing
            _Fornecedor = Nothing
            _Pessoa = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Loads the person list into dtPessoa. Each optional argument becomes a filter only when it is
    ''' given: an id above zero, or a name or trade name that is not blank. With no arguments, the
    ''' entities are passed with no filter fields set.
    ''' </summary>
    Public Sub DadosPessoa(Optional ByVal CClifor As Integer = 0, Optional ByVal NPessoa As String = "", Optional ByVal nFant As String = "")
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo()
            _Pessoa = New Pessoa()
            _Cliente = New Cliente()
            _Funcionario = New Funcionario()
            _Fornecedor = New Fornecedor()

            If CClifor > 0 Then _Pessoa.IdClifor = CClifor
            If NPessoa.Trim <> "" Then _Pessoa.NCliFor = NPessoa
            If nFant.Trim <> "" Then _Pessoa.Fant = nFant

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor


            ' dtPessoa keeps its previous value if this call throws.
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes()

        Catch ex As AlterarClienteExceptions
            FrmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            FrmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            ' For this exception type, ex.Message is not shown. A fixed message asking the user to
            ' contact support is shown instead.
            FrmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine &
                                           "Informe o problema ao Suporte.", 2)
            FrmModalGlobal.ShowDialog()
        Catch ex As Exception
            FrmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            FrmModalGlobal.ShowDialog()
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
    ''' The wait indicator is closed before ShowDialog so it does not sit over the modal search
    ''' form. The Finally block closes it again in case the form setup throws.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            oFormPessoa.bloquarVisaoClientesBloqueados = 0
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' A CClifor that Val reads as zero means nothing was chosen, and the text box is left
            ' unchanged. Otherwise it receives the code, formatted by ZeroFill with width 5, two
            ' spaces, then the name.
            If Val(oFormPessoa.CClifor) > 0 Then
                txtCClifor.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) + "  " + oFormPessoa.NClifor.ToString
            End If

        Catch ex As Exception
            FrmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            FrmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Refills cboCCusto from the cost centres returned for ccusto, which defaults to 0. The combo
    ''' is cleared first, so repeated calls do not duplicate entries. It stays empty if loading
    ''' fails.
    ''' </summary>
    Public Sub RelacaoCentroDecustos(Optional ByVal ccusto As Integer = 0)
        Dim idcentrodecusto As Integer
        Dim ncentrodecusto As String
        cboCCusto.Items.Clear()
        Try
            _ObterRelacaoCentroDecustos = New ObterRelacaoCentroDeCustosBo()

            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto)
            ' A Nothing table is treated as "no cost centres" and shown with dialog type 6 instead
            ' of as an error. A table with zero rows just leaves the combo empty.
            If dtCentroDecustos Is Nothing Then

                Throw New ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            End If

            For Each linha As DataRow In dtCentroDecustos.Rows
                ' CCusto is converted implicitly to Integer. A DBNull value here throws and is
                ' reported by the generic Catch.
                idcentrodecusto = linha("CCusto")
                ncentrodecusto = linha("NCusto").ToString
                cboCCusto.Items.Add(ZeroFill(idcentrodecusto.ToString, 5) + " " + ncentrodecusto.ToString)
            Next


        Catch ex As ObterRelacaoCentroDeCustosExceptions
            FrmModalGlobal = New MetroMessageBox("Não Existem dados para Exibição", ex.Message, 6)
            FrmModalGlobal.ShowDialog()
        Catch ex As Exception
            FrmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            FrmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Loads one person by id into dtSacado and writes the first row's code and name into
    ''' txtCClifor, in the same format as the person search.
    ''' </summary>
    Public Sub DadosDoSacaco(ByVal CClifor As Integer)
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo()
            _Pessoa = New Pessoa()
            _Cliente = New Cliente()
            _Funcionario = New Funcionario()
            _Fornecedor = New Fornecedor()

            ' When CClifor is zero or negative, no id filter is set on _Pessoa.
            If Val(CClifor) > 0 Then _Pessoa.IdClifor = CClifor

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor


            dtSacado = _ObterRelacaoPessoas.ObterRelacaoClientes()
            ' The exception thrown for an empty result is not
            ' ObterRelacaoContasAReceberExceptions. It reaches the generic Catch and is shown
            ' under "Erro Inesperado." with its own message.
            If dtSacado.Rows.Count = 0 Then Throw New ObterRelacaoClientesExceptions("Não conseguimos obter do Cliente." & vbNewLine & "Contacte o Suporte e informe o problema.")
            txtCClifor.Text = ZeroFill(dtSacado.Rows(0)("CClifor").ToString(), 5) & "  " & dtSacado.Rows(0)("NClifor").ToString()

        Catch ex As ObterRelacaoContasAReceberExceptions
            FrmModalGlobal = New MetroMessageBox("Problemas ao carregar Sacado / Pagador", ex.Message, 2)
            FrmModalGlobal.ShowDialog()
        Catch ex As Exception
            FrmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            FrmModalGlobal.ShowDialog()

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
    ''' Opens the account search already set to DÉBITO and ANALÍTICA, with _bancos False. bytOP
    ''' chooses where the chosen account goes: 0 fills txtParametro, and any other value fills
    ''' txtCConta.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas(Optional bytOP As Byte = 0)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New VIew.Cadastros.frmConsultaContaGerencial()
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada

            oFormContas.cboClass.Text = "DÉBITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()
            ' A CCOnta that Val reads as zero means the dialog closed without a choice, and
            ' neither text box changes.
            If Val(oFormContas.CCOnta) > 0 Then
                If bytOP = 0 Then
                    txtParametro.Text = ZeroFill(oFormContas.CCOnta.ToString.Trim, 5) + " " + oFormContas.NCOnta.ToString.Trim
                Else
                    txtCConta.Text = ZeroFill(oFormContas.CCOnta.ToString.Trim, 5) + " " + oFormContas.NCOnta.ToString.Trim
                    ' contaPadraoCX_VENDA keeps only the zero-filled code, without the name. Focus
                    ' then moves to txtValor so the amount can be typed next.
                    contaPadraoCX_VENDA = (ZeroFill(oFormContas.CCOnta.ToString.Trim, 5))
                    txtValor.Focus()
                End If

            End If

        Catch ex As Exception
            FrmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            FrmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

End Class
