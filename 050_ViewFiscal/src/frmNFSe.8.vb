' Validates a service invoice before issue, turns typed internal-operation and ItemLei codes into
' descriptive text, opens the ItemLei search dialog, positions and fades the window, reads module
' permissions, and fills the invoice grid with period totals. The methods share form-level fields
' such as dtPessoa, dtLocalCliente, dtVendedor, dtCOI, dtItemlei, dtFaturas and frmModalGlobal
' rather than passing data to each other. Every method here that catches errors shows them in a
' MetroMessageBox and does not rethrow, so callers learn the outcome only from return values or
' from the form's controls. The four lookup methods create their BO per call, then set it to
' Nothing and call GC.Collect in Finally.
Imports Vendas.BLL
Imports Cadastro.BLL
Imports NFe.Classes
Imports Key.Entidades
Imports System.Math
Imports Loguin.Entidades
Imports NFe.Classes.Informacoes.Servico
Imports Compras.BLL
Imports Key.BLL
Imports VIew.Cadastros
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Stops at the first rule that fails, so the order of checks decides which single message the
    ''' user sees. Each Throw acts as a jump to the Catch below, which shows ex.Message; retorno is
    ''' set False just before each Throw. dtPessoa, and dtLocalCliente when the farm icon is active,
    ''' must already hold a row, since every check reads Rows(0).
    ''' </summary>
    Public Function VerificaDados() As Boolean
        ' retorno is a form field, not a local, so it is reset to True on each call before any
        ' rule can clear it.
        retorno = True
        Try

            ' The address being checked depends on which icon has Tag "a". The farm icon is tested
            ' first, so it wins over the billing icon. With neither active, the main address
            ' columns of dtPessoa are checked.
            If picFazendaCliente.Tag = "a" Then
                If Not ValidaCep(dtLocalCliente.Rows(0)("CLI_LOCAL.CEP").ToString.Trim) Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtLocalCliente.Rows(0)("CCLifor").ToString.Trim & "-" & dtLocalCliente.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. -- CEP LOCAL")
                End If
                ' City, district and street need at least 5 characters after trimming, and UF
                ' needs 2. For example, a city stored as "Ipê" has length 3 and is rejected.
                If dtLocalCliente.Rows(0)("CLI_LOCAL.Cid").ToString.Trim = "" OrElse dtLocalCliente.Rows(0)("CLI_LOCAL.Cid").ToString.Trim.Length < 5 Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtLocalCliente.Rows(0)("CCLifor").ToString.Trim & "-" & dtLocalCliente.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. -- CIDADE LOCAL")
                End If
                If dtLocalCliente.Rows(0)("CLI_LOCAL.Bair").ToString.Trim = "" OrElse dtLocalCliente.Rows(0)("CLI_LOCAL.Bair").ToString.Trim.Length < 5 Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtLocalCliente.Rows(0)("CCLifor").ToString.Trim & "-" & dtLocalCliente.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. -- BAIRRO LOCAL")
                End If
                If dtLocalCliente.Rows(0)("CLI_LOCAL.End").ToString.Trim = "" OrElse dtLocalCliente.Rows(0)("CLI_LOCAL.End").ToString.Trim.Length < 5 Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtLocalCliente.Rows(0)("CCLifor").ToString.Trim & "-" & dtLocalCliente.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. -- ENDEREÇO LOCAL")
                End If
                If dtLocalCliente.Rows(0)("CLI_LOCAL.UF").ToString.Trim = "" OrElse dtLocalCliente.Rows(0)("CLI_LOCAL.UF").ToString.Trim.Length < 2 Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtLocalCliente.Rows(0)("CCLifor").ToString.Trim & "-" & dtLocalCliente.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. -- UF LOCAL")
                End If
            ElseIf picEnderecoCobranca.Tag = "a" Then
                If Not ValidaCep(dtPessoa.Rows(0)("CEPCob").ToString.Trim) Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString.Trim & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. -- CEP COBRANÇA")
                End If
                If dtPessoa.Rows(0)("CidCob").ToString.Trim = "" OrElse dtPessoa.Rows(0)("CidCob").ToString.Trim.Length < 5 Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString.Trim & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. -- CIDADE COBRANÇA")
                End If
                If dtPessoa.Rows(0)("BairCob").ToString.Trim = "" OrElse dtPessoa.Rows(0)("BairCob").ToString.Trim.Length < 5 Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString.Trim & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. -- BAIRRO COBRANÇA")
                End If
                If dtPessoa.Rows(0)("EndCob").ToString.Trim = "" OrElse dtPessoa.Rows(0)("EndCob").ToString.Trim.Length < 5 Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString.Trim & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. -- ENDEREÇO COBRANÇA")
                End If
                If dtPessoa.Rows(0)("UFCob").ToString.Trim = "" OrElse dtPessoa.Rows(0)("UFCob").ToString.Trim.Length < 2 Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString.Trim & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. -- UF COBRANÇA")
                End If
            Else
                If Not ValidaCep(dtPessoa.Rows(0)("CEP").ToString.Trim) Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString.Trim & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. --CEP")
                End If
                If dtPessoa.Rows(0)("Cid").ToString.Trim = "" OrElse dtPessoa.Rows(0)("Cid").ToString.Trim.Length < 5 Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString.Trim & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. --CIDADE")
                End If
                If dtPessoa.Rows(0)("Bair").ToString.Trim = "" OrElse dtPessoa.Rows(0)("Bair").ToString.Trim.Length < 5 Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString.Trim & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. --BAIRRO")
                End If
                If dtPessoa.Rows(0)("End").ToString.Trim = "" OrElse dtPessoa.Rows(0)("End").ToString.Trim.Length < 5 Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString.Trim & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. --ENDEREÇO")
                End If
                If dtPessoa.Rows(0)("UF").ToString.Trim = "" OrElse dtPessoa.Rows(0)("UF").ToString.Trim.Length < 2 Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString.Trim & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. --UF")
                End If
                ' Only the main-address branch checks NCID, which needs at least 4 characters; the
                ' farm and billing branches have no such check.
                If dtPessoa.Rows(0)("NCID").ToString.Trim = "" OrElse dtPessoa.Rows(0)("NCID").ToString.Trim.Length < 4 Then
                    retorno = False
                    Throw New Exception("O CADASTRO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString.Trim & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " ESTA COM O ENDEREÇO MAU FORMADO. ARRUME ANTES DE PROSSEGUIR. --IBGE")
                End If
            End If

            ' A vendor needs three things: dtVendedor must have rows, the text must not be blank,
            ' and the number taken from its first 5 characters must be positive. For example,
            ' "00012 JOAO" gives Left "00012", which is 12. This exception type still reaches the
            ' generic Catch below.
            If dtVendedor.Rows.Count = 0 OrElse txtCVend.Text.Trim = "" OrElse PegaNUmerodeumaString(ExtencaoSolar.Left(txtCVend.Text.ToString, 5)) <= 0 Then
                retorno = False
                Throw New AdicionarMonofasicosExceptions("Você precisa mesmo selecionar um vendedor para esta operação.!.")
            End If

            If isNumero(txtVTotal.Text.Trim) <= 0 Then
                retorno = False
                Throw New Exception("Precisa mesmo declarar um VALOR para o serviço prestado.")
            End If

            ' Val reads leading digits and stops at the first non-digit. So "12 JO" gives 12,
            ' while text starting with letters gives 0 and fails.
            If Val(ExtencaoSolar.Left(txtCVend.Text.Trim, 5)) <= 0 Then
                retorno = False
                Throw New Exception("Precisa mesmo colocar um responsável no campo Vendedor para fazer uma nota de serviços.")
            End If

            ' The cost center combo follows the same rule: a code in its first 5 characters that
            ' is zero or blank stops validation.
            If Val(ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)) <= 0 Then
                retorno = False
                Throw New Exception("Precisa mesmo colocar um centro de custos para fazer uma nota de serviços.")
            End If

            ' A filled CPF marks the service taker as an individual. In that case, any positive
            ' PIS, COFINS, INSS, IR or CSLL withholding blocks the invoice.
            If dtPessoa.Rows(0)("CPF").ToString.Trim <> "" Then
                If otxtValorPis > 0 OrElse otxtValorCofins > 0 OrElse otxtValorInss > 0 OrElse otxtValorIr > 0 OrElse otxtValorCsll > 0 Then
                    retorno = False
                    Throw New Exception("Só poderá ser feita retenções de impostos se o TOMADOR do serviço for uma pessoa jurídica.")
                End If
            End If

            ' Blank or non-numeric text fails IsNumeric. A CNAE of 0 still passes, because only
            ' negative values are rejected.
            If Val(txtCNAE.Text.Trim) < 0 OrElse IsNumeric(txtCNAE.Text.Trim) = False Then
                retorno = False
                Throw New Exception("Precisa mesmo colocar um CNAE Válido para fazer uma nota de serviços.")
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro de Validação de Dados.", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Resolves an internal-operation id into cboCOi text and keeps its notes in obsCoi. picInfoCoi
    ''' is hidden first and shown again only when a row is found. An id of zero or less clears the
    ''' combo and exits; Finally still runs.
    ''' </summary>
    Public Sub RelacaoCOI(idCoi As Integer)
        picInfoCoi.Visible = False
        Try
            If Val(idCoi) <= 0 Then
                cboCOi.Text = ""
                Exit Sub
            End If
            _ObterRelacaoCoi = New ObterOperacoesInternasBo
            dtCOI = _ObterRelacaoCoi.ObterOperacoesInternas(idCoi, "", "", "", ObterOperacoesInternasBo.Apenas.Sim, "", ObterOperacoesInternasBo.MostrarNFSe.Nao)
            ' A Nothing result is treated as a failure of the BO. It goes to the dedicated Catch,
            ' which tells the user to contact support.
            If dtCOI Is Nothing Then
                Throw New ObterOperacoesInternasExceptions
            End If
            If dtCOI.Rows.Count > 0 Then
                ' The code goes through ZeroFill with width 5, then two spaces, then the name.
                ' This is the same code-then-name layout that other fields in this form are read
                ' back from by their first 5 characters.
                cboCOi.Text = ZeroFill(dtCOI.Rows(0)("CCOi").ToString, 5) & "  " & dtCOI.Rows(0)("NCoi").ToString
                obsCoi = dtCOI.Rows(0)("OBSCOI").ToString
                obsCoi = dtCOI.Rows(0)("OBSCOI").ToString
                picInfoCoi.Visible = True
            Else
                picInfoCoi.Visible = False
                cboCOi.Text = ""
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Operaões Internas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Finally
            _ObterRelacaoCoi = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Normalizes the law item code before the lookup. Codes without a dot get one inserted by
    ''' length: 3 characters become "X.YY" and 4 become "XX.YY". Other lengths pass through
    ''' unchanged. The length is counted on the untrimmed argument.
    ''' </summary>
    Public Sub RelacionaItemLei(Item As String)
        Try
            If Item.Trim = "" Then
                txtItemLei.Text = ""
                Exit Sub
            End If
            Dim xItemLei As String = Item
            Dim qTdItemLei = xItemLei.Length
            If Not xItemLei.Trim.Contains(".") Then
                Select Case qTdItemLei
                    Case 3
                        xItemLei = ExtencaoSolar.Left(xItemLei, 1) & "." & xItemLei.Substring(1, 2)
                    Case 4
                        xItemLei = ExtencaoSolar.Left(xItemLei, 2) & "." & xItemLei.Substring(2, 2)
                End Select
            End If
            ' Leading zeros are then stripped. For example, "0107" becomes "01.07" and then
            ' "1.07", while "714" becomes "7.14" with nothing to strip.
            If ExtencaoSolar.Left(xItemLei.Trim, 1) = "0" Then
                xItemLei = xItemLei.TrimStart("0"c)
            End If

            _ObterItemLeiBo = New ObterItemLeiBo
            dtItemlei = _ObterItemLeiBo.ObterItemLei(xItemLei, "")
            If dtItemlei Is Nothing Then
                Throw New ObterItemLeiExceptions
            End If
            If dtItemlei.Rows.Count > 0 Then
                ' FillRight pads the returned ItemLei to 5 characters, for example "1.07 ". Two
                ' spaces and the description follow.
                txtItemLei.Text = FillRight(dtItemlei.Rows(0)("ItemLei").ToString, 5, " "c) & "  " & dtItemlei.Rows(0)("Descricao").ToString
                ' ItemLei116 is taken from the original argument, not from the normalized xItemLei
                ' used in the query.
                ItemLei116 = PegaNUmerodeumaString(Item.ToString)
            Else
                txtItemLei.Text = ""
            End If
        Catch ex As ObterItemLeiExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações da tabela ItemLei.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' The generic error path also hides picInfoCoi, the same icon that RelacaoCOI
            ' controls.
            picInfoCoi.Visible = False
        Finally
            _ObterItemLeiBo = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the ItemLei search dialog and passes it the configuration, the user and the company.
    ''' The wait screen is closed before ShowDialog so it does not stay over the modal dialog. The
    ''' Close in Finally covers errors raised while the dialog is being built.
    ''' </summary>
    Public Sub ChamaFormPesquisaItemLei()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormItemLei = New frmConsultaItemLei
            oFormItemLei.dtConfigGeral = dtConfigGeral
            oFormItemLei.usuario = usuario
            oFormItemLei.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormItemLei.ShowDialog()
            ' The selection is read from members accessed through the frmConsultaItemLei class
            ' itself, not through oFormItemLei. A value of zero or less leaves txtItemLei and
            ' Timer1 as they were.
            If Val(frmConsultaItemLei._oItemLei) > 0 Then
                txtItemLei.Text = FillRight(frmConsultaItemLei._oItemLei.ToString, 5, " "c) & "  " & frmConsultaItemLei._DescricaoItemLei.ToString
                Timer1.Enabled = True
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opacity is set to 0, then 0.5, then 1.0. The next step, 1.5, exceeds 1.1 and ends the loop,
    ''' so the form finishes fully opaque. Refresh is needed because the loop blocks the UI thread,
    ''' which otherwise would not repaint between steps.
    ''' </summary>
    Public Sub fade_in()
        Dim valorOpacidade As Double
        valorOpacidade = 0
        Do
            Me.Opacity = valorOpacidade
            Me.Refresh()
            Threading.Thread.Sleep(2)
            valorOpacidade += 0.5
        Loop While valorOpacidade <= 1.1
    End Sub

    Public Sub CentralizaForm()
        ' The division gives a Double, which is rounded when assigned to Top and Left. For
        ' example, a 1080-pixel screen and a 601-pixel form give 239.5, which rounds to 240. Only
        ' the primary screen is used.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    Private Sub Maximizar()
        'Maximiza o Form utilizando as bibliotecas framework. // Corrigir Problemas de resolução.
        'http://www.vbforums.com/showthread.php?249604-Re-Maximize-Form-to-screen-resize...
        Dim cMon As Screen = Screen.FromPoint(Me.Location)
        ' The size comes from the working area of the monitor that contains the form's top-left
        ' corner, which excludes the taskbar. The location is then set to screen coordinate (0,0).
        Me.Size = cMon.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    ''' <summary>
    ''' Returns the user's VENDAS permissions. The field is cleared first, so any failed query
    ''' returns Nothing, and callers must handle that before reading rows.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "VENDAS", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' Loads outgoing invoices for the chosen period into dgNFProcessos and shows the overall and
    ''' cancelled totals. The grid is unbound and both totals reset to 0,00 first, so a failed query
    ''' leaves an empty grid with zero totals.
    ''' </summary>
    Public Sub Relaciona()
        dtServicosNota = Nothing
        dtServicosNota = New DataTable
        Try
            Try
                txtTotalPeriodo.Text = FormatNumber(0, 2)
                txtCanceladas.Text = FormatNumber(0, 2)
                dtFaturas = Nothing
                dgNFProcessos.DataSource = dtFaturas

                _ObterRelacaoFatura = New ObterRelacaoFaturaBo
                Dim Cancel = If(chkCancel.Checked = True, Canceladas.Sim, Canceladas.Nao)
                ' The radio buttons are checked in priority order: code, then name, then document.
                ' If none is checked, the search uses origin.
                Dim xBuscar As oQueBuscar = If(optCCli.Checked = True, oQueBuscar.CCLifor, If(optNCli.Checked = True, oQueBuscar.NCLifor, If(optDoc.Checked = True, oQueBuscar.Doc, oQueBuscar.Origem)))
                dtFaturas = _ObterRelacaoFatura.ObterRelacaoFatura(ObterRelacaoFaturaBo.TipoDoc.Saida, 0, Cancel, dtInicio.Value, dtFim.Value, "", 2, xBuscar, txtParametro.Text.Trim, "", 1, 0, Nothing, "", 0, "", True, 0, False, "")
                If dtFaturas Is Nothing Then
                    Throw New ObterRelacaoFaturaExceptions
                End If
                dgNFProcessos.DataSource = dtFaturas
                ' On an empty table, Compute returns DBNull, whose ToString is "". The total then
                ' keeps its 0,00 reset value instead of calling FormatNumber on empty text.
                Dim Soma = dtFaturas.Compute("SUM(VDoc)", Nothing).ToString
                If Soma.Trim <> "" Then
                    txtTotalPeriodo.Text = FormatNumber(Soma, 2)
                End If
                ' Only rows with Status 'CANCELADA' are summed. For example, rows of 100 and 50
                ' where the 50 is cancelled show a period total of 150 and a cancelled total of
                ' 50.
                Dim Soma2 = dtFaturas.Compute("SUM(VDoc)", "Status='CANCELADA'").ToString
                If Soma2.Trim <> "" Then
                    txtCanceladas.Text = FormatNumber(Soma2, 2)
                End If

            Catch ex As ObterRelacaoFaturaExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFatura = Nothing
            GC.Collect()
            ' This runs in Finally, so the grid check happens after both successful and failed
            ' loads.
            VerificaDadosDataGrid()
        End Try
    End Sub
End Class
