' Partial form class for the imported NF-e products screen. It moves a borderless window by
' dragging, opens lookup dialogs for CST, product and group/subgroup/section, shows the chosen
' record as code plus name, and updates one classification field of a product. It also loads an
' NFe object from an XML file and registers the note's issuer as a supplier when no record with
' that document is found. Several methods share form-level fields such as drag, mousex, mousey,
' retorno, _Pessoa, _Cliente and _Fornecedor, so they must not run at the same time. Errors are
' shown in a MetroMessageBox and are not rethrown.
Imports Cadastro.BLL
Imports Key.Entidades
Imports NFe.Classes.Informacoes.Identificacao.Tipos
Imports NFe.Classes.Informacoes.Emitente
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmProdutosImportadosNFe
    Inherits System.Windows.Forms.Form

#Region "Controle de Drag"
#End Region

#Region "Variaveis Globais"

#End Region
#Region "Eventos de Formulario"
    ''' <summary>
    ''' The picture box, the label and the menu bar use the same three-handler pattern. All of them
    ''' share the drag, mousex and mousey fields, so a drag started on one control can be continued
    ''' by moves over another.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp

        drag = False

    End Sub
    ''' <summary>
    ''' The form follows the cursor while the button is held. Subtracting the offset saved on
    ''' MouseDown keeps the grab point fixed: if Left was 100 and the press happened at X 130, then
    ''' mousex is 30, and when the cursor reaches 200 the form's Left becomes 170.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Saves the distance from the form's top-left corner to the cursor in screen coordinates. It
    ''' uses Cursor.Position rather than e.Location so the offset stays correct after the form has
    ''' moved.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown

        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp

        drag = False

    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown

        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub
    ''' <summary>
    ''' The handler names say SolarPanel1, but the Handles clause binds them to SolarBarraMenu.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#End Region
