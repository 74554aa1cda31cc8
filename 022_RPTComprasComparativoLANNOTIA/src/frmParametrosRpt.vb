' Collects the parameters for a report that compares product entries and exits over a date range,
' then runs it. The user picks dates, an optional group, subgroup, section or product filter,
' movement-type checkboxes, a sort field and a direction. ProcessarRelatorio sends these to the
' comparison business object, re-sorts the returned table and hands it to frmPrinter. Each filter
' textbox holds a five-character code followed by a description, and every reader takes back only
' the first five characters through Val, so that layout is the contract between the lookup methods
' and the report call. Pressing Enter in a field either resolves the typed code or opens a search
' dialog, and one-shot timers then move focus down the chain.
Imports Key.Entidades.Ferramentas
Imports Key.Entidades
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Partial Public Class frmParametrosRpt

#Region "CLASSE PARA MOVEL FORM"

    ''' <summary>
    ''' Set by any of the three MouseDown handlers and cleared by MouseUp; the MouseMove handlers
    ''' move the window only while it is True.
    ''' </summary>
    Private drag As Boolean = False
    ''' <summary>
    ''' mousex and mousey hold the cursor's offset from the window's top-left corner at the moment
    ''' of the press, in screen coordinates. For example, a cursor at X=500 with Left=300 stores
    ''' 200, so moving the cursor to 650 puts Left at 450 and keeps the grab point under the
    ''' pointer.
    ''' </summary>
    Private mousex As Integer = 0
    Private mousey As Integer = 0

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Screen coordinates are used instead of e.X/e.Y because those are relative to the
            ' control, and the control moves together with the form.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Captures the offset once per press, so the later moves only subtract it.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The label and the menu bar repeat the picture box logic and share the same three fields, so
    ''' any of them works as a drag handle.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#End Region

#Region "COLETA DE DADOS E OPÇÕES"
    ''' <summary>
    ''' Public fields that the caller fills in before showing the form. usuario is read in Load
    ''' outside any Try, so it must be assigned before the form loads.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Key_Usuario
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String

    ''' <summary>
    ''' A single variable is reused for every message box this form shows.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form
    ''' <summary>
    ''' Result of the last product lookup. txtCProd_KeyDown reads its row count after a lookup, so
    ''' it is kept as a table rather than left as Nothing.
    ''' </summary>
    Dim dtProdutoTmp As New DataTable


    ''' <summary>
    ''' Request entities that are handed to the business objects through their properties before
    ''' each query.
    ''' </summary>
    Dim _GRUSUBSEC As GRUSUBSEC
    Dim _Produto As PRODUTO

    Dim oFrmGGS As VIew.Cadastros.frmConsultaGSS
    Dim oFormProduto As VIew.Cadastros.frmConsultaProdutos

    Dim _ObterComparativo As Global.Compras.BLL.ObterComparativoEntreEntradasESaidasBo
    Dim _ObterRelacaoGSS As Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoBo
    Dim _ObterRelacaoProduto As Cadastro.BLL.ObterRelacaoProdutosBo

    ''' <summary>
    ''' Member order gives GRUPO=0, SUBGRUPO=1 and SECAO=2, the same numbers DadodoGSS writes into
    ''' bytAtributo. The value is passed unchanged to ObterRelacaoGrupoSubGrupoSecao.
    ''' </summary>
    Enum GSS
        GRUPO
        SUBGRUPO
        SECAO
    End Enum

    ''' <summary>
    ''' Ref=0, Nprod=1 and Cprod=2. ProcessarRelatorio passes the value to the business object and
    ''' converts it with CType to String for frmPrinter, which gives the digit text, e.g. "1" for
    ''' Nprod.
    ''' </summary>
    Enum Ordenar
        Ref
        Nprod
        Cprod
    End Enum

#End Region

#Region "IMPRIMIR RELATORIO"

    ''' <summary>
    ''' Builds the query from the form's controls, fetches the comparison table and opens frmPrinter
    ''' with it. An empty result or any failure ends in a message box instead, and the wait screen
    ''' is closed on every path.
    ''' </summary>
    Sub ProcessarRelatorio()
        ' If no sort option is checked, _Ordena keeps its default, Ref.
        Dim _Ordena As Ordenar
        Try
            Wait.BLL.Wait.Show("Aguarde..." + vbCrLf + "Processando Dados da Consulta.")
            _ObterComparativo = New Global.Compras.BLL.ObterComparativoEntreEntradasESaidasBo

            If optCProd.Checked Then
                _Ordena = Ordenar.Cprod
            ElseIf optRef.Checked Then
                _Ordena = Ordenar.Ref
            ElseIf optNProd.Checked Then
                _Ordena = Ordenar.Nprod
            End If

            ' Nothing means "no filter" for that level; a value is set only when the textbox
            ' yields a positive code.
            Dim vCgru As Integer? = Nothing
            Dim vCSub As Integer? = Nothing
            Dim vCSec As Integer? = Nothing
            Dim vCProd As Integer? = Nothing

            ' Reads the code back from the textbox layout. "00012  BEBIDAS" gives Left 5 = "00012"
            ' and Val = 12. An empty or non-numeric start gives 0, so the filter stays Nothing.
            If Val(ExtencaoSolar.Left(txtCgru.Text.Trim, 5)) > 0 Then vCgru = CType(Val(ExtencaoSolar.Left(txtCgru.Text.Trim, 5)), Integer)
            If Val(ExtencaoSolar.Left(txtCSub.Text.Trim, 5)) > 0 Then vCSub = CType(Val(ExtencaoSolar.Left(txtCSub.Text.Trim, 5)), Integer)

            If Val(ExtencaoSolar.Left(txtCSec.Text.Trim, 5)) > 0 Then vCSec = CType(Val(ExtencaoSolar.Left(txtCSec.Text.Trim, 5)), Integer)

            If Val(ExtencaoSolar.Left(txtCprod.Text.Trim, 5)) > 0 Then vCProd = CType(Val(ExtencaoSolar.Left(txtCprod.Text.Trim, 5)), Integer)


            Dim dt As DataTable = Nothing

            dt = New DataTable
            ' The start date comes from dtIni.Text and the end date from dtFim.Value. Each option
            ' checkbox is sent as True when checked and as Nothing, never False, when unchecked.
            ' The last two arguments have three states: the Ignorar box checked gives Nothing;
            ' otherwise the movement box gives True or False.
            dt = _ObterComparativo.ObterComparativoEntreEntradasESaidas(CType(dtIni.Text, Date?), CType(dtFim.Value, Date?),
                                                                                  vCgru,
                                                                                  vCSub,
                                                                                  vCSec,
                                                                                  vCProd,
                                                                                  CType(IIf(chkInvent.Checked, True, Nothing), Boolean?),
                                                                                  CType(IIf(chkDevol.Checked, True, Nothing), Boolean?),
                                                                                  CType(IIf(chkDiverso.Checked, True, Nothing), Boolean?),
                                                                                  CType(IIf(chkTransf.Checked, True, Nothing), Boolean?),
                                                                                  CType(IIf(chkConv.Checked, True, Nothing), Boolean?),
                                                                                  CType(IIf(chkSemValor.Checked, True, Nothing), Boolean?),
                                                                                  CType(IIf(chkNHabil.Checked, True, Nothing), Boolean?),
                                                                                  CType(IIf(chkFisico.Checked, True, Nothing), Boolean?),
                                                                                  CType(IIf(chkFiscal.Checked, True, Nothing), Boolean?),
                                                                                  CType(IIf(ckhEstoque.Checked, True, Nothing), Boolean?),
                                                                                  IIf(optCresc.Checked, "ASC", "DESC"),
                                                                                  _Ordena,
                                                                                  CType(IIf(chkIgnorarFi.Checked = True, Nothing, IIf(chkMovFISICO.Checked = True, True, False)), Boolean?),
                                                                                  CType(IIf(chkIgnorar.Checked = True, Nothing, IIf(chkMovFISCAL.Checked = True, True, False)), Boolean?))

            ' Zero rows raises the report's own exception type. Its catch below shows a fixed
            ' generic message, not the text thrown here.
            If dt.Rows.Count = 0 Then
                Wait.BLL.Wait.Close()
                Throw New Global.Compras.BLL.ObterComparativoEntreEntradasESaidasExceptions("Não Encontramos nenhum resultado para sua consulta.")
            End If

            ' The sort is reapplied through a DataView with the same column and direction sent to
            ' the query. ToTable then copies the rows in view order, so frmPrinter receives a
            ' sorted table whatever order the business object returned.
            Dim dv As New DataView(dt)

            Select Case _Ordena
                Case Ordenar.Cprod
                    dv.Sort = "CProd  " & IIf(optCresc.Checked, "ASC", "DESC")
                Case Ordenar.Nprod
                    dv.Sort = "NProd  " & IIf(optCresc.Checked, "ASC", "DESC")
                Case Ordenar.Ref
                    dv.Sort = "Ref  " & IIf(optCresc.Checked, "ASC", "DESC")
            End Select
            dt = dv.ToTable

            Dim frm As New frmPrinter
            frm.executavelUninfe = executavelUninfe
            ' Passes the report titles, the optVerS flag, a caption built from both dates, the
            ' sorted table, the option flags, the raw filter texts including their descriptions,
            ' and the ordering as a digit string.
            frm = New frmPrinter(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao,
                                 "Comparativo entre ", "Entradas e Saídas de Produtos. ",
                                 "Comparativo Entre Entradas e Saídas",
                                 IIf(optVerS.Checked, True, False), "Comparativo ESP : " & dtIni.Text & "-" & dtFim.Value, dt, Nothing,
                                 dtConfigGeral,
                                 chkInvent.Checked, chkNHabil.Checked, chkTransf.Checked, chkDiverso.Checked, chkDevol.Checked, chkFisico.Checked, chkFiscal.Checked, chkConv.Checked,
                                 ckhEstoque.Checked, chkSemValor.Checked, dtIni.Text, dtFim.Value, txtCgru.Text.Trim, txtCSub.Text.Trim, txtCSec.Text.Trim, txtCprod.Text.Trim, CType(_Ordena, String))
            Me.ShowInTaskbar = True
            frm.Show()
        Catch ex As Global.Compras.BLL.ObterComparativoEntreEntradasESaidasExceptions
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não Conseguimos processar os dados para Consulta Solicitada.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterComparativo = Nothing
            Wait.BLL.Wait.Close()
            GC.Collect()
        End Try
    End Sub

