' Lets a user inventory products by typing new physical and fiscal stock counts into a grid, one
' row at a time. A product code, or a group, subgroup and section filter, loads matching products
' into dgvProdutos through ObterRelacaoProdutos_2Bo. When a row's count column is committed,
' ControlaGrid asks for confirmation and calls AtualizaEstoque. AtualizaEstoque writes the new
' stock, logs the change, and records an inventory movement and an inventory row. The caller must
' set usuario, DadosEmpresaLogada, dtConfigGeral, LinhaConexao and _pathApp before the form loads,
' because Load and the updates read them. DiaMesHora, set once in Load, keys every record written
' in the session.
Imports Loguin.Entidades
Imports Key.Entidades
Imports Compras.BLL
Imports Key.BLL.Relatorios
Imports Key.BLL
Imports Compras.BLL.EntradaManualBLL
Imports VIew.Cadastros
Imports Key.LOG
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Cadastro.BLL.Entidades
Imports System.Data.SqlClient
Imports Key.BLL.Relatorios.RelTipoCorteCenarioBo
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core

Public Class frmInventatio

    ''' <summary>
    ''' Shared by the three MouseDown/MouseMove/MouseUp pairs below so the borderless form can be
    ''' dragged by its picture, label or menu bar; drag is True only between a MouseDown and the
    ''' next MouseUp on any of them.
    ''' </summary>
    Dim drag As Boolean = False
    ''' <summary>
    ''' Horizontal offset of the cursor from the form's left edge, captured on MouseDown so the form
    ''' keeps the same grip point while moving.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer


    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    ''' <summary>
    ''' Reused for every message box; the confirmation logic reads DialogResult from this field, so
    ''' it is reassigned before each ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Built once in Load and reused unchanged as the key for every inventory record written while
    ''' this form is open, with an "IV" prefix in AtualizarInventario and without it in
    ''' AdicionarInvent.
    ''' </summary>
    Dim DiaMesHora As String
    ''' <summary>
    ''' Once set to False by the second question in ControlaGrid, later rows are updated without any
    ''' confirmation box for the rest of the session.
    ''' </summary>
    Dim verMensagemDenovo As Boolean = True

    Dim oFrmGGS As frmConsultaGSS
    Dim oFormProduto As frmConsultaProdutos
    Dim _ObterRelacaoProdutos_2Bo As ObterRelacaoProdutos_2Bo
    Dim _AlterarProduto As AlterarProdutoBo
    Dim _ObterRelacaoGSS As ObterRelacaoGrupoSubGrupoSecaoBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _GRUSUBSEC As GRUSUBSEC
    Dim _produto As PRODUTO
    Private msgLog As String = String.Empty
    Dim _log As KeyLog
    ''' <summary>
    ''' Filled by DadosProdutos; callers read Rows(0) right after the call, so an empty result makes
    ''' that read throw.
    ''' </summary>
    Private dtProduto As New DataTable
    Dim retorno As Boolean
    Dim dv As DataView
    Dim filtro As String
    ''' <summary>
    ''' Row index of the cell that ControlaGrid last handled.
    ''' </summary>
    Dim tonalinha As Integer = 0


#Region "Preparar Formulario"

    ''' <summary>
    ''' Ends a drag started on any of the three drag surfaces.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' New position is cursor minus the grip offset; e.g. cursor X 500 with mousex 40 puts Left at
    ''' 460.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records how far the cursor is from the form's top-left so MouseMove can keep that distance.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag handling as the picture box, for the title label.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag handling for the menu bar panel.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False

    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' AutoGenerateColumns is off, so only designer columns appear; the columns read by name
    ''' elsewhere (CProd, Fisico, Fiscal, FisicoN, FiscalN, Bitola, marcado) must exist there.
    ''' </summary>
    Private Sub PFormataGrid()
        With dgvProdutos
            .AutoGenerateColumns = False
            .ColumnHeadersHeight = 43
            .RowHeadersWidth = 43

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            ' This second GridColor assignment replaces the Blue set above, so Silver is what
            ' shows.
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
    ''' Paints a 1-based row number in each row header, left-padded with zeros to the digit count of
    ''' RowCount; e.g. with 120 rows, row index 4 is drawn as "005".
    ''' </summary>
    Private Sub dgvProdutos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgvProdutos.RowPostPaint
        Try
            Dim linhaRow As String = CStr(e.RowIndex + 1)
            While linhaRow.Length < dgvProdutos.RowCount.ToString().Length
                linhaRow = "0" & linhaRow
            End While
            Dim Fonte As SizeF = e.Graphics.MeasureString(linhaRow, Me.Font)
            ' The header is only widened to fit the text plus 20 pixels, never narrowed.
            If dgvProdutos.RowHeadersWidth < CInt(Fonte.Width + 20) Then
                dgvProdutos.RowHeadersWidth = CInt(Fonte.Width + 20)
            End If
            Dim Brushe As Brush = SystemBrushes.ControlText
            ' The text is drawn 15 pixels in from the row's left and vertically centred: Y plus
            ' (row height minus text height) / 2.
            e.Graphics.DrawString(linhaRow, Me.Font, Brushe, CSng(e.RowBounds.Location.X + 15), e.RowBounds.Location.Y + ((e.RowBounds.Height - Fonte.Height) / 2))
        Catch ex As Exception
            ' Any painting error is shown in a box; the event is raised per row, so a repeating
            ' error can raise repeated boxes.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Derives, from the old values Fisico and Fiscal and the typed values FisicoN and FiscalN of
    ''' row qLinha, the absolute change of each. It writes the new totals to the product, then
    ''' records a log line, an inventory movement and an inventory row.
    ''' </summary>
    Sub AtualizaEstoque(ByVal qLinha As Integer)
        Try
            _produto = New PRODUTO
            Dim oAlterarProduto As New AlterarEstoqueProdutoBo
            'realizar atualizações 
            'atualizar produtos
            Dim codigo As Double = Microsoft.VisualBasic.Val(dgvProdutos.Rows(qLinha).Cells("CProd").Value)
            Dim fiscalQuantidade As Double = 0
            Dim fisicoQuantidade As Double = 0
            ' Starts as entry ("E") and becomes "S" if either the physical or the fiscal count
            ' went down, so a row where physical rose and fiscal fell is recorded as "S".
            Dim tipoMovimento As String = "E"
            Dim estoqueAcresceu As Boolean = False
            ' Example: Fisico 10 and FisicoN 7 take the ElseIf branch, giving tipoMovimento "S"
            ' and fisicoQuantidade 3; equal values leave the quantity at 0 and the flag False.
            If isNumero(dgvProdutos.Rows(qLinha).Cells("FisicoN").Value.ToString) > isNumero(dgvProdutos.Rows(qLinha).Cells("Fisico").Value.ToString) Then
                'aumentou o estoque
                fisicoQuantidade = isNumero(dgvProdutos.Rows(qLinha).Cells("FisicoN").Value.ToString) - isNumero(dgvProdutos.Rows(qLinha).Cells("Fisico").Value.ToString)
                estoqueAcresceu = True
            ElseIf isNumero(dgvProdutos.Rows(qLinha).Cells("FisicoN").Value.ToString) < isNumero(dgvProdutos.Rows(qLinha).Cells("Fisico").Value.ToString) Then
                'diminuiu o estoque
                tipoMovimento = "S"
                fisicoQuantidade = isNumero(dgvProdutos.Rows(qLinha).Cells("Fisico").Value.ToString) - isNumero(dgvProdutos.Rows(qLinha).Cells("FisicoN").Value.ToString)
            End If

            ' Same comparison for the fiscal count, with its own increase flag but the shared
            ' tipoMovimento.
            Dim estoqueAcresceuFiscal As Boolean = False
            If isNumero(dgvProdutos.Rows(qLinha).Cells("FiscalN").Value.ToString) > isNumero(dgvProdutos.Rows(qLinha).Cells("Fiscal").Value.ToString) Then
                'aumentou o estoque
                fiscalQuantidade = isNumero(dgvProdutos.Rows(qLinha).Cells("FiscalN").Value.ToString) - isNumero(dgvProdutos.Rows(qLinha).Cells("Fiscal").Value.ToString)
                estoqueAcresceuFiscal = True
            ElseIf isNumero(dgvProdutos.Rows(qLinha).Cells("FiscalN").Value.ToString) < isNumero(dgvProdutos.Rows(qLinha).Cells("Fiscal").Value.ToString) Then
                'diminuiu o estoque
                tipoMovimento = "S"
                fiscalQuantidade = isNumero(dgvProdutos.Rows(qLinha).Cells("Fiscal").Value.ToString) - isNumero(dgvProdutos.Rows(qLinha).Cells("FiscalN").Value.ToString)
            End If


            ' The product receives the new absolute totals, not the differences.
            _produto.Fisico = isNumero(dgvProdutos.Rows(qLinha).Cells("FisicoN").Value.ToString)
            _produto.Fiscal = isNumero(dgvProdutos.Rows(qLinha).Cells("FiscalN").Value.ToString)
            _produto.CProd = CInt(codigo)
            oAlterarProduto._PRODUTO = _produto

            ' Only a True result from the stock update leads to the log and the two inventory
            ' writes; on False nothing else is recorded and no message is shown.
            retorno = oAlterarProduto.AlterarEstoqueProduto(False, "", Nothing, 0, 0)
            If retorno Then
                _log = New KeyLog
                ' Third argument for KeyLog.Log, built from the user code, user name and the short
                ' date passed through PreparaStringNFe.
                Dim PARADOIS As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' Log text holds before and after values for both stocks, then "|"-separated
                ' application user, Windows user name and current date-time.
                msgLog = "Inventário Rápido de Produto " & CStr(codigo) & " Estoque Físico Anterior : " & CStr(isNumero(dgvProdutos.Rows(qLinha).Cells("Fisico").Value.ToString)) & _
                            ", Estoque Fiscal Anterior : " & CStr(isNumero(dgvProdutos.Rows(qLinha).Cells("Fiscal").Value.ToString)) & _
                            ", Estoque Físico ATUALIZADO para : " & CStr(isNumero(dgvProdutos.Rows(qLinha).Cells("FisicoN").Value.ToString)) & _
                            ", Estoque Fiscal ATUALIZADO para : " & CStr(isNumero(dgvProdutos.Rows(qLinha).Cells("FiscalN").Value.ToString)) & _
                            "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" + Environment.UserName + "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, PARADOIS)
                _log = Nothing
                GC.Collect()

                Dim oAtualizarInventario As New AtualizarInventarioBo
                ' Each call receives the before values, the absolute differences and the after
                ' values, with tipoMovimento as the movement type and "IV" plus DiaMesHora as its
                ' key.
                retorno = oAtualizarInventario.AtualizarInventario(codigo, _
                                                            FormatDateTime(Date.Now, DateFormat.ShortDate), _
                                                            "IV" & DiaMesHora, tipoMovimento, _
                                                            isNumero(dgvProdutos.Rows(qLinha).Cells("Fisico").Value.ToString), _
                                                            isNumero(dgvProdutos.Rows(qLinha).Cells("Fiscal").Value.ToString), _
                                                            fisicoQuantidade, fiscalQuantidade, _
                                                            isNumero(dgvProdutos.Rows(qLinha).Cells("FisicoN").Value.ToString), _
                                                            isNumero(dgvProdutos.Rows(qLinha).Cells("FiscalN").Value.ToString), _
                                                            "")

                oAtualizarInventario = Nothing

                ' Each difference is split into an increase/decrease pair by its flag; e.g. Fisico
                ' 10 → FisicoN 7 sends 0 and 3 for physical, and an unchanged count sends 0 and 0.
                Dim oAdicionarInvent As New AdicionarInventBo
                'Tabela de inventário
                '          `DATA`
                '          `CPROD`
                '          `FISICO_ANTES`
                '          `FISCAL_ANTES`
                '          `CHAVE`
                '          `USUARIO`
                '           `FISICO_DEPOIS`
                '          `FISCAL_DEPOIS`
                retorno = oAdicionarInvent.AdicionarInvent(FormatDateTime(Date.Now, DateFormat.ShortDate), _
                                                           codigo, _
                                                           isNumero(dgvProdutos.Rows(qLinha).Cells("Fisico").Value.ToString), _
                                                           isNumero(dgvProdutos.Rows(qLinha).Cells("Fiscal").Value.ToString), _
                                                           DiaMesHora, _
                                                           usuario.NUsuario, _
                                                           isNumero(dgvProdutos.Rows(qLinha).Cells("FisicoN").Value.ToString), _
                                                           isNumero(dgvProdutos.Rows(qLinha).Cells("FiscalN").Value.ToString), _
                                                           If(estoqueAcresceu, fisicoQuantidade, 0), _
                                                           If(estoqueAcresceu, 0, fisicoQuantidade), _
                                                           If(estoqueAcresceuFiscal, fiscalQuantidade, 0), _
                                                           If(estoqueAcresceuFiscal, 0, fiscalQuantidade), _
                                                           Nothing)

                oAdicionarInvent = Nothing

            End If
        Catch ex As Exception
            ' An exception here is shown in a box; steps that already completed, such as the stock
            ' update or the log, stay in effect.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Shows lblMensagem when the grid is empty, then styles each loaded row. Negative stock is
    ''' shown in red, and rows whose Bitola is "C" are shown as already inventoried. Each row's
    ''' new-count cells are reset.
    ''' </summary>
    Private Sub VerificaDados()
        If dgvProdutos.Rows.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If

        For i = 0 To dgvProdutos.Rows.Count - 1
            ' Stops the whole loop at the first row with an empty code, so that row and every row
            ' after it keep default styling and new-count values.
            If dgvProdutos.Rows(i).Cells("Cprod").Value.ToString = "" Then
                'não posso continuar sem um Cprod preenchido
                Exit Sub
            End If
            If isNumero(dgvProdutos.Rows(i).Cells("Fisico").Value.ToString) < 0 Then
                dgvProdutos.Rows(i).Cells("Fisico").Style.BackColor = Color.Red
                dgvProdutos.Rows(i).Cells("Fisico").Style.ForeColor = Color.White
            End If
            If isNumero(dgvProdutos.Rows(i).Cells("Fiscal").Value.ToString) < 0 Then
                dgvProdutos.Rows(i).Cells("Fiscal").Style.BackColor = Color.Red
                dgvProdutos.Rows(i).Cells("Fiscal").Style.ForeColor = Color.White
            End If
            ' Bitola "C" is the marker written by dgvProdutos_CellClick; here it tints the fiscal
            ' cell green and ticks marcado.
            If dgvProdutos.Rows(i).Cells("Bitola").Value.ToString = "C" Then
                'já foi inventariado
                dgvProdutos.Rows(i).Cells("Fiscal").Style.BackColor = Color.LawnGreen
                dgvProdutos.Rows(i).Cells("Fiscal").Style.ForeColor = Color.Black
                dgvProdutos.Rows(i).Cells("marcado").Value = True
            End If
            ' New counts start at "0,00", so a row committed with only one of the two typed writes
            ' 0 for the other stock.
            dgvProdutos.Rows(i).Cells("FisicoN").Value = "0,00"
            dgvProdutos.Rows(i).Cells("FiscalN").Value = "0,00"
        Next

    End Sub

    ''' <summary>
    ''' Fetches the current user's permissions for module "INVENT", stores them in permissaoUsuario
    ''' and returns them. On any exception the result stays Nothing and a box is shown.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            ' The inner Try gives the permission-specific exception its own message; any other
            ' exception falls to the outer Catch.
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "INVENT", 0)

            Catch ex As ObterPermissaoUsuarioAoModuloExceptions

                frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

    'filtros 

    Enum GSS As Integer
        ''' <summary>
        ''' These numeric values are passed straight to ObterRelacaoGrupoSubGrupoSecao as its
        ''' selector in DadodoGSS.
        ''' </summary>
        GRUPO = 0
        SUBGRUPO = 1
        SECAO = 2
    End Enum
    ''' <summary>
    ''' Opens the group/subgroup/section search dialog in the mode given by otipo. If an id comes
    ''' back, it fills the matching filter box with the id and name and selects the text.
    ''' </summary>
    Public Sub ChamaFormPesquisaGSS(ByVal otipo As GSS)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFrmGGS = New frmConsultaGSS
            oFrmGGS.dtConfigGeral = Me.dtConfigGeral
            oFrmGGS.usuario = usuario
            oFrmGGS.DadosEmpresaLogada = DadosEmpresaLogada


            Select Case otipo
                Case GSS.GRUPO
                    ' oqueBuscar, _idGSS and _nomeGSS are reached through the type name
                    ' frmConsultaGSS, not through oFrmGGS, so the mode and the result pass through
                    ' those members.
                    frmConsultaGSS.oqueBuscar = "GRUPO"
                Case GSS.SUBGRUPO
                    frmConsultaGSS.oqueBuscar = "SUBGRUPO"
                Case GSS.SECAO
                    frmConsultaGSS.oqueBuscar = "SECAO"
            End Select

            ' The wait window is closed before the modal dialog opens, and again in Finally for
            ' errors raised before this line.
            Wait.BLL.Wait.Close()
            oFrmGGS.ShowDialog()
            If Val(frmConsultaGSS._idGSS) > 0 Then
                Select Case otipo
                    Case GSS.GRUPO
                        ' The id is run through ZeroFill with 5, then two spaces and the name are
                        ' added; Relaciona and the key handlers read the id back from the first
                        ' five characters.
                        txtCGru.Text = ZeroFill(frmConsultaGSS._idGSS.ToString(), 5) & "  " & frmConsultaGSS._nomeGSS.ToString()
                        txtCGru.SelectAll()
                        txtCGru.Focus()
                    Case GSS.SECAO
                        txtCSec.Text = ZeroFill(frmConsultaGSS._idGSS.ToString(), 5) & "  " & frmConsultaGSS._nomeGSS.ToString()
                        txtCSec.SelectAll()
                        txtCSec.Focus()
                    Case GSS.SUBGRUPO
                        txtCSub.Text = ZeroFill(frmConsultaGSS._idGSS.ToString(), 5) & "  " & frmConsultaGSS._nomeGSS.ToString()
                        txtCSub.SelectAll()
                        txtCSub.Focus()
                End Select
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            'ocultar progresso
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one group, subgroup or section by idGSS and writes its code and name into the
    ''' matching filter box in the same five-character-id format as the search dialog.
    ''' </summary>
    Public Sub DadodoGSS(ByVal bytOque As GSS, ByVal idGSS As Integer)
        Try
            Dim tipoString As String
            Dim pos As Integer
            Dim rotulo As String
            Dim Nom As String
            Dim Cod As String

            If bytOque = GSS.GRUPO Then
                tipoString = " do GRUPO selecionado "
                pos = 0
                rotulo = "Grupo Código :"
                ' Nom holds the code column and Cod the name column, so ZeroFill is applied to the
                ' code below.
                Nom = "CGRU"
                Cod = "NGRU"
            ElseIf bytOque = GSS.SUBGRUPO Then
                tipoString = " do SUBGRUPO selecionado"
                pos = 1
                rotulo = "SubGrupo Código :"
                Nom = "CSUB"
                Cod = "NSUB"
            Else
                tipoString = " da SEÇÃO selecionada"
                pos = 2
                rotulo = "Seção Código :"
                Nom = "CSEC"
                Cod = "NSEC"
            End If

            _ObterRelacaoGSS = New ObterRelacaoGrupoSubGrupoSecaoBo

            Dim dtGSS As New DataTable
            _GRUSUBSEC = New GRUSUBSEC
            _GRUSUBSEC.Id = idGSS
            _GRUSUBSEC.nOme = ""
            _ObterRelacaoGSS._GRUSUBSEC = _GRUSUBSEC

            dtGSS = _ObterRelacaoGSS.ObterRelacaoGrupoSubGrupoSecao(bytOque)

            ' A missing or empty result is raised as the lookup-specific exception, so it lands in
            ' the first Catch with the support message.
            If dtGSS Is Nothing OrElse dtGSS.Rows.Count = 0 Then

                Throw New ObterRelacaoGrupoSubGrupoSecaoExceptions
            End If
            Select Case bytOque
                Case GSS.GRUPO
                    txtCGru.Text = ZeroFill(dtGSS.Rows(0)(Nom).ToString(), 5) & "  " & dtGSS.Rows(0)(Cod).ToString()
                Case GSS.SUBGRUPO
                    txtCSub.Text = ZeroFill(dtGSS.Rows(0)(Nom).ToString(), 5) & "  " & dtGSS.Rows(0)(Cod).ToString()
                Case GSS.SECAO
                    txtCSec.Text = ZeroFill(dtGSS.Rows(0)(Nom).ToString(), 5) & "  " & dtGSS.Rows(0)(Cod).ToString()
            End Select
        Catch ex As ObterRelacaoGrupoSubGrupoSecaoExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros de Grupo/SubGrupo e Seção em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoGSS = Nothing

            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the product search dialog with this form's configuration, user, company and
    ''' connection. If a product is picked, it fills code and name, reloads it through DadosProdutos
    ''' and takes its Ref from dtProduto.
    ''' </summary>
    Public Sub ChamaFormPesquisaProduto()
        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormProduto = New frmConsultaProdutos
            oFormProduto.dtConfigGeral = Me.dtConfigGeral
            oFormProduto.usuario = usuario
            oFormProduto.DadosEmpresaLogada = DadosEmpresaLogada
            oFormProduto.LinhaConexao = Me.LinhaConexao

            Wait.BLL.Wait.Close()

            oFormProduto.ShowDialog()

            ' Val of the returned code must be above 0, so a closed dialog with no pick leaves the
            ' boxes untouched.
            If Val(oFormProduto._CProd) > 0 Then

                txtCProd.Text = oFormProduto._CProd.ToString()
                txtNProd.Text = oFormProduto._NProd.ToString()
                DadosProdutos(oFormProduto._CProd)
                ' If DadosProdutos failed, dtProduto may be empty and Rows(0) throws into the
                ' Catch below.
                txtRef.Text = dtProduto.Rows(0)("Ref").ToString.Trim

            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            'ocultar progresso
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Queries a single product by code with the group, subgroup and section filters set to 0 and
    ''' replaces dtProduto with the result; errors are shown here and not passed to the caller.
    ''' </summary>
    Public Sub DadosProdutos(ByVal Cprod As Integer)
        Try

            Dim oObterRelacaoProdutos As New ObterRelacaoProdutos_2Bo

            dtProduto = oObterRelacaoProdutos.ObterRelacaoProdutos(LinhaConexao, "", Cprod, "", "", "", "", "M", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

            oObterRelacaoProdutos = Nothing

            GC.Collect()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the grid from the product code box and the three filter boxes, then restyles the
    ''' rows and puts the cursor on the first row.
    ''' </summary>
    Public Sub Relaciona()
        Try
            '____MONTANDO A DATASOURCE
            Dim dtProd As New DataTable
            ' Binding an empty table first clears the grid, so a failed query leaves it empty
            ' instead of showing the previous list.
            dgvProdutos.DataSource = dtProd
            Dim CProd As Integer = Val(txtCProd.Text.Trim)
            ' Only the first five characters are read, matching the "00012  NAME" format written
            ' by the lookups; a blank box gives 0 through Val.
            Dim idGRU As Integer = Val(ExtencaoSolar.Left(txtCGru.Text.Trim, 5))
            Dim idSUB As Integer = Val(ExtencaoSolar.Left(txtCSub.Text.Trim, 5))
            Dim idSEC As Integer = Val(ExtencaoSolar.Left(txtCSec.Text.Trim, 5))

            Dim ocon As New ObterRelacaoProdutos_2Bo
            dtProd = ocon.ObterRelacaoProdutos(LinhaConexao, "", CProd, "", "", "", "", "M", idGRU, idSUB, idSEC, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

            dgvProdutos.DataSource = dtProd
            ocon = Nothing

            'FIM DA MONTAGEM DO DATAGRIDVIEW 
            GC.Collect()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            'verificar situação do estoque de cada produto
            VerificaDados()
            'Preparar para edição ja na primeira linha
            Try
                ' Column index 5 of row 0 is the first cell edited; on an empty grid the
                ' assignment throws and the empty Catch ignores it.
                dgvProdutos.CurrentCell = dgvProdutos(5, 0)
                dgvProdutos.Focus()
            Catch ex As Exception

            End Try

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Steps Opacity through 0, 0.5 and 1.0 with a repaint and a 2 ms pause each; the next value,
    ''' 1.5, exceeds 1.1 and ends the loop.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double = 0.0
        Do While ((i <= 1.1))
            Opacity = i
            Refresh()
            System.Threading.Thread.Sleep(2)
            i = (i + 0.5)
        Loop
    End Sub

    ''' <summary>
    ''' Centres on the primary screen; e.g. a screen 1080 high and a form 600 high gives Top 240.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Takes the working-area size of the screen containing the form's current location, then
    ''' places the form at (0,0) and keeps it above other windows.
    ''' </summary>
    Private Sub Maximizar()
        'Maximiza a tela usando a área de trabalho do monitor onde o formulário está
        Dim tela As Screen = Screen.FromPoint(Me.Location)
        Me.Size = tela.WorkingArea.Size
        Me.Location = Point.Empty
        Me.TopMost = True
        txtCProd.Focus()

    End Sub

    ''' <summary>
    ''' Prepares the grid and labels, loads permissions, fades in and maximises. It then arms tm1
    ''' and builds the session key DiaMesHora and the configuration view.
    ''' </summary>
    Private Sub frmInventario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This is a shared setting, so cross-thread control access stops being checked for every
        ' control in the process, not only this form.
        Control.CheckForIllegalCrossThreadCalls = False
        PFormataGrid()
        VerificaDados()
        ' usuario must be set before the form is shown; this line is outside any Try.
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim VERSAO = My.Application.Info.Version
            ' If DadosEmpresaLogada is Nothing the concatenation throws and the Catch shows the
            ' version alone.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString()
        End Try

        ChecarPermissaoUsuarioModulo()

        fade_in()
        Maximizar()
        tm1.Enabled = True
        ' DiaMesHora keeps the digits of the current general date-time string, takes the first
        ' nine and zero-fills to nine characters, so its content follows the culture's date
        ' format.
        DiaMesHora = ExtencaoSolar.ZeroFill(ExtencaoSolar.Left(ExtencaoSolar.PegaNUmerodeumaString(FormatDateTime(Date.Now, DateFormat.GeneralDate)), 9).ToString, 9)

        dv = New DataView(dtConfigGeral)

    End Sub

    ''' <summary>
    ''' One-shot: the timer disables itself and moves focus to the product code box after Load has
    ''' finished.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtCProd.Focus()
    End Sub

#Region "__Controles Fim Tela__"


    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        ' Disposing closes and releases the form directly.
        Me.Dispose()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region


#Region "FORMATAR TELA"

    ''' <summary>
    ''' Enter on an empty box opens the product search; otherwise the text is read as a product
    ''' code. Either way the grid is then reloaded through Button9_Click.
    ''' </summary>
    Private Sub txtCProd_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCProd.KeyDown
        Dim _Cprod As Integer
        If e.KeyCode = Keys.Enter Then
            If txtCProd.Text.Trim = "" Then
                Try
                    ChamaFormPesquisaProduto()
                    Button9_Click(Nothing, Nothing)
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' The typed text must convert with CInt, and the product must exist for
                ' dtProduto.Rows(0) to be read.
                _Cprod = CInt(txtCProd.Text.Trim)
                DadosProdutos(_Cprod)
                txtRef.Text = dtProduto.Rows(0)("Ref").ToString.Trim
                txtNProd.Text = dtProduto.Rows(0)("NProd").ToString.Trim
                Button9_Click(Nothing, Nothing)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Enter with a positive id in the first five characters looks that group up directly; a blank
    ''' box or a non-positive id opens the search instead. The grid is not reloaded here.
    ''' </summary>
    Private Sub txtCGru_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCGru.KeyDown
        If e.KeyCode = Keys.Enter Then

            Dim idGSS As Integer = 0
            If txtCGru.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCGru.Text.Trim, 5)) > 0 Then
                        idGSS = Val(ExtencaoSolar.Left(txtCGru.Text.Trim, 5))
                        DadodoGSS(GSS.GRUPO, idGSS)
                    Else
                        ChamaFormPesquisaGSS(GSS.GRUPO)
                    End If

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaGSS(GSS.GRUPO)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow as the group box, for the subgroup filter.
    ''' </summary>
    Private Sub txtCSub_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCSub.KeyDown
        If e.KeyCode = Keys.Enter Then

            Dim idGSS As Integer = 0
            If txtCSub.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCSub.Text.Trim, 5)) > 0 Then
                        idGSS = Val(ExtencaoSolar.Left(txtCSub.Text.Trim, 5))
                        DadodoGSS(GSS.SUBGRUPO, idGSS)
                    Else
                        ChamaFormPesquisaGSS(GSS.SUBGRUPO)
                    End If

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaGSS(GSS.SUBGRUPO)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow for the section filter, but the grid is reloaded afterwards, even when the search
    ''' was cancelled.
    ''' </summary>
    Private Sub txtCSec_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCSec.KeyDown
        If e.KeyCode = Keys.Enter Then

            Dim idGSS As Integer = 0
            If txtCSec.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCSec.Text.Trim, 5)) > 0 Then
                        idGSS = Val(ExtencaoSolar.Left(txtCSec.Text.Trim, 5))
                        DadodoGSS(GSS.SECAO, idGSS)
                    Else
                        ChamaFormPesquisaGSS(GSS.SECAO)
                    End If

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaGSS(GSS.SECAO)
            End If
            Relaciona()
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Relaciona()
    End Sub