#Region "BUSCA "
    ''' <summary>
    ''' Opens the CST lookup dialog and, if a code was chosen, writes it into txtCTri as the
    ''' ZeroFill(…, 3) code followed by two spaces and the description.
    ''' </summary>
    Public Sub ChamaFormPesquisaCST()
        Try
            ' The wait indicator is closed before ShowDialog so it does not stay on screen over
            ' the modal dialog. The Finally block closes it again in case an exception occurs
            ' before that point.
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFrmCST = New VIew.Cadastros.frmConsultaCST
            oFrmCST.dtConfigGeral = dtConfigGeral
            oFrmCST.usuario = usuario
            oFrmCST.DadosEmpresaLogada = DadosEmpresaLogada

            ' The dialog returns its choice through shared members, so they are cleared first. If
            ' the user cancels, CST stays empty, Val("") is 0, and txtCTri keeps its current text.
            VIew.Cadastros.frmConsultaCST.CST = ""
            VIew.Cadastros.frmConsultaCST.NST = ""
            Wait.BLL.Wait.Close()
            oFrmCST.ShowDialog()

            ' Val turns a non-numeric or empty result into 0, so only a positive code changes the
            ' field.
            If Val(VIew.Cadastros.frmConsultaCST.CST) > 0 Then
                txtCTri.Text = Extencao.ExtencaoSolar.ZeroFill(VIew.Cadastros.frmConsultaCST.CST.ToString, 3) + "  " + VIew.Cadastros.frmConsultaCST.NST.ToString
            End If

            Me.txtCTri.SelectAll()
            Me.txtCTri.Focus()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one CST by id and writes it into txtCTri in the same "code  name" format that the
    ''' lookup dialog uses.
    ''' </summary>
    Public Sub DadosDaCST(idCST As String)
        Try
            _ObterRelacaoCST = New ObterRelacaoCSTBo
            Dim dtCST As New DataTable
            dtCST = _ObterRelacaoCST.ObterRelacaoCST(idCST, "")

            ' A null or empty result becomes ObterRelacaoCSTExceptions. The matching Catch then
            ' shows a specific message that includes the id that was searched.
            If dtCST Is Nothing OrElse dtCST.Rows.Count = 0 Then
                Throw New ObterRelacaoCSTExceptions
            End If

            txtCTri.Text = Extencao.ExtencaoSolar.ZeroFill(dtCST.Rows(0)("CST").ToString, 3) + "  " + dtCST.Rows(0)("NST").ToString

        Catch ex As ObterRelacaoCSTExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros de Situações Tributárias em sua base de dados.(Valor pesquisado: " + idCST + ")" + vbCrLf + "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            _ObterRelacaoCST = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the node whose name matches the NFe class name from the XML file at arquivoXml and
    ''' deserializes it into a new NFe.Classes.NFe instance. The result depends only on arquivoXml.
    ''' </summary>
    Public Function CarregarNFDeXML(ByVal versoes As NFe.Classes.NFe, ByVal arquivoXml As String) As NFe.Classes.NFe

        Dim arqConteudo = Solar.Fiscal.FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.NFe).Name, arquivoXml)
        Dim _nfe = Solar.Fiscal.FuncoesXml.XmlStringParaClasse(Of NFe.Classes.NFe)(arqConteudo)

        Return _nfe
    End Function

    ''' <summary>
    ''' Opens the product lookup and, for a positive code, reloads the full product row into the
    ''' dtProdutoPesquisa field. If the dialog is cancelled, that field keeps its previous contents.
    ''' </summary>
    Public Sub ChamaFormPesquisaProduto()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormProduto = New VIew.Cadastros.frmConsultaProdutos
            oFormProduto.dtConfigGeral = dtConfigGeral
            oFormProduto.usuario = usuario
            oFormProduto.DadosEmpresaLogada = DadosEmpresaLogada
            oFormProduto.LinhaConexao = LinhaConexao
            Wait.BLL.Wait.Close()
            oFormProduto.ShowDialog()

            If Val(oFormProduto._CProd) > 0 Then
                Dim ocprod = New ObterRelacaoProdutos_2Bo

                ' Only the product code changes in this call. All the other filter arguments are
                ' fixed, and the same argument list is used in AlterarProduto.
                Me.dtProdutoPesquisa = ocprod.ObterRelacaoProdutos(LinhaConexao, "", Val(oFormProduto._CProd.ToString), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

                ocprod = Nothing
                GC.Collect()
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
#End Region
#Region "Foratacao GRID"
    ''' <summary>
    ''' AutoGenerateColumns is False, so binding a DataTable only fills the columns defined on the
    ''' grid and does not add one per table column.
    ''' </summary>
    Private Sub PFormataGridView()
        With dgvProdutos
            .AutoGenerateColumns = False

            'Define desig do cabecalho
            .ColumnHeadersHeight = 45
            .RowHeadersWidth = 45
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.FromArgb(13, 57, 141)
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With

            .GridColor = Color.Blue

            'Fonte Geral do grid
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption

            ' This assignment overrides the Blue one above, so the grid lines end up silver.
            .GridColor = Color.Silver

            'Cabecalhos da linha
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With

        End With
    End Sub

#End Region
#Region "Faz aparecer suavemente- FadeIn"
    ''' <summary>
    ''' The opacity steps 0 → 0.5 → 1.0. After that op becomes 1.5, which is above 1.1, so the loop
    ''' ends with the form fully opaque after three frames and about 6 ms of sleep.
    ''' </summary>
    Public Sub fade_in()
        Dim op As Double = 0 'definimos uma variável que a opacidade começa como 0

        Do
            Me.Opacity = op ' define a opacidade com o valor da variável "op"
            Me.Refresh() 'atualiza o form
            Threading.Thread.Sleep(2) 'faz o efeito ficar mais lento
            op += 0.5 'aumenta o valor 0.5 da variável "op"

        Loop Until op > 1.1 'continua o código até que "op" seja maior que 1.1

    End Sub
    ''' <summary>
    ''' Centers the form on the full bounds of the primary screen, not its working area. On a
    ''' 1920-wide screen an 800-wide form gets Left = (1920 − 800) / 2 = 560.
    ''' </summary>
    Public Sub CentralizaForm()

        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2

    End Sub
    ''' <summary>
    ''' Sizes the form to the working area of the screen that contains its current location, which
    ''' excludes the taskbar, and then moves it to point (0, 0).
    ''' </summary>
    Private Sub Maximizar()

        Dim Tamanho As System.Windows.Forms.Screen
        Tamanho = Screen.FromPoint(Me.Location)
        Me.Size = Tamanho.WorkingArea.Size
        Me.Location = Drawing.Point.Empty

    End Sub

#End Region
#Region "Busca Geral De Grupo/Subgrupo/Seções"
    ''' <summary>
    ''' Tells the shared GSS lookup dialog which register to list through the shared oqueBuscar
    ''' member before showing it. It then reads the chosen id from the shared _idGSS member.
    ''' </summary>
    Public Sub ChamaFormPesquisaGSS(otipo As GSS)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFrmGGS = New VIew.Cadastros.frmConsultaGSS
            oFrmGGS.dtConfigGeral = dtConfigGeral
            oFrmGGS.usuario = usuario
            oFrmGGS.DadosEmpresaLogada = DadosEmpresaLogada

            Select Case otipo
                Case GSS.GRUPO
                    VIew.Cadastros.frmConsultaGSS.oqueBuscar = "GRUPO"

                Case GSS.SUBGRUPO
                    VIew.Cadastros.frmConsultaGSS.oqueBuscar = "SUBGRUPO"

                Case GSS.SECAO
                    VIew.Cadastros.frmConsultaGSS.oqueBuscar = "SECAO"

            End Select

            Wait.BLL.Wait.Close()
            oFrmGGS.ShowDialog()

            ' The id goes through Val twice, once for the positive test and once before ZeroFill,
            ' so a value with non-digit text is reduced to its numeric prefix.
            If Val(VIew.Cadastros.frmConsultaGSS._idGSS) > 0 Then
                Select Case otipo
                    Case GSS.GRUPO
                        ' The formatted code is assigned to the txtCGru, txtCSec and txtCSub
                        ' members themselves, not to a Text property.
                        txtCGru = Extencao.ExtencaoSolar.ZeroFill(Val(VIew.Cadastros.frmConsultaGSS._idGSS).ToString, 3)
                    Case GSS.SECAO
                        txtCSec = Extencao.ExtencaoSolar.ZeroFill(Val(VIew.Cadastros.frmConsultaGSS._idGSS).ToString, 3)
                    Case GSS.SUBGRUPO
                        txtCSub = Extencao.ExtencaoSolar.ZeroFill(Val(VIew.Cadastros.frmConsultaGSS._idGSS).ToString, 3)
                End Select

            End If


        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Changes only the group, subgroup or section of one product, chosen by CGSS. Nothing is done
    ''' when the code is not positive or when no product with that code is found.
    ''' </summary>
    Public Sub AlterarProduto(Cprod As Integer, ByVal CGSS As GSS, ByVal idGSS As Integer)
        Try
            If Val(Cprod) <= 0 Then
                Exit Sub
            End If

            Dim ocprod = New ObterRelacaoProdutos_2Bo
            Dim dtProdutoPesquisa As DataTable

            ' This lookup only confirms that the product exists. The table is released right after
            ' its row count is checked.
            dtProdutoPesquisa = ocprod.ObterRelacaoProdutos(LinhaConexao, "", Val(Cprod), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

            ocprod = Nothing
            GC.Collect()

            If dtProdutoPesquisa.Rows.Count = 0 Then
                dtProdutoPesquisa = Nothing
                GC.Collect()
                Exit Sub
            Else
                dtProdutoPesquisa = Nothing
                GC.Collect()
            End If

            ' The PRODUTO object carries only CProd and the one field being changed. Any other
            ' field AlterarProdutoBo reads from it keeps the default of a new instance.
            _produto = New PRODUTO
            _AlterarProduto = New AlterarProdutoBo

            _produto.CProd = Cprod
            Dim msg2log = ""
            ' msg2log holds the article and noun used in the failure message, for example "o
            ' GRUPO" or "a SEÇÃO".
            Select Case CGSS
                Case GSS.GRUPO
                    _produto.CGru = idGSS
                    msg2log = "o GRUPO"
                Case GSS.SUBGRUPO
                    _produto.CSub = idGSS
                    msg2log = "o SUBGRUPO"
                Case GSS.SECAO
                    _produto.CSec = idGSS
                    msg2log = "a SEÇÃO"
            End Select
            _AlterarProduto._PRODUTO = _produto
            retorno = _AlterarProduto.AlterarProduto
            If retorno = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Não deu certo.", "Infelizmente não conseguimos alterar  " + msg2log + " selecionado(a) .", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If


        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Exit Sub inside the Try still runs this block, so lastChangedRowIndex is reset to -1
            ' and the business objects are released on every path, including early exits and
            ' errors.
            lastChangedRowIndex = -1
            _produto = Nothing
            _AlterarProduto = Nothing
            Wait.BLL.Wait.Close()
        End Try
    End Sub


#End Region
#Region "Buscando relação de GSS no banco de dados"
    ''' <summary>
    ''' Fetches one group, subgroup or section by id and leaves "code  name" in the resultGSS field.
    ''' On failure resultGSS is left unchanged and a message is shown.
    ''' </summary>
    Public Sub DadodoGSS(bytOque As GSS, idGSS As Integer)
        Try
            Dim nomeTipo As String
            Dim tipo As Integer
            Dim oCdigo As String
            Dim oCampoCodigo As String
            Dim oNome As String

            ' Only oCampoCodigo and oNome are read later. They name the code and name columns of
            ' the table returned for each type: CGRU/NGRU, CSUB/NSUB or CSEC/NSEC.
            If bytOque = GSS.GRUPO Then
                nomeTipo = " do GRUPO selecionado "
                tipo = 0
                oCdigo = "Grupo Código :"
                oCampoCodigo = "CGRU"
                oNome = "NGRU"
            ElseIf bytOque = GSS.SUBGRUPO Then
                nomeTipo = " do SUBGRUPO selecionado"
                tipo = 1
                oCdigo = "SubGrupo Código :"
                oCampoCodigo = "CSUB"
                oNome = "NSUB"
            Else
                nomeTipo = " da SEÇÃO selecionada"
                tipo = 2
                oCdigo = "Seção Código :"
                oCampoCodigo = "CSEC"
                oNome = "NSEC"
            End If

            _ObterRelacaoGSS = New ObterRelacaoGrupoSubGrupoSecaoBo

            Dim dtGSS As New DataTable

            ' The lookup filter is passed through the GRUSUBSEC object with the id set and an
            ' empty name.
            _GRUSUBSEC = New GRUSUBSEC
            _GRUSUBSEC.Id = idGSS
            _GRUSUBSEC.nOme = ""
            _ObterRelacaoGSS._GRUSUBSEC = _GRUSUBSEC

            dtGSS = _ObterRelacaoGSS.ObterRelacaoGrupoSubGrupoSecao(bytOque)

            ' No matching record becomes the specific exception, which is caught below to show the
            ' cadastre message.
            If dtGSS Is Nothing OrElse dtGSS.Rows.Count = 0 Then
                Throw New ObterRelacaoGrupoSubGrupoSecaoExceptions
            End If

            Select Case bytOque
                Case GSS.GRUPO
                    resultGSS = Extencao.ExtencaoSolar.ZeroFill(dtGSS.Rows(0)(oCampoCodigo).ToString, 3) + "  " + dtGSS.Rows(0)(oNome).ToString

                Case GSS.SUBGRUPO
                    resultGSS = Extencao.ExtencaoSolar.ZeroFill(dtGSS.Rows(0)(oCampoCodigo).ToString, 3) + "  " + dtGSS.Rows(0)(oNome).ToString

                Case GSS.SECAO
                    resultGSS = Extencao.ExtencaoSolar.ZeroFill(dtGSS.Rows(0)(oCampoCodigo).ToString, 3) + "  " + dtGSS.Rows(0)(oNome).ToString
            End Select

        Catch ex As ObterRelacaoGrupoSubGrupoSecaoExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros de Grupo/SubGrupo e Seção em sua base de dados." + vbCrLf + "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoGSS = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region
#Region "Cadastrando Pessoa"
    ''' <summary>
    ''' Registers the NF-e issuer as a supplier ("J" person, type "FOR") unless a record already
    ''' matches the emitter's CNPJ. The method uses GoTo labels to skip the existence check, to
    ''' switch to the foreign-supplier branch, or to return early.
    ''' </summary>
    Public Sub CadastrarPessoa()
        Try

            ' For an outgoing note (tnSaida) a missing emitter CNPJ skips the lookup. For any
            ' other note a missing recipient CNPJ skips it. In both cases the code goes straight
            ' to inclusion.
            If _NFe.infNFe.ide.tpNF = TipoNFe.tnSaida Then
                If _NFe.infNFe.emit.CNPJ Is Nothing Then
                    GoTo IncluirCadastro
                End If
            Else
                If _NFe.infNFe.dest.CNPJ Is Nothing Then
                    GoTo IncluirCadastro
                End If
            End If


            ' VerRificarSeFornecedorExiste reassigns _Pessoa, _Cliente and _Fornecedor. The
            ' inclusion step must therefore create fresh instances after this call, which it does
            ' at IncluirCadastro.
            If VerRificarSeFornecedorExiste(_NFe.infNFe.emit.CNPJ.ToString.Trim) Then
                GoTo Retornou
            End If

IncluirCadastro:
            _Pessoa = New Pessoa
            _Fornecedor = New Fornecedor
            _Cliente = New Cliente
            _incluirFornecedor = New AdicionarFornecedorBo

            _Pessoa.Pessoa = "J"
            _Pessoa.Tipo = "FOR"

            ' An emitter CPF fills the CPF fields. Otherwise the emitter CNPJ fills Cgc. When
            ' neither applies, the record is built as foreign from the recipient data.
            If _NFe.infNFe.ide.tpNF = TipoNFe.tnSaida Then

                If _NFe.infNFe.emit.CPF IsNot Nothing Then
                    _Fornecedor.Cpf = _NFe.infNFe.emit.CPF
                    _Cliente.Cpf = _NFe.infNFe.emit.CPF

                ElseIf _NFe.infNFe.emit.CNPJ Is Nothing Then
                    GoTo FornecedorEstrangeiro
                Else
                    _Cliente.Cgc = _NFe.infNFe.emit.CNPJ
                    _Fornecedor.Cgc = _NFe.infNFe.emit.CNPJ
                End If

            Else
                If _NFe.infNFe.dest.CNPJ Is Nothing Then
                    GoTo FornecedorEstrangeiro
                Else
                    If _NFe.infNFe.emit.CNPJ IsNot Nothing Then
                        _Cliente.Cgc = _NFe.infNFe.emit.CNPJ
                        _Fornecedor.Cgc = _NFe.infNFe.emit.CNPJ
                    Else
                        GoTo FornecedorEstrangeiro
                    End If
                End If
            End If
            ' The national branch takes city code, UF, CEP and city name from the emitter address.
            ' It fixes the country as code 1058, BRASIL.
            _Pessoa.NCID = _NFe.infNFe.emit.enderEmit.cMun
            _Fornecedor.IE = IIf(_NFe.infNFe.emit.IE IsNot Nothing, _NFe.infNFe.emit.IE.Trim, "")
            _Pessoa.UF = _NFe.infNFe.emit.enderEmit.UF.ToString.Trim
            _Pessoa.Cep = _NFe.infNFe.emit.enderEmit.CEP.Trim
            _Pessoa.Cid = _NFe.infNFe.emit.enderEmit.xMun.Trim

            _Cliente.IE = IIf(_NFe.infNFe.emit.IE IsNot Nothing, _NFe.infNFe.emit.IE.Trim, "")
            _Pessoa.CPais = "1058"
            _Pessoa.NPais = "BRASIL"
            _Pessoa.NCliFor = _NFe.infNFe.emit.xNome.Trim
            ' The trade name falls back to the legal name when xFant is absent.
            _Pessoa.Fant = If(_NFe.infNFe.emit.xFant IsNot Nothing, _NFe.infNFe.emit.xFant.Trim, _NFe.infNFe.emit.xNome)

            ' This jump skips the foreign branch so the national values set above are not
            ' overwritten.
            GoTo PassouPorAqui

            'Isso so acontece se o fornecedor for estrangeiro
            'Acharemos ele na Tabela de Municipio Exterior com o codigo do pais.
            'onde é carregado da NF o numero do Estado (cUF), no caso de estrangeiros, ele vem com  o codigo do pais
            'E o codigo do município  (cMun) que vem com nuemro 9999999, que termo é na tabea que inclui ele com o Codigo do Pais
FornecedorEstrangeiro:
            ' The foreign branch uses the fixed municipality code 9999999 with UF "EX". Country
            ' and name come from the recipient (dest) block, not from the emitter.
            _Pessoa.NCID = "9999999"
            _Pessoa.UF = "EX"
            _Pessoa.Cep = ""
            _Pessoa.Cid = "EXTERIOR"
            _Pessoa.CPais = _NFe.infNFe.dest.enderDest.cPais.Value
            _Pessoa.NPais = _NFe.infNFe.dest.enderDest.xPais.Trim
            _Pessoa.NCliFor = _NFe.infNFe.dest.xNome.Trim
            _Pessoa.Fant = _NFe.infNFe.dest.xNome.Trim

PassouPorAqui:
            ' Both branches continue here. Street and district always come from the emitter
            ' address, so a null xLgr or xBairro raises an exception that the Catch reports.
            _Pessoa.End = _NFe.infNFe.emit.enderEmit.xLgr.Trim

            _Pessoa.Bair = _NFe.infNFe.emit.enderEmit.xBairro.Trim

            ' Fone1 is only set when the emitter phone has a value, so otherwise it keeps the
            ' default of the new Pessoa.
            If _NFe.infNFe.emit.enderEmit.fone.HasValue Then
                _Pessoa.Fone1 = IIf(_NFe.infNFe.emit.enderEmit.fone.HasValue, CStr(_NFe.infNFe.emit.enderEmit.fone.Value), "")
            End If


            _Fornecedor.DCad = FormatDateTime(Date.Now(), vbShortDate)

            ' Maps the emitter tax regime to tTributo: Simples Nacional 0, regime normal 1,
            ' Simples over the limit 2, MEI 9. Any other value leaves tTributo at its default.
            Select Case _NFe.infNFe.emit.CRT
                Case CrtEmi.crtSimplesNacional
                    _Fornecedor.tTributo = 0
                Case CrtEmi.crtRegimeNormal
                    _Fornecedor.tTributo = 1
                Case CrtEmi.crtSimplesNacionalExcessoLimite
                    _Fornecedor.tTributo = 2
                Case CrtEmi.crtMicroempreendedorIndividual
                    _Fornecedor.tTributo = 9
            End Select

            _incluirFornecedor._Pessoa = _Pessoa
            _incluirFornecedor._Fornecedor = _Fornecedor
            _incluirFornecedor._Cliente = _Cliente
            ' A False return is turned into an AdicionarClienteExceptions. The general Catch shows
            ' its text, and no log entry is written.
            retorno = _incluirFornecedor.AdicionarFornecedor
            If retorno = False Then
                Throw New AdicionarClienteExceptions("Não conseguimos INCLUIR O NOVO CADASTRO DE PESSOA !!!.")
            End If

            _log = New Key.LOG.KeyLog
            ' cpl is built from user code, user name and the short date passed through
            ' PreparaStringNFe. It is handed to KeyLog as the third argument beside the log folder
            ' and the message.
            Dim cpl = (CStr(usuario.CUsuario)) + "-" + usuario.NUsuario + "-" + FormatDateTime(Date.Now(), vbShortDate).ToString.PreparaStringNFe(True, True)
            msgLog = "Incluiu nova pessoa " + _Pessoa.NCliFor + "|" + usuario.CUsuario.ToString + "-" + usuario.NUsuario + "|" + System.Environment.UserName + "|" + FormatDateTime(Date.Now(), vbGeneralDate)
            _log.Log(_pathApp + "\LOG\", msgLog, cpl)
            _log = Nothing
            GC.Collect()

' Existing suppliers jump here, so for them neither the insert nor the log entry runs.
Retornou:
            Return

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _Cliente = Nothing
            _Fornecedor = Nothing
            _Pessoa = Nothing
        End Try
    End Sub

#End Region
#Region "Verficando se existe a pessoa para importacao "
    ''' <summary>
    ''' Returns True when any person record matches the given document. It returns False when
    ''' nothing matches or when an error is caught and shown. The result is also left in the shared
    ''' retorno field.
    ''' </summary>
    Public Function VerRificarSeFornecedorExiste(oCNPJ As String) As Boolean
        retorno = False
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            Dim dtRelacao As DataTable
            ' Keeps only the digits of the document and passes them through ZeroFill with width
            ' 14. The resulting length then decides whether the value is used as CNPJ (Cgc) or
            ' CPF.
            oCNPJ = Extencao.ExtencaoSolar.ZeroFill(Extencao.ExtencaoSolar.PegaNUmerodeumaString(oCNPJ), 14)

            If oCNPJ.Length > 11 Then
                _Cliente.Cgc = oCNPJ
            Else
                _Cliente.Cpf = oCNPJ
            End If


            ' The filter is passed through the four entity objects. Only the Cgc or Cpf on
            ' _Cliente has been set.
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente

            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtRelacao = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
            ' Any row at all counts as existing, so several records with the same document still
            ' return True.
            If dtRelacao.Rows.Count > 0 Then
                retorno = True
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function

#End Region
End Class