#End Region

#Region "FADE EM"
    ''' <summary>
    ''' d takes 0, 0.5 and 1.0; the next step, 1.5, exceeds 1.1, so there are three opacity steps.
    ''' Refresh repaints each one before the 2 ms pause, and the form ends fully opaque.
    ''' </summary>
    Public Sub fade_in()
        Dim d As Double
        For d = 0 To 1.1 Step 0.5
            Opacity = d
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
        Next
    End Sub
#End Region

#Region "OBTER DADO DOS CADASTROS GSS"
    ''' <summary>
    ''' Looks up one group, subgroup or section by id and rewrites the matching textbox from the
    ''' stored record. Picking any of these levels also clears the product filter, so the two kinds
    ''' of filter do not stay filled together.
    ''' </summary>
    Public Sub DadodoGSS(bytOque As GSS, idGSS As Integer)
        Try

            'Aqui Coletamos os dados e ATIVAmos as TEXTBox correspondentes
            '------------------------------------------------------------
            Dim strAtributo As String
            Dim bytAtributo As Integer
            Dim FiltroCodigo As String
            Dim FiltroDesc As String
            Dim FiltroNomeYcodigo As String

            ' The Else branch takes every value other than GRUPO and SUBGRUPO, so it handles SECAO
            ' and uses the CSEC/NSEC columns.
            If bytOque = GSS.GRUPO Then
                strAtributo = " do GRUPO selecionado "
                bytAtributo = 0
                FiltroNomeYcodigo = "Grupo Código :"
                FiltroCodigo = "CGRU"
                FiltroDesc = "NGRU"
            ElseIf bytOque = GSS.SUBGRUPO Then
                strAtributo = " do SUBGRUPO selecionado"
                bytAtributo = 1
                FiltroNomeYcodigo = "SubGrupo Código :"
                FiltroCodigo = "CSUB"
                FiltroDesc = "NSUB"
            Else
                strAtributo = " da SEÇÃO selecionada"
                bytAtributo = 2
                FiltroNomeYcodigo = "Seção Código :"
                FiltroCodigo = "CSEC"
                FiltroDesc = "NSEC"
            End If

            _ObterRelacaoGSS = New Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoBo
            Dim dtGssTemp As New DataTable

            ' Only Id identifies the record; the name is sent empty.
            _GRUSUBSEC = New GRUSUBSEC
            _GRUSUBSEC.Id = idGSS
            _GRUSUBSEC.nOme = ""

            _ObterRelacaoGSS._GRUSUBSEC = _GRUSUBSEC

            dtGssTemp = _ObterRelacaoGSS.ObterRelacaoGrupoSubGrupoSecao(bytOque)

            ' Nothing or no rows both raise the lookup exception, whose catch shows the message
            ' that tells the user to contact support.
            If dtGssTemp Is Nothing OrElse dtGssTemp.Rows.Count = 0 Then
                Throw New Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoExceptions
            End If

            'trecho para se conseguir PROCESSAR
            'levando em questão se já foi feito ou não a avaliação de erro e também caso tenha busca dos registros na grid
            dtProdutoTmp = Nothing
            ' A fresh empty table keeps the later Rows.Count check in txtCProd_KeyDown from
            ' failing; clearing txtCprod drops any product filter.
            dtProdutoTmp = New DataTable
            txtCprod.Text = ""

            Select Case bytOque
                Case GSS.GRUPO
                    ' Only the first returned row is used. The code, zero-filled to 5, is followed
                    ' by two spaces and the name, so the code must fill exactly the first five
                    ' characters for Left(...,5) and Val to read it back.
                    txtCgru.Text = ZeroFill(dtGssTemp.Rows(0)(FiltroCodigo).ToString, 5) + "  " + dtGssTemp.Rows(0)(FiltroDesc).ToString

                Case GSS.SUBGRUPO
                    txtCSub.Text = ZeroFill(dtGssTemp.Rows(0)(FiltroCodigo).ToString, 5) + "  " + dtGssTemp.Rows(0)(FiltroDesc).ToString
                Case GSS.SECAO
                    txtCSec.Text = ZeroFill(dtGssTemp.Rows(0)(FiltroCodigo).ToString, 5) + "  " + dtGssTemp.Rows(0)(FiltroDesc).ToString
            End Select

        Catch exRL As Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoExceptions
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

#Region "PESQUISA GSS"
    ''' <summary>
    ''' Opens the search dialog modally. The mode goes in and the choice comes out through Shared
    ''' members of frmConsultaGSS: oqueBuscar is set before ShowDialog, and _idGSS/_nomeGSS are read
    ''' after it returns.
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
            ' The wait screen is closed before the modal dialog opens. Finally closes it again in
            ' case building the dialog threw.
            Wait.BLL.Wait.Close()

            oFrmGGS.ShowDialog()

            ' A positive id means the user picked a row. Otherwise the textboxes are left as they
            ' were.
            If Val(VIew.Cadastros.frmConsultaGSS._idGSS) > 0 Then

                Select Case otipo
                    Case GSS.GRUPO
                        ' The textbox is first filled from the dialog's choice. DadodoGSS then
                        ' re-reads the record and overwrites it with the stored code and name.
                        txtCgru.Text = ZeroFill(VIew.Cadastros.frmConsultaGSS._idGSS.ToString, 5) + "  " +
                                        VIew.Cadastros.frmConsultaGSS._nomeGSS.ToString
                        DadodoGSS(GSS.GRUPO, VIew.Cadastros.frmConsultaGSS._idGSS)

                    Case GSS.SECAO
                        txtCSec.Text = ZeroFill(VIew.Cadastros.frmConsultaGSS._idGSS.ToString, 5) + "  " +
                                        VIew.Cadastros.frmConsultaGSS._nomeGSS.ToString
                        DadodoGSS(GSS.SECAO, VIew.Cadastros.frmConsultaGSS._idGSS)
                    Case GSS.SUBGRUPO
                        txtCSub.Text = ZeroFill(VIew.Cadastros.frmConsultaGSS._idGSS.ToString, 5) + "  " +
                                        VIew.Cadastros.frmConsultaGSS._nomeGSS.ToString
                        DadodoGSS(GSS.SUBGRUPO, VIew.Cadastros.frmConsultaGSS._idGSS)
                End Select

            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

#End Region

#Region "PESQUISA PRODUTO"

    ''' <summary>
    ''' Opens the product search modally and reads the choice from the dialog instance's _CProd and
    ''' _NProd. This layout uses a single space after the code, which still works because readers
    ''' take only the first five characters.
    ''' </summary>
    Public Sub ChamaFormPesquisaProduto(Optional TonoCprod As Boolean = True)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormProduto = New VIew.Cadastros.frmConsultaProdutos
            oFormProduto.dtConfigGeral = dtConfigGeral
            oFormProduto.usuario = usuario
            oFormProduto.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()

            oFormProduto.ShowDialog()

            If Val(oFormProduto._CProd) > 0 Then

                txtCprod.Text = ZeroFill(oFormProduto._CProd.ToString, 5) + " " + oFormProduto._NProd.ToString
            End If

            ' Any non-empty text, whether just picked or left from before, is resolved again by
            ' code through DadosDoProduto.
            If Not txtCprod.Text.Trim = "" Then
                DadosDoProduto(txtCprod.Text.Trim, True, True)
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

