' Lets the user split a service order's service value among technicians. Each assignment is kept
' in two places: the public list ListaTecniCoseServicos, which is tagged by LinhaID, and the grid
' dgTecnicos, which shows only the current LinhaID. Adding, loading and deleting all update the
' grid and then call CalcRateio, which subtracts the grid total from txtTServ to get the balance
' in txtSaldo, and that balance gates further additions. Load reads usuario and
' DadosEmpresaLogada, so those public fields must be set before the form is shown. Button1 hides
' the form so the caller can read the list and temDados, while the close button asks for
' confirmation and drops this line's entries.
Imports Loguin.Entidades
Imports Cadastro.BLL
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Wait.BLL


Public Class frmTecnicosOS
#Region "Controles Moviment Form"
    ''' <summary>
    ''' All three drag surfaces (PictureBox1, NsLabel1, SolarBarraMenu) share these fields. On mouse
    ''' down, mousex and mousey keep the cursor's offset from the form's top-left corner, so the
    ''' grabbed point stays under the cursor while dragging.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Example: with Left = 100 and the cursor at X = 130, mousex becomes 30. If the cursor then
    ''' moves to 180, MouseMove sets Left to 150.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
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
    ''' The handler is named after a panel but is wired to SolarBarraMenu. It follows the same
    ''' pattern as the other two surfaces.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Column 3 is the delete column handled in dgTecnicos_CellClick. Leaving a cell in it restores
    ''' the black trash icon. The guards skip header cells (index -1) and the new-row placeholder.
    ''' </summary>
    Private Sub dgTecnicos_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgTecnicos.CellMouseLeave
        If e.RowIndex >= 0 AndAlso Not dgTecnicos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 3 Then
                dgTecnicos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If
        End If
    End Sub
    ''' <summary>
    ''' Entering a column-3 cell swaps in the red trash icon, which pairs with the leave handler
    ''' above.
    ''' </summary>
    Private Sub dgTecnicos_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgTecnicos.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not dgTecnicos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 3 Then
                dgTecnicos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If
        End If
    End Sub
    ''' <summary>
    ''' Paints a 1-based row number in the row header, zero-padded to the digit count of RowCount.
    ''' Example: with 12 rows, the row at index 4 shows "05". The header only ever grows, to the
    ''' text width plus 20, and never shrinks. Painting errors are swallowed so they cannot break
    ''' grid rendering.
    ''' </summary>
    Private Sub dgVolumes_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgTecnicos.RowPostPaint
        Try
            Dim mypenses As String = (e.RowIndex + 1).ToString()
            While mypenses.Length < dgTecnicos.RowCount.ToString().Length
                mypenses = "0" + mypenses
            End While

            Dim sZise As SizeF = e.Graphics.MeasureString(mypenses, Me.Font)
            If dgTecnicos.RowHeadersWidth < CInt(sZise.Width + 20) Then
                dgTecnicos.RowHeadersWidth = CInt(sZise.Width + 20)
            End If

            Dim mybrush As Brush = SystemBrushes.ControlText
            ' The number is drawn 15 pixels in from the row's left edge. It is centred vertically
            ' with top + (row height - text height) / 2.
            e.Graphics.DrawString(mypenses, Me.Font, mybrush, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + (e.RowBounds.Height - sZise.Height) / 2)
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Variaveis e Entidades"
    ''' <summary>
    ''' One message-box instance is re-created for each prompt. Its DialogResult is read right after
    ''' ShowDialog to branch on Yes or No.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim _looOut As Boolean
    ''' <summary>
    ''' Holds the result of the last add or delete call to the business layer.
    ''' TratoServicosTecnicoOS returns it, so it keeps its previous value if that call throws before
    ''' assigning.
    ''' </summary>
    Dim retorno As Boolean

    'Calculo dos Rateios
    Dim totalSaldoRateio As Double = 0.0
    ''' <summary>
    ''' Scratch entry that is re-created with New before each Add, so every list element is a
    ''' distinct object.
    ''' </summary>
    Dim TecniCoseServicos As New ListaTecnicosEServicosOS

    'Cliente
    Dim _Pessoa As Pessoa
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    Dim _Cliente As Cliente
    'Formulario de Consulta Personalizado

    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    '=============================================================================================
    '   EXCLUIR TECNICO DO SERVIÇO
    Dim _ExcluirServicosTecnico As ExcluirServicosTecnicoBo
    '   Obter as informções dos Serviços e Técnicos que prestaram o Serviço.
    Dim _ObterServicos_Tecnico As ObterServicos_TecnicoBo
    '------------------------------------------------------------------------------------------

    Dim _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim _DadosChave As ObterValorChaveConfigBo
    Dim _log As KeyLog

    ''' <summary>
    ''' dtPessoa is reset whenever the technician text is cleared. dtServicosTec is overwritten by
    ''' every relacionaServicosTecnico call and read immediately afterwards by its callers.
    ''' </summary>
    Dim dtPessoa As New DataTable
    Dim dtServicosTec As New DataTable

    '--------------------------------------------------------------------
    '   LANCAR OS TECNICOS DO SERVIÇO 
    Dim _ADicionaServicosTecnoco As AdicionarTecnico_ServicoBo
    Dim _AlteraServiçosTecnico As AlterarTecnico_ServicoBo

    ''' <summary>
    ''' Can hold entries for several service lines at once. This form filters it by LinhaID when
    ''' loading, and FormClosing removes only the current line's entries.
    ''' </summary>
    Public ListaTecniCoseServicos As New List(Of ListaTecnicosEServicosOS)
    Public txtcliente As String
    Public dtVeiculos As DataTable
    Dim msgLog As String = String.Empty
    ''' <summary>
    ''' Tags every entry this form creates or loads, and selects which list entries are shown on
    ''' load.
    ''' </summary>
    Public LinhaID As Integer = 0
    ''' <summary>
    ''' True only when the close button triggered the close. FormClosing asks for confirmation and
    ''' clears entries only in that case.
    ''' </summary>
    Public fechou As Boolean = False
    ''' <summary>
    ''' Set when the form is hidden or closed, to tell whether any technician data remains.
    ''' </summary>
    Public temDados As Boolean = False
    Public toPesquisando As Boolean = False
    Public executavelUninfe As String

    Public _pathApp, LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public permissaoUsuario, dtConfigGeral As DataTable

    ''' <summary>
    ''' When either flag is true, deleting a grid row also deletes the stored record, and the delete
    ''' prompt adds a warning. When toRepetindo is true, Button1 also persists the first grid row.
    ''' </summary>
    Public ToEditandoItem As Boolean = False
    Public toRepetindo As Boolean = False
    ''' <summary>
    ''' When set, the date is passed as both the start and the end of the query's emission-date
    ''' filter.
    ''' </summary>
    Public dtEmissaoOS As Date? = Nothing
    ''' <summary>
    ''' Service code used by BuscaTecnicosServicoSelecionado_RELACAO to load every technician stored
    ''' for that service.
    ''' </summary>
    Public oCServ As Integer = 0