#End Region

#Region "TRATAMENTO DO GRID DE PRODUTOS"
    ''' <summary>
    ''' Runs when an edit is committed by key or by ending the cell edit. Columns below 6 arm
    ''' Timer1, which moves the cursor on. Column 6 and above commits the row through
    ''' AtualizaEstoque, after confirmation unless verMensagemDenovo is False.
    ''' </summary>
    Public Sub ControlaGrid()
        Try
            Dim colIndex As Integer = dgvProdutos.CurrentCell.ColumnIndex
            Dim rowIndex As Integer = dgvProdutos.CurrentCell.RowIndex
            tonalinha = rowIndex
            If colIndex < 6 Then
                Timer1.Enabled = True
            End If

            If colIndex >= 6 Then
                'coluna de inventário
                If verMensagemDenovo Then
                    ' The first box confirms this row; No or any other answer skips the update.
                    frmModalGlobal = New MetroMessageBox("Preste Atenção !!!", "Deseja Realmente inventariar o Produto selecionado para quantidade Informada neste Campo ?", 5, 0, "", "", False, False, "")

                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.Yes
                            'validações
                            If verMensagemDenovo = True Then
                                ' The second box only decides whether later rows are asked again;
                                ' this row is updated whichever answer is chosen.
                                frmModalGlobal = New MetroMessageBox("A Escolha é SUA !!!", "Deseja Continuar vendo a mensagem anterior neste Inventário ?", 5, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()

                                Select Case frmModalGlobal.DialogResult
                                    Case Windows.Forms.DialogResult.No
                                        verMensagemDenovo = False
                                    Case Else
                                        'não faz nada apenas sai fora
                                End Select
                            End If
                            AtualizaEstoque(rowIndex)
                        Case Else
                            'não faz nada apenas sai fora
                    End Select
                Else
                    'altera sem pedir confirmação
                    AtualizaEstoque(rowIndex)
                End If

                'Preparar para edição a proxima linha tb 
                dgvProdutos.Focus()
                Try
                    ' Moves to column 5 of the next row; on the last row the index is out of range
                    ' and the empty Catch ignores it.
                    dgvProdutos.CurrentCell = dgvProdutos(5, rowIndex + 1)
                Catch ex As Exception

                End Try
            End If

            'colocar ,00 se apagou algo ( não irá ocorre nunca)
            dgvProdutos.Rows(rowIndex).Cells("FisicoN").Value = FormatNumber(dgvProdutos.Rows(rowIndex).Cells("FisicoN").Value, 2)
            dgvProdutos.Rows(rowIndex).Cells("FiscalN").Value = FormatNumber(dgvProdutos.Rows(rowIndex).Cells("FiscalN").Value, 2)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' SuppressKeyPress stops the grid's own Enter/Tab navigation, leaving cursor movement to
    ''' ControlaGrid and Timer1.
    ''' </summary>
    Private Sub dgvProdutos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvProdutos.KeyDown
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Tab Then
            e.SuppressKeyPress = True
            ControlaGrid()
        End If
    End Sub

    ''' <summary>
    ''' Skips header cells and the new-row placeholder; the code check uses CurrentRow, not
    ''' e.RowIndex.
    ''' </summary>
    Private Sub dgvProdutos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso _
           e.ColumnIndex >= 0 Then
            If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value IsNot Nothing Then
                ControlaGrid()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A click on column 7 of an unticked row ticks marcado at once, then asks. Yes writes Bitola
    ''' "C" to the product through AlterarProdutoBo, and any other answer unticks the box again.
    ''' </summary>
    Private Sub dgvProdutos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellClick
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso _
               e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 7 Then
                Dim tick As Boolean = False
                tick = CBool(dgvProdutos.Rows(e.RowIndex).Cells("marcado").Value)
                ' Rows already ticked are ignored, so the mark cannot be cleared from this grid.
                If Not tick Then
                    dgvProdutos.Rows(e.RowIndex).Cells("marcado").Value = True
                    frmModalGlobal = New MetroMessageBox("Preste Atenção !!!", "ATENÇÃO !!! Se Clicar aqui e Se o produto NÃO ESTIVER com essa opção Marcada, você Estará definindo este item como inventariado/contado/conferido não poderá desfazer esta operação. " & Chr(13) & Chr(10) & "É isso mesmo que deseja fazer ?", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.Yes
                            'atualizar tabela produto coluna bitola campo C para ficar marcado inventariado contado conferido
                            Dim oAlterarProd As New AlterarProdutoBo
                            Try
                                _produto = New PRODUTO
                                _produto.Bitola = "C"
                                _produto.CProd = CInt(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value.ToString)
                                oAlterarProd._PRODUTO = _produto
                                retorno = oAlterarProd.AlterarProduto()

                                ' A False result is turned into an exception so it is shown by the
                                ' same Catch; the box stays ticked in that case.
                                If retorno Then
                                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Arquivo atualização realizada com Sucesso !!!", 0, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                Else
                                    Throw New Exception("Não conseguimos concluir a atualualização !!!")

                                End If

                            Catch ex As Exception
                                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            Finally
                                oAlterarProd = Nothing
                            End Try
                        Case Else
                            dgvProdutos.Rows(e.RowIndex).Cells("marcado").Value = False
                    End Select
                End If
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' One-shot cursor move armed by ControlaGrid. From column 5 the target is column 6 one row up,
    ''' e.g. cell (5,4) becomes (6,3). From other columns it is the next column on the same row. An
    ''' invalid target throws and is ignored.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try

            Timer1.Enabled = False
            dgvProdutos.Focus()

            If dgvProdutos.CurrentCell.ColumnIndex = 5 Then
                'estamos na coluna 6 não é possivel abaixo por isso sobe uma linha na coluna 7 (inventário)
                dgvProdutos.CurrentCell = dgvProdutos(dgvProdutos.CurrentCell.ColumnIndex + 1, dgvProdutos.CurrentCell.RowIndex - 1)

            Else
                'colocar 1 coluna a frente manter linha atual
                dgvProdutos.CurrentCell = dgvProdutos(dgvProdutos.CurrentCell.ColumnIndex + 1, dgvProdutos.CurrentCell.RowIndex)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCProd_TextChanged(sender As Object, e As EventArgs) Handles txtCProd.TextChanged

    End Sub

    ''' <summary>
    ''' Handling this event keeps the grid from showing its default data-error dialog; the empty Try
    ''' leaves such errors without any message.
    ''' </summary>
    Private Sub dgvProdutos_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvProdutos.DataError

        Try

        Catch ex As Exception

        End Try

    End Sub
End Class