#End Region

#Region "PESQUISA DE DADOS DE PRODUTO"

    ''' <summary>
    ''' Resolves a product either by code (TonoCprod True) or by reference, and rewrites txtCprod
    ''' from the first matching row. In code mode, CInt on the first five characters throws for
    ''' non-numeric text; the general catch then shows that message.
    ''' </summary>
    Public Sub DadosDoProduto(strParametro As String, Optional TonoCprod As Boolean = True, Optional carregarTextBox As Boolean = True)
        Try

            _Produto = New PRODUTO

            If TonoCprod Then
                _Produto.CProd = CInt(ExtencaoSolar.Left(strParametro.ToString, 5))
            Else
                _Produto.Ref = strParametro

            End If

            _ObterRelacaoProduto = New Cadastro.BLL.ObterRelacaoProdutosBo
            _ObterRelacaoProduto._PRODUTO = _Produto

            ' The BO reads its filter from _PRODUTO, so that property must be set before this
            ' call.
            dtProdutoTmp = _ObterRelacaoProduto.ObterRelacaoProdutos("")

            ' Nothing is treated as a database failure with the support message. An empty table
            ' instead reports that nothing matched the given parameter.
            If dtProdutoTmp Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoProdutosExceptions
            End If

            If dtProdutoTmp.Rows.Count = 0 Then
                Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado : " + strParametro)
            End If

            txtCprod.Text = ZeroFill(dtProdutoTmp.Rows(0)("CProd").ToString, 5) + " " + dtProdutoTmp.Rows(0)("NProd").ToString

            ' Focus moves to the start date on Timer4's tick, after this handler has returned.
            Timer4.Enabled = True

        Catch exRL As Cadastro.BLL.ObterRelacaoProdutosExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." + vbCrLf + "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Exit Sub inside a Catch still runs Finally, so the business object is released on
            ' errors too.
            Exit Sub
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            _ObterRelacaoProduto = Nothing
            GC.Collect()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Enter moves focus through dtIni, then dtFim, then the print button.
    ''' </summary>
    Private Sub dtIni_KeyDown(sender As Object, e As KeyEventArgs) Handles dtIni.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If
    End Sub

    Private Sub btnDesistir_Click(sender As Object, e As EventArgs) Handles btnDesistir.Click
        Me.Dispose()
    End Sub

    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnImprimir.Focus()
        End If
    End Sub

    ''' <summary>
    ''' On Enter, an empty box opens the product search. Otherwise Val reads the leading code:
    ''' "00012 ARROZ" gives 12, which becomes the string "12" for DadosDoProduto, whose Left 5 and
    ''' CInt give 12.
    ''' </summary>
    Private Sub txtCProd_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCprod.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCprod.Text.Trim = "" Then
                Try
                    ChamaFormPesquisaProduto(True)
                    Timer4.Enabled = True
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                DadosDoProduto(Val(txtCprod.Text), True, False)
            End If

            ' Once a product with a positive code is set, the group, subgroup and section filters
            ' are cleared. This mirrors DadodoGSS, which clears the product, so only one kind of
            ' filter stays filled.
            If dtProdutoTmp.Rows.Count > 0 Then
                If Val(ExtencaoSolar.Left(txtCprod.Text.Trim, 5)) > 0 Then
                    txtCgru.Text = ""
                    txtCSec.Text = ""
                    txtCSub.Text = ""
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' A positive leading code is looked up directly; empty text or text with no leading number
    ''' opens the search. In both cases Timer1 then moves focus to the subgroup box.
    ''' </summary>
    Private Sub txtCgru_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCgru.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cgru As Integer = 0
            If Not txtCgru.Text.Trim = "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCgru.Text.Trim, 5)) > 0 Then
                        cgru = CType(Val(ExtencaoSolar.Left(txtCgru.Text.Trim, 5)), Integer)
                        DadodoGSS(GSS.GRUPO, cgru)
                    Else
                        ChamaFormPesquisaGSS(GSS.GRUPO)
                    End If
                    Timer1.Enabled = True
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
                Exit Sub
            End If
            ChamaFormPesquisaGSS(GSS.GRUPO)
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same flow for the subgroup: direct lookup or search, then Timer2 moves focus to the section
    ''' box.
    ''' </summary>
    Private Sub txtCSub_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCSub.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim CSUB As Integer = 0
            If Not txtCSub.Text.Trim = "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCSub.Text.Trim, 5)) > 0 Then
                        CSUB = CType(Val(ExtencaoSolar.Left(txtCSub.Text.Trim, 5)), Integer)
                        DadodoGSS(GSS.SUBGRUPO, CSUB)
                    Else
                        ChamaFormPesquisaGSS(GSS.SUBGRUPO)
                    End If
                    Timer2.Enabled = True
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
                Exit Sub
            End If
            ChamaFormPesquisaGSS(GSS.SUBGRUPO)
            Timer2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same flow for the section: direct lookup or search, then Timer3 moves focus to the start
    ''' date.
    ''' </summary>
    Private Sub txtCSec_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCSec.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim CSUB As Integer = 0
            If Not txtCSec.Text.Trim = "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCSec.Text.Trim, 5)) > 0 Then
                        CSUB = CType(Val(ExtencaoSolar.Left(txtCSec.Text.Trim, 5)), Integer)
                        DadodoGSS(GSS.SECAO, CSUB)
                    Else
                        ChamaFormPesquisaGSS(GSS.SECAO)
                    End If
                    Timer3.Enabled = True
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
                Exit Sub
            End If
            ChamaFormPesquisaGSS(GSS.SECAO)
            Timer3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Started at the end of Load, so the group box receives focus once after the form has
    ''' appeared.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtCgru.Focus()
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ProcessarRelatorio()
    End Sub


    ''' <summary>
    ''' Checking a movement box unchecks its Ignorar box, and the reverse in the next handler. Both
    ''' may be left unchecked, which sends False for physical movement to the query, as opposed to
    ''' Nothing when Ignorar is checked.
    ''' </summary>
    Private Sub chkMovFISICO_Click(sender As Object, e As EventArgs) Handles chkMovFISICO.Click
        If chkMovFISICO.Checked Then
            chkIgnorarFi.Checked = False
        End If
    End Sub

    Private Sub chkIgnorarFi_Click(sender As Object, e As EventArgs) Handles chkIgnorarFi.Click
        If chkIgnorarFi.Checked Then
            chkMovFISICO.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The fiscal pair follows the same exclusion rule as the physical pair.
    ''' </summary>
    Private Sub chkIgnorar_Click(sender As Object, e As EventArgs) Handles chkIgnorar.Click
        If chkIgnorar.Checked Then
            chkMovFISCAL.Checked = False
        End If
    End Sub

    Private Sub chkMovFISCAL_Click(sender As Object, e As EventArgs) Handles chkMovFISCAL.Click
        If chkMovFISCAL.Checked Then
            chkIgnorar.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Each focus timer disables itself on its first tick, so it acts once per enable.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        txtCSec.Focus()
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
        dtIni.Focus()
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Timer4.Enabled = False
        dtIni.Focus()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        txtCSub.Focus()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim frm As New frmPrinter
    End Sub

    ''' <summary>
    ''' Sets the default dates from PrimeiroDiaAno and UltimoDiaMes of today, then fills the user
    ''' and version labels.
    ''' </summary>
    Private Sub frmParametroRpt_Load(sender As Object, e As EventArgs) Handles Me.Load
        dtIni.Value = FormatDateTime(PrimeiroDiaAno(Date.Now), DateFormat.ShortDate)
        dtFim.Value = FormatDateTime(UltimoDiaMes(Date.Now), DateFormat.ShortDate)
        CheckForIllegalCrossThreadCalls = False
        lblUsuario.Text &= usuario.NUsuario.ToString
        ' If the company data is missing, building the label throws and the catch shows only the
        ' assembly version.
        Try
            Dim versao As System.Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            versao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        ' The fade runs inside Load, before tm1 starts the deferred focus on the group box.
        fade_in()

        tm1.Enabled = True

    End Sub

End Class