#End Region

    ''' <summary>
    ''' Shows the placeholder label lblProdutosVenda only while the grid has no rows.
    ''' </summary>
    Public Sub VerificaGrid()
        If dgTecnicos.Rows.Count > 0 Then
            lblProdutosVenda.Visible = False

        Else
            lblProdutosVenda.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Turning off AutoGenerateColumns keeps the designer columns (id, aLinhaID, CTec, VServ,
    ''' CServ, NTec), which the rest of the form addresses by name. GridColor is assigned twice, and
    ''' Silver is the value that remains.
    ''' </summary>
    Public Sub PFormataGridView()
        With dgTecnicos
            'Cabeçalho
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            'Celulas
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption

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
    ''' Adds one technician to both the grid and the list from the input boxes. btnDigitalizar_Click
    ''' validates the inputs first. Codes are read from the first five characters of the text and
    ''' the name from character 6 onward. Example: "00042  JOAO" gives CTec 42 and NTec "JOAO". The
    ''' amount is rounded to two decimals.
    ''' </summary>
    Public Sub AdicionarLinhaNoGrid()
        ' Add Linha no Grid
        With dgTecnicos
            Dim vLinha As Integer = .Rows.Add()

            ' New rows start with id 0. BuscaTecnicosServicoSelecionado_ID replaces this with the
            ' stored ID when it finds a matching record.
            .Rows(vLinha).Cells("id").Value = 0
            .Rows(vLinha).Cells("aLinhaID").Value = LinhaID
            .Rows(vLinha).Cells("CTec").Value = Val(ExtencaoSolar.Left(txtTecnico.Text.Trim, 5))
            .Rows(vLinha).Cells("VServ").Value = FormatNumber(isNumero(txtPercent.Text.Trim), 2)
            .Rows(vLinha).Cells("CServ").Value = Val(ExtencaoSolar.Left(txtServico.Text.Trim, 5))
            .Rows(vLinha).Cells("NTec").Value = LTrim(RTrim(Mid(txtTecnico.Text.Trim, 6, 100).ToString().Trim()))

            TecniCoseServicos = New ListaTecnicosEServicosOS
            TecniCoseServicos.LinhaID = LinhaID
            TecniCoseServicos.ID = 0
            TecniCoseServicos.CServ = Val(ExtencaoSolar.Left(txtServico.Text.Trim, 5))
            TecniCoseServicos.CTec = Val(ExtencaoSolar.Left(txtTecnico.Text.Trim, 5))
            TecniCoseServicos.NClifor = LTrim(RTrim(Mid(txtTecnico.Text.Trim, 6, 100).ToString().Trim()))
            TecniCoseServicos.VServ = FormatNumber(isNumero(txtPercent.Text.Trim), 2)
            TecniCoseServicos.nServ = txtServico.Text.Trim
            TecniCoseServicos.Doc = txtOS.Text.Trim
            ListaTecniCoseServicos.Add(TecniCoseServicos)

        End With

        ' The balance must be recomputed after every change to the grid, because
        ' btnDigitalizar_Click checks txtSaldo before allowing the next addition.
        CalcRateio()


        Call VerificaGrid()
    End Sub

    ''' <summary>
    ''' Removes every row whose cTec cell has a value. After each RemoveAt the scan restarts from
    ''' index 0, because the indices shift. The loop ends once a full pass finds nothing to remove,
    ''' and rows with an empty cTec are kept. Errors are swallowed.
    ''' </summary>
    Public Sub LimpaGridTudo()
        Try
TOP:
            For x As Integer = 0 To dgTecnicos.RowCount - 1
                If dgTecnicos.Rows(x).Cells("cTec").Value IsNot Nothing Then
                    dgTecnicos.Rows.RemoveAt(x)
                    GoTo TOP
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the list entries whose LinhaID matches the current one, without
    ''' adding anything to the list. For each entry it queries stored records by service and
    ''' technician and puts the first match's ID into the id cell. An exception stops the remaining
    ''' rows silently, and the totals are still recomputed afterwards.
    ''' </summary>
    Public Sub BuscaTecnicosServicoSelecionado_ID()
        LimpaGridTudo()
        With dgTecnicos
            Dim lstVeic As System.Collections.Generic.List(Of ListaTecnicosEServicosOS)
            Dim lstvei As ListaTecnicosEServicosOS
            Try
                lstVeic = (From p In ListaTecniCoseServicos
                           Where p.LinhaID = LinhaID
                           Select p).ToList()

                If lstVeic.Count > 0 Then
                    For Each lstvei In lstVeic
                        Dim vLinha As Integer = .Rows.Add()
                        .Rows(vLinha).Cells("id").Value = 0
                        .Rows(vLinha).Cells("CTec").Value = Val(lstvei.CTec)
                        .Rows(vLinha).Cells("VServ").Value = FormatNumber(lstvei.VServ, 2)
                        .Rows(vLinha).Cells("CServ").Value = Val(lstvei.CServ)
                        .Rows(vLinha).Cells("NTec").Value = lstvei.NClifor

                        Call relacionaServicosTecnico(Val(lstvei.CServ), Val(lstvei.CTec))
                        If dtServicosTec.Rows.Count > 0 Then
                            .Rows(vLinha).Cells("id").Value = dtServicosTec.Rows(0)("ID").ToString.Trim
                        End If

                    Next
                End If
            Catch ex As Exception

            End Try
        End With

        Call CalcRateio()
        Call VerificaGrid()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database for service oCServ. The technician code defaults to 0
    ''' here. Each returned row is appended to both the grid and the list, tagged with the current
    ''' LinhaID and the current service and OS text.
    ''' </summary>
    Public Sub BuscaTecnicosServicoSelecionado_RELACAO()
        LimpaGridTudo()

        With dgTecnicos
            Try
                ' Fills dtServicosTec, which the loop below reads. If the query fails, the table
                ' still holds the result of the previous call.
                Call relacionaServicosTecnico(oCServ)

                For Each vLinha As DataRow In dtServicosTec.Rows
                    Dim vLin As Integer = .Rows.Add()

                    .Rows(vLin).Cells("id").Value = vLinha("ID")
                    .Rows(vLin).Cells("CTec").Value = Val(vLinha("CTec"))
                    .Rows(vLin).Cells("VServ").Value = FormatNumber(vLinha("VServ"), 2)
                    .Rows(vLin).Cells("CServ").Value = Val(vLinha("CServ"))
                    .Rows(vLin).Cells("NTec").Value = vLinha("NTec")

                    TecniCoseServicos = New ListaTecnicosEServicosOS
                    TecniCoseServicos.LinhaID = LinhaID
                    TecniCoseServicos.ID = vLinha("ID")
                    TecniCoseServicos.CServ = Val(vLinha("CServ"))
                    TecniCoseServicos.CTec = Val(vLinha("CTec"))
                    TecniCoseServicos.NClifor = vLinha("NTec")
                    TecniCoseServicos.VServ = FormatNumber(vLinha("VServ"), 2)
                    TecniCoseServicos.nServ = txtServico.Text.Trim
                    TecniCoseServicos.Doc = txtOS.Text.Trim
                    ListaTecniCoseServicos.Add(TecniCoseServicos)
                Next
            Catch ex As Exception

            End Try
        End With
        Call CalcRateio()
        Call VerificaGrid()

    End Sub

    'Verifica o Percentual ja Atribuido ao Tecniso para o Serviço Solicitado
    Public Sub relacionaServicosTecnico(ByVal _oCServ As Integer, Optional ByVal _oCtec As Integer = 0)
        ' Queries the technician records for the OS in txtOS, filtered by service code and
        ' technician code (0 when omitted) and by the optional emission date. The result goes into
        ' dtServicosTec for the caller to read. Errors are shown in a message box and not
        ' rethrown, so callers continue with the earlier table.
        Try
            _ObterServicos_Tecnico = New ObterServicos_TecnicoBo()

            Dim _ObarTecnico As String = ""
            Dim _OVServ As Double = 0
            Dim _OCMotivo As String = ""
            Dim _ODoc As String = txtOS.Text.Trim
            Dim _ONRef As String = ""
            Dim _ONCarga As String = ""
            Dim _ioCServ As Integer = _oCServ
            Dim _ioCtec As Integer = _oCtec
            Dim _ioCVeic As Integer = 0
            Dim _ioCMani As Integer = 0
            Dim _iTipo_Data_Emissao As Boolean? = Nothing

            Dim _idDataEmissaoD As Date? = Nothing
            ' Passing the date through a short-date string drops the time of day, so the filter
            ' covers the whole calendar day.
            If Me.dtEmissaoOS.HasValue Then
                _idDataEmissaoD = FormatDateTime(dtEmissaoOS.Value, DateFormat.ShortDate)
            End If

            dtServicosTec = _ObterServicos_Tecnico.ObterServicos_Tecnico(_idDataEmissaoD, _idDataEmissaoD, _ioCtec, _ObarTecnico, _ODoc, _iTipo_Data_Emissao,
                                             _ioCServ, _ioCVeic, _ioCMani, 0, _ONRef, _ONCarga, _OVServ, 0, "")
        Catch ex As ObterRelacaoFaturaExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.", , , , , False)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, , , , , False)
            frmModalGlobal.ShowDialog()

        Finally
            _ObterServicos_Tecnico = Nothing
        End Try
    End Sub

    'Calcul o saldo para Rateio
    Public Sub CalcRateio()

        ' Sums VServ over the rows that have a CTec and shows txtTServ minus that sum in txtSaldo.
        ' Example: a service total of 300 with rows of 100 and 150 gives a balance of 50,00.
        ' Finally runs even after an error, so the balance then reflects a partial sum.
        Dim Total As Double = 0.0
        Try

            For x As Integer = 0 To dgTecnicos.RowCount - 1
                If dgTecnicos.Rows(x).Cells("CTec").Value IsNot Nothing Then
                    Total = Total + isNumero(dgTecnicos.Rows(x).Cells("VServ").Value.ToString)
                End If
            Next
        Catch ex As Exception

        Finally
            totalSaldoRateio = Total
            txtSaldo.Text = FormatNumber(isNumero(txtTServ.Text.Trim) - totalSaldoRateio, 2)
        End Try
    End Sub

    'Adicionar o serviços por Tecnico
    Public Function TratoServicosTecnicoOS() As Boolean

        ' Persists only the first grid row. It sends the service, the technician, the client code
        ' from the first five characters of txtcliente, the vehicle code from the first row of
        ' dtVeiculos (or 0), the OS number, the two-decimal value, a flag and today's date. When
        ' the call succeeds, it appends an audit line under the LOG folder of _pathApp. Errors are
        ' shown in a message box, and the method returns retorno.
        Try
            _ADicionaServicosTecnoco = New AdicionarTecnico_ServicoBo
            _AlteraServiçosTecnico = New AlterarTecnico_ServicoBo
            Dim xCFOP As Boolean = True
            Dim _ioCVeic As Integer = 0

            If dtVeiculos IsNot Nothing Then
                If dtVeiculos.Rows.Count > 0 Then
                    _ioCVeic = Val(dtVeiculos.Rows(0)("CVeic").ToString.Trim)
                End If
            End If

            ' OS numbers that start with "OA" send False as the flag argument. All other OS
            ' numbers send True.
            If ExtencaoSolar.Left(txtOS.Text.Trim, 2) = "OA" Then
                xCFOP = False
            End If

            retorno = _ADicionaServicosTecnoco.AdicionarTecnico_Servico(Val(dgTecnicos.Rows(0).Cells("Cserv").Value.ToString), Val(dgTecnicos.Rows(0).Cells("CTec").Value.ToString), Val(ExtencaoSolar.Left(txtcliente.ToString, 5)), _ioCVeic, 0, txtOS.Text.Trim,
                                                                        FormatNumber(isNumero(dgTecnicos.Rows(0).Cells("VServ").Value.ToString), 2), IIf(xCFOP, True, False), FormatDateTime(Date.Now, DateFormat.ShortDate))
            If retorno Then

                _log = New KeyLog()
                ' The log user key is built from the user code, the user name and today's date
                ' processed by PreparaStringNFe.
                Dim _user As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
                msgLog = "Incluiu Serviços Técnico O.S :  " & txtOS.Text.Trim & " do Cliente : " & txtcliente.ToString & ", Serviço : " & Val(dgTecnicos.Rows(0).Cells("CServ").Value.ToString) &
                    " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, _user)
                _log = Nothing
                GC.Collect()
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, , , , , False)
            frmModalGlobal.ShowDialog()
        Finally
            _ADicionaServicosTecnoco = Nothing
            _AlteraServiçosTecnico = Nothing
        End Try
        Return retorno
    End Function

#Region "PESSOA"
    'Relaciona Transportadoras
    Public Sub RelacionaPessoa(ByVal CClifor As Integer)
        ' Loads a person by code and writes "ZeroFill(code, 5)" plus two spaces plus the name into
        ' txtTecnico. Parsing then takes the first five characters as the code and trims the name
        ' from character 6, so the two spaces are absorbed. Codes of 0 or less return without
        ' querying. The first result row is used, and an empty result raises an error that the
        ' generic handler shows.
        Try
            If Val(CClifor) <= 0 Then
                Exit Sub
            End If

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            _Pessoa.IdClifor = CClifor
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            Dim _Contato As String = "(CLIFOR.Fone1"
            ' The contact column joins Fone1 with Fone2, Fone3 and Celu using commas, skipping any
            ' that are empty.
            _Contato = _Contato & "+IIF(CLIFOR.Fone2<>'',',' + CLIFOR.Fone2,'')+IIF(CLIFOR.Fone3<>'',',' + CLIFOR.Fone3,'')+IIF(CLIFOR.Celu<>'',',' + CLIFOR.Celu,''))"
            Dim SQL_ As String = ("SELECT CLIFOR.CCliFor, CLIFOR.NClifor, CLIFOR.Fant, CLIFOR.Tipo,  IIf(CLIFOR.CGC='',CLIFOR.CPF,CLIFOR.CGC) AS CPF_CNPJ, CLIFOR.RG,CLIFOR.IE, " & _Contato & " as contato,  CLIFOR.Lock, CLIFOR.NHabil, " &
                                  "CLIFOR.Conc,CLIFOR.[End],CLIFOR.Cid,CLIFOR.Bair,CLIFOR.UF,CLIFOR.Cep FROM CLIFOR ")

            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes(SQL_, Nothing, "")
            If dtPessoa Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            End If

            txtTecnico.Text = ZeroFill(dtPessoa.Rows(0)("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0)("NCLifor").ToString

        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Transportadoras.", _
                            "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & _
                            vbNewLine & "Informe o problema ao Suporte.", , , , , False)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, , , , , False)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Shows a wait screen while the lookup form is built, then closes it before the modal dialog.
    ''' Finally closes it again in case an error happened first. If a code was chosen, it fills
    ''' txtTecnico, reloads the person through RelacionaPessoa and presets the amount to 100,
    ''' selected so the user can type over it.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada

            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()

            If Val(oFormPessoa.CClifor) > 0 Then
                txtTecnico.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                If oFormPessoa.CClifor > 0 Then
                    Call RelacionaPessoa(oFormPessoa.CClifor)
                End If
                txtPercent.Focus()
                txtPercent.Text = "100"
                txtPercent.SelectAll()

            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, , , , , False)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Sets Opacity to 0, 0.5 and 1.0, with a refresh and a 2 ms pause each time. It stops when the
    ''' counter reaches 1.5, so the form ends fully opaque. It runs on the UI thread and blocks
    ''' briefly.
    ''' </summary>
    Public Sub fade_in()
        Dim fade As Double = 0.0D
        Do
            Opacity = fade
            MyBase.Refresh()
            Threading.Thread.Sleep(2)
            fade = fade + 0.5D
        Loop Until fade > 1.1D
    End Sub
    ''' <summary>
    ''' One-shot timer that disables itself and then focuses txtTecnico. Load enables it last, so
    ''' focus is set after the form appears.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtTecnico.Focus()
    End Sub

    ''' <summary>
    ''' usuario is read outside any Try block, so Load fails if it is Nothing. A missing
    ''' DadosEmpresaLogada only shortens the version label through the Catch. The grid must be
    ''' formatted before BuscaTecnicosServicoSelecionado_ID fills it.
    ''' </summary>
    Private Sub frmTecnicoOS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Turns off the cross-thread check for every control access in this form.
        CheckForIllegalCrossThreadCalls = False
        ' Versão do Aplicativo
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim myAppversion As System.Version
            myAppversion = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & Me.DadosEmpresaLogada.CGC & "-" & Me.DadosEmpresaLogada.Fant

        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString

        End Try
        Call PFormataGridView()
        Me.fechou = False
        Call BuscaTecnicosServicoSelecionado_ID()

        Call VerificaGrid()
        CalcRateio()


        Call fade_in()
        tm1.Enabled = True
    End Sub
    ''' <summary>
    ''' fechou must be set before Close so that FormClosing asks for confirmation and clears this
    ''' line's entries.
    ''' </summary>
    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.fechou = True
        Me.Close()
    End Sub
    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Hides instead of closing, so the list and temDados stay readable and the cleanup in
    ''' FormClosing does not run. When toRepetindo is true, the first grid row is persisted first,
    ''' and the result of that call is not checked.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If toRepetindo Then
            Call TratoServicosTecnicoOS()
        End If

        If dgTecnicos.Rows.Count = 0 Then
            temDados = False
        Else
            temDados = True
        End If

        Me.Hide()
    End Sub

    ''' <summary>
    ''' Clearing the technician text discards the loaded person data.
    ''' </summary>
    Private Sub txtTecnico_TextChanged(sender As Object, e As EventArgs) Handles txtTecnico.TextChanged
        If txtTecnico.Text.Trim = "" Then
            dtPessoa = Nothing
            dtPessoa = New DataTable
        End If
    End Sub

    ''' <summary>
    ''' Runs its logic only when fechou is true, so closes from other sources skip both confirmation
    ''' and cleanup. Answering No cancels the close. Any other answer removes every list entry for
    ''' the current LinhaID. After that, temDados tells whether entries for other lines remain.
    ''' </summary>
    Private Sub frmTecnicosOS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If fechou Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Vai mesmo fechar este módulo ?" & vbNewLine & "Se fizer isto estará limpando a lista de Técnicos Vinculados ao Serviço que está neste módulo.",
                                                                5, , , , False)
            frmModalGlobal.ShowDialog()

            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes

                Case Windows.Forms.DialogResult.No
                    e.Cancel = True
                    MyBase.Select()
                    Exit Sub
            End Select


            Try
                ListaTecniCoseServicos.RemoveAll(Function(p) p.LinhaID = LinhaID)

                If ListaTecniCoseServicos.Count > 0 Then
                    temDados = True
                Else
                    temDados = False
                End If

            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, , , , , False)
                frmModalGlobal.ShowDialog()
            End Try


        End If
    End Sub

    ''' <summary>
    ''' On Enter, empty text opens the person lookup. Text whose first five characters parse to a
    ''' positive code loads that person directly. Anything else shows a message.
    ''' </summary>
    Private Sub txtTecnico_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTecnico.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim CClifor As Integer = 0

            If Me.txtTecnico.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(Me.txtTecnico.Text.Trim, 5)) > 0 Then
                        CClifor = Val(ExtencaoSolar.Left(Me.txtTecnico.Text.Trim, 5))
                        Call RelacionaPessoa(CClifor)
                        Me.txtTecnico.Focus()
                        Me.txtTecnico.SelectAll()
                    Else
                        If Val(ExtencaoSolar.Left(Me.txtTecnico.Text.Trim, 5)) > 0 Then
                            Call ChamaFormPesquisaPessoa()
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Transportadora.", 6, , , , False)
                            frmModalGlobal.ShowDialog()
                        End If
                        Exit Sub
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, , , , , False)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                Call ChamaFormPesquisaPessoa()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Accepts only control keys, digits, the comma and '%', and allows at most one comma, since
    ''' the comma is the decimal separator. The number of '%' characters is not limited.
    ''' </summary>
    Private Sub txtPercent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPercent.KeyPress
        If Not ((Char.IsControl(e.KeyChar) _
      OrElse Char.IsDigit(e.KeyChar) OrElse e.KeyChar = ","c OrElse e.KeyChar = "%")) Then
            e.Handled = True
        End If
        If e.KeyChar = "," AndAlso (TryCast(sender, TextBox)).Text.IndexOf(","c) > -1 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Validates and adds one technician. A value ending in '%' is first converted against the
    ''' service total in txtTServ. The value must be above zero, the balance must be above zero, and
    ''' the technician text must not be empty. A value above the balance is lowered to the balance.
    ''' </summary>
    Private Sub btnDigitalizar_Click(sender As Object, e As EventArgs) Handles btnDigitalizar.Click
        Try
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(txtPercent.Text.Trim, 1) = "%" Then
                txtPercent.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Percent(txtPercent.Text.Trim, isNumero(txtTServ.Text.Trim)), 2)
            End If

            If isNumero(txtPercent.Text.Trim) <= 0 Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Ops.", "Vai precisar mesmo de um valor.", 6, , , , False)
                frmModalGlobal.ShowDialog()
                txtPercent.Focus()
                Exit Sub
            End If

            If isNumero(txtSaldo.Text.Trim) <= 0 Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Ops.", "Não tem mais o que Adicionar." & vbNewLine & "Para adicionar outro técnico alguem tem que ser removido da lista antes.",
                                                                6, , , , False)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            ' Example: with a balance of 50,00, typing 80 is reduced to 50,00 before the row is
            ' added.
            If isNumero(txtPercent.Text) > isNumero(txtSaldo.Text.Trim) Then
                txtPercent.Text = txtSaldo.Text.Trim
            End If
            If txtTecnico.Text.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Ops.", "Vai precisar mesmo de um técnico.", 6, , , , False)
                frmModalGlobal.ShowDialog()
                txtTecnico.Focus()
                Exit Sub
            End If


            Call AdicionarLinhaNoGrid()

        Catch ex As Exception

        Finally

            ' Finally also runs on every Exit Sub above. A rejected entry is therefore still
            ' cleared, and focus ends on txtTecnico instead of on txtPercent.
            txtTecnico.Text = ""
            dtPessoa = Nothing
            dtPessoa = New DataTable
            txtPercent.Text = "0,00"
            txtTecnico.Focus()
        End Try

    End Sub

    ''' <summary>
    ''' Enter converts a '%' value and then reuses the button handler. After conversion no '%'
    ''' remains, so the handler does not convert a second time.
    ''' </summary>
    Private Sub txtPercent_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPercent.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(txtPercent.Text.Trim, 1) = "%" Then
                txtPercent.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Percent(txtPercent.Text.Trim, isNumero(txtTServ.Text.Trim)), 2)
            End If
            btnDigitalizar_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Clicking the trash column removes a technician after a Yes/No prompt. In edit or repeat mode
    ''' the stored record is deleted by its ID and the deletion is logged. The matching list entry
    ''' is then removed, followed by the grid row, and the balance is recomputed.
    ''' </summary>
    Private Sub dgTecnicos_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgTecnicos.CellClick
        If e.ColumnIndex = 3 Then


            If Not dgTecnicos.CurrentRow.IsNewRow Then

                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Técnico ?" & _
                                                                    If((ToEditandoItem = False) And (toRepetindo = False), "", vbNewLine & "Lembrando que neste caso se optar em SIM, estará APAGANDO da base de dados o Registro relacionado ao Serviço/Técnico." & vbNewLine & "Então, A Escolha é SUA...") _
                                                                , 5, , , , False)
                frmModalGlobal.ShowDialog()

                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.Yes

                    Case Windows.Forms.DialogResult.No
                        MyBase.Select()
                        Exit Sub
                End Select

                Try
                    If (ToEditandoItem = True) Or (toRepetindo = True) Then

                        _ExcluirServicosTecnico = New ExcluirServicosTecnicoBo()
                        retorno = _ExcluirServicosTecnico.ExcluirServicosTecnico(dgTecnicos.Rows(dgTecnicos.CurrentRow.Index).Cells("ID").Value.ToString(), 0, "")

                        If retorno Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Registro Excluído da Base de Dados com Sucesso !!!", 0, , , , False)
                            frmModalGlobal.ShowDialog()

                            _log = New KeyLog()

                            Dim _user As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
                            msgLog = "Exluiu Serviços Técnico O.S :  " & Me.txtOS.Text.Trim & ", Serviço : " & dgTecnicos.Rows(dgTecnicos.CurrentRow.Index).Cells("CServ").Value.ToString() & "- do Técnico : " & dgTecnicos.Rows(dgTecnicos.CurrentRow.Index).Cells("CTec").Value.ToString() & " |" & usuario.CUsuario &
                                "|" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                            _log.Log(_pathApp & "\LOG\", msgLog, _user)
                            _log = Nothing
                            GC.Collect()

                        End If

                    End If

                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, , , , , False)
                    frmModalGlobal.ShowDialog()
                Finally
                    _ExcluirServicosTecnico = Nothing
                End Try

                Try

                    ' The list entry must match on technician, service and value. Single throws
                    ' when no entry or more than one entry matches. That error is shown and the
                    ' list stays unchanged.
                    ListaTecniCoseServicos.Remove(ListaTecniCoseServicos.Single(Function(p) p.CTec = Val(dgTecnicos.Rows(dgTecnicos.CurrentRow.Index).Cells("CTec").Value) And _
                                                                                        p.CServ = Val(dgTecnicos.Rows(dgTecnicos.CurrentRow.Index).Cells("CServ").Value) And _
                                                                                        p.VServ = dgTecnicos.Rows(dgTecnicos.CurrentRow.Index).Cells("VServ").Value.ToString()))
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, , , , , False)
                    frmModalGlobal.ShowDialog()
                End Try
                ' The grid row is removed even when the database deletion returned False or the
                ' list removal failed.
                dgTecnicos.Rows.RemoveAt(dgTecnicos.CurrentRow.Index)
                dgTecnicos.Refresh()
                CalcRateio()

                Call VerificaGrid()

                txtTecnico.Focus()


            End If
        End If
    End Sub
End Class
