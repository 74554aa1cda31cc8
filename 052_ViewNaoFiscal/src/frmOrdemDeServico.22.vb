' Computes per-row profit margin, cost, profit and federal-tax figures for the service-order
' products grid, and styles and checks the form's other grids. Margem_Lucro_Unitaria is the entry
' point. It reloads the form-level product cache dtProduto through DadosDoProduto when the row's
' CProd differs, and zeroes service items. It then hands off to the SEBRAE or NORLEREL routine, or
' runs ObterMargemDeLucroBo itself. Both calculation paths share form state (dtProduto, dtCOI,
' vMI, dblCusto, sLblCustoTT, sLucroLiq, sValorTT) and write two-decimal strings into the MI,
' CUSTO, LUCRO and FEDERAIS cells. The PFormata methods give several grids one visual style, and
' the Verifica methods toggle empty-list labels by row count.
Imports System
Imports System.Runtime.InteropServices
Imports Key.Entidades
Imports Key.Entidades.StatusNota
Imports Key.EmpresaBLL
Imports Key.BLL
Imports Fiscal
Imports Key.Funcoes
Imports Cadastro.Bll
Imports Cadastro.BLL.tbProdutoPagamentoBO
Imports Cadastro.BLL.tbFornecedoresBo
Imports Vendas.BLL
Imports Solar.Freteirasr
Imports Entidades.Usuarios
Imports Business
Imports Wait.BLL
Imports Entidades.OrderStatics
Imports Cadastro.BLL.tbCodigoObservacaoBo
Imports Cadastro.BLL.tbOrdemServicoMotivoBo
Imports Entidades.OrderServices
Imports Cadastro.BLL.Orders
Imports Cadastro.BLL.OrderServices
Imports Cadastro.BLL.tbOrdemServicoProblemaBo
Imports Cadastro.BLL.tbOrdemServicoStatusBo
Imports Data.SqlClient
Imports Cadastro.BLL.tbEstadoBO
Imports Cadastro.BLL.tbCidadeBO
Imports System.Net.Mail
Imports Solar
Imports Solar.Pdv
Imports System.IO
Imports Cadastro.BLL.RegrasTributarias
Imports Cadastro.BLL.tbProdutoGradeBO
Imports Cadastro.BLL.tbProdutoSubGradeBO
Imports Loguin.Entidades
Imports View.Fiscal
Imports Financeiro.BLL
Imports Cadastro.BLL.tbTabelaCalculoBo

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

#Region "Métodos Privados"

    ''' <summary>
    ''' Computes one row's margin through AlterarPrecoVenda_SebraeBo. A currentRow of 0 is read as
    ''' "use dgvProdutos.CurrentRow", even when dgv is another grid, so row 0 is reached only when
    ''' it is that current row. Every step runs inside one Try with an empty Catch, so any failure
    ''' silently stops the rest of the work.
    ''' </summary>
    Public Sub Marge_Lucro_Unitaria_SEBRAE(dgv As DataGridView, Optional currentRow As Integer = 0)
        If currentRow = 0 Then currentRow = dgvProdutos.CurrentRow.Index
        ' A row with no unit price yet has nothing to compute.
        If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then Exit Sub
        Try
            ' dtProduto caches a single product and is reloaded only when empty or holding a
            ' different CProd, so consecutive rows of the same product skip the lookup.
            If dtProduto.Rows.Count = 0 OrElse CInt(dgv.Rows(currentRow).Cells("CProd").Value) <> CInt(dtProduto.Rows(0)("CProd")) Then DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")

            Dim valorUnitario As Double = 0
            ' The division binds first, so this is unit price minus per-unit discount plus vOutro.
            ' Example: vUnCOM 10, vDesc 4, qCom 2, vOutro 1 gives 10 - 2 + 1 = 9.
            valorUnitario = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString()) - Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("vDesc").Value.ToString()) / Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("qCom").Value.ToString()) + Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("vOutro").Value.ToString())
            ' A non-positive quantity or effective value ends the calculation without touching the
            ' grid.
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("qCOM").Value.ToString()) <= 0 Then Exit Sub
            If valorUnitario <= 0 Then Exit Sub

            ' When the Devol, Diverso or Transf flag of the first dtCOI row is set, MI is forced
            ' to 0.00 and the other three cells are left as they are.
            If CBool(dtCOI.Rows(0)("Devol")) OrElse CBool(dtCOI.Rows(0)("Diverso")) OrElse CBool(dtCOI.Rows(0)("Transf")) Then
                vMI = CDbl(FormatNumber(0, 2))
                dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
                Exit Sub
            End If

            ' Rounds the shared margin fields to two decimals in place; the rounded values persist
            ' for every later reader of these fields.
            dblMAV = CDbl(FormatNumber(dblMAV, 2))
            dblMAP = CDbl(FormatNumber(dblMAP, 2))
            dblMin = CDbl(FormatNumber(dblMin, 2))
            dblMPromo = CDbl(FormatNumber(dblMPromo, 2))

            Dim precoReferencia As Double = 0
            Dim margemReferencia As Double = 0
            ' Chooses a reference price column and its matching rounded margin by
            ' TravarMargemMinimaPromocao: 1 VVista/dblMAV, 2 VMinimo/dblMin, 3 Venda/dblMAP, 4
            ' VPromo/dblMPromo. Any other value leaves both at zero.
            If TravarMargemMinimaPromocao = 1 Then
                precoReferencia = CDbl(dtProduto.Rows(0)("VVista").ToString())
                margemReferencia = CDbl(FormatNumber(dblMAV, 2))
            ElseIf TravarMargemMinimaPromocao = 2 Then
                precoReferencia = CDbl(dtProduto.Rows(0)("VMinimo").ToString())
                margemReferencia = CDbl(FormatNumber(dblMin, 2))
            ElseIf TravarMargemMinimaPromocao = 3 Then
                precoReferencia = CDbl(dtProduto.Rows(0)("Venda").ToString())
                margemReferencia = CDbl(FormatNumber(dblMAP, 2))
            ElseIf TravarMargemMinimaPromocao = 4 Then
                precoReferencia = CDbl(dtProduto.Rows(0)("VPromo").ToString())
                margemReferencia = CDbl(FormatNumber(dblMPromo, 2))
            End If

            ' Non-numeric product columns fall back to 0 instead of failing. CMC and ICMSC are
            ' rounded to two decimals, while ICMSD is passed unrounded; VALOR_PRAZO and the margin
            ' call both use the effective unit value.
            Dim calculo As New AlterarPrecoVenda_SebraeBo()
            calculo.CMC = CDbl(FormatNumber(If(IsNumeric(dtProduto.Rows(0)("CMC").ToString()), CDbl(dtProduto.Rows(0)("CMC").ToString()), 0), 2))
            calculo.ICMSC = CDbl(FormatNumber(If(IsNumeric(dtProduto.Rows(0)("AICMSC").ToString()), CDbl(dtProduto.Rows(0)("AICMSC").ToString()), 0), 2))
            calculo.ICMSD = If(IsNumeric(dtProduto.Rows(0)("AICMSD").ToString()), CDbl(dtProduto.Rows(0)("AICMSD").ToString()), 0)
            calculo.FEDERAIS = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dtProduto.Rows(0)("AIF").ToString())
            calculo.OUTROS = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dtProduto.Rows(0)("AOutro").ToString())
            calculo.COMISSAO = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dtProduto.Rows(0)("AComis").ToString())
            calculo.VALOR_PRAZO = valorUnitario

            vMI = 0
            ' The margin comes from ObterMargemdoItem and is rounded to two decimals before
            ' display.
            vMI = calculo.ObterMargemdoItem(valorUnitario)
            vMI = CDbl(FormatNumber(vMI, 2))

            ' The form-level fields take the calculator's CMC, LUCRO_PRA and the FEDERAIS value
            ' passed in above; below they are converted with a 0 fallback when not numeric.
            sLblCustoTT = calculo.CMC
            sLucroLiq = calculo.LUCRO_PRA
            sValorTT = calculo.FEDERAIS

            ' All four cells receive strings produced by FormatNumber with two decimals, so they
            ' follow the current culture's number format.
            dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
            dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
            dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
            dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This is the entry point for a product line. Service products (Tipo "S") get zeros. Otherwise
    ''' formuladePreco chooses the calculation: 2 uses SEBRAE, 3 uses NORLEREL, and any other value
    ''' uses the built-in margin calculation below.
    ''' </summary>
    Public Sub Margem_Lucro_Unitaria(dgv As DataGridView, Optional currentRow As Integer = 0)
        ' As in the SEBRAE routine, 0 means the current row of dgvProdutos.
        If currentRow = 0 Then currentRow = dgvProdutos.CurrentRow.Index
        If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then Exit Sub

        Dim valorUnitario As Double
        Dim margem As ObterMargemDeLucroBo

        Try
            ' The inner Try leaves the method when the product cannot be loaded. The outer Try
            ' guards the CProd conversions, and a failure there falls through with whatever
            ' dtProduto already holds.
            If dtProduto.Rows.Count = 0 OrElse CInt(dgv.Rows(currentRow).Cells("CProd").Value) <> CInt(dtProduto.Rows(0)("CProd")) Then
                Try
                    DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
        Catch ex As Exception
        End Try

        Try
            ' A service item gets zero in all four cells and no margin is calculated. If dtProduto
            ' has no row here, the exception is swallowed and execution goes on to the formula
            ' dispatch.
            If dtProduto.Rows(0)("Tipo").ToString() = "S" Then
                dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(0, 2)
                dgv.Rows(currentRow).Cells("CUSTO").Value = 0
                dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(0, 2)
                dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                Exit Sub
            End If
        Catch ex As Exception
        End Try

        ' Cases 2 and 3 pass dgvProdutos rather than dgv, so those routines always write to the
        ' products grid.
        Select Case formuladePreco
            Case 2
                Marge_Lucro_Unitaria_SEBRAE(dgvProdutos, currentRow)
            Case 3
                Margem_Lucro_Unitaria_NORLEREL(dgvProdutos, currentRow)
            Case Else
                ' Both fields are cleared first, so every early exit below leaves them at zero.
                dblCusto = 0
                vMI = 0
                If CBool(dtCOI.Rows(0)("Devol")) OrElse CBool(dtCOI.Rows(0)("Diverso")) OrElse CBool(dtCOI.Rows(0)("Transf")) Then
                    vMI = CDbl(FormatNumber(0, 2))
                    dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
                Else
                    ' The built-in path checks dtProduto for Nothing and for no rows before
                    ' reading it.
                    If dtProduto Is Nothing Then Exit Sub
                    If dtProduto.Rows.Count = 0 Then Exit Sub

                    valorUnitario = 0
                    ' Same effective unit value as the SEBRAE path: price minus discount divided
                    ' by quantity, plus vOutro.
                    valorUnitario = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString()) - Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("vDesc").Value.ToString()) / Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("qCom").Value.ToString()) + Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("vOutro").Value.ToString())
                    If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("qCOM").Value.ToString()) <= 0 Then Exit Sub
                    If valorUnitario <= 0 Then Exit Sub

                    ' Calculates for a single unit: quantidade is 1 and total is the effective
                    ' unit value, with TIPO_TRIBUTAACAO 1 and FORAESTADO False; non-numeric
                    ' product columns become 0.
                    margem = New ObterMargemDeLucroBo()
                    margem.TIPO_TRIBUTAACAO = 1
                    margem.FORAESTADO = False
                    margem.quantidade = 1
                    margem.CUSTO = CDbl(FormatNumber(If(IsNumeric(dtProduto.Rows(0)("CMC").ToString()), CDbl(dtProduto.Rows(0)("CMC").ToString()), 0), 2))
                    margem.total = valorUnitario
                    dblCusto = margem.CUSTO
                    ' The same rounded ART value feeds both b5291DE and b5291FE.
                    margem.b5291DE = CDbl(FormatNumber(If(IsNumeric(dtProduto.Rows(0)("ART").ToString()), CDbl(dtProduto.Rows(0)("ART").ToString()), 0), 2))
                    margem.b5291FE = margem.b5291DE
                    margem.FABRICA = If(IsNumeric(dtProduto.Rows(0)("Fabrica").ToString()), CDbl(dtProduto.Rows(0)("Fabrica").ToString()), 0)
                    margem.ICMSC = If(IsNumeric(dtProduto.Rows(0)("AICMSC").ToString()), CDbl(dtProduto.Rows(0)("AICMSC").ToString()), 0)
                    margem.ICMSD = If(IsNumeric(dtProduto.Rows(0)("AICMSD").ToString()), CDbl(dtProduto.Rows(0)("AICMSD").ToString()), 0)
                    margem.FEDERAIS = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dtProduto.Rows(0)("AIF").ToString())
                    margem.COMISSAO = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dtProduto.Rows(0)("AComis").ToString())
                    ' AGRUPA_FEDERAIS is called before CALCULA_ML, and the result properties are
                    ' read only after both have run.
                    margem.AGRUPA_FEDERAIS()
                    margem.CALCULA_ML()

                    ' vMI keeps MARGEM_DE_LUCRO unrounded; only the MI text written below is
                    ' rounded to two decimals.
                    vMI = margem.MARGEM_DE_LUCRO
                    sLblCustoTT = margem.CUSTO
                    sLucroLiq = margem.VALOR_LUCRO
                    sValorTT = margem.VALOR_FEDERAIS

                    dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
                    dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                    dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                    dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Applies the shared grid style to dgNFProcessos. With AutoGenerateColumns False, a bound
    ''' DataSource fills only the columns already defined on the grid.
    ''' </summary>
    Private Sub PFormataGridViewP()
        With dgNFProcessos

            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle

                'O alinhamento do texto no cabeçalho
                .Alignment = DataGridViewContentAlignment.MiddleCenter

                'A cor de fundo do cabeçalho
                .BackColor = Color.SteelBlue

                'A cor do texto do cabeçalho
                .ForeColor = Color.White
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)

            End With

            'A cor do grid
            .GridColor = Color.Blue

            'os dados
            .DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            ' This Silver value is the one that remains, replacing the Blue set earlier in the
            ' method; the same happens in each formatting method below.
            .GridColor = Color.Silver

            'Header 
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' Same style as dgNFProcessos, applied to dgServicos.
    ''' </summary>
    Private Sub PFormataGridViewServicos()
        With dgServicos

            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle

                'O alinhamento do texto no cabeçalho
                .Alignment = DataGridViewContentAlignment.MiddleCenter

                'A cor de fundo do cabeçalho
                .BackColor = Color.SteelBlue

                'A cor do texto do cabeçalho
                .ForeColor = Color.White
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)

            End With

            'A cor do grid
            .GridColor = Color.Blue

            'os dados
            .DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            'Header 
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' Same style, applied to dgServicosVeiculos.
    ''' </summary>
    Private Sub PFormataGridViewServicosVeiculo()
        With dgServicosVeiculos

            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle

                'O alinhamento do texto no cabeçalho
                .Alignment = DataGridViewContentAlignment.MiddleCenter

                'A cor de fundo do cabeçalho
                .BackColor = Color.SteelBlue

                'A cor do texto do cabeçalho
                .ForeColor = Color.White
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)

            End With

            'A cor do grid
            .GridColor = Color.Blue

            'os dados
            .DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            'Header 
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' Shows the empty-list message and record count for dgNFProcessos. It then sets each row's
    ''' upload cell to one of two icons, depending on whether the file named in CaminProt exists on
    ''' disk.
    ''' </summary>
    Public Sub VerificaGrid()
        If (dgNFProcessos.Rows.Count = 0) Then
            lblMensagemProcessos.Visible = True
            lblRegistros.Text = "Registros Encontrados : 0 "
        Else
            lblMensagemProcessos.Visible = False
            lblRegistros.Text = "Registros Encontrados : " & dgNFProcessos.Rows.Count

            For nI As Integer = 0 To dgNFProcessos.RowCount - 1

                ' Rows without a Doc value keep their upload cell unchanged.
                If dgNFProcessos.Rows(nI).Cells("Doc").Value IsNot Nothing Then

                    '13/02/2014 - VERIFICAR ANTES SE O CAMINHO EXISTE
                    Try

                        Dim caminho As String
                        ' A missing CaminProt value makes ToString throw; the empty Catch leaves
                        ' that row's icon as it was and moves to the next row.
                        caminho = dgNFProcessos.Rows(nI).Cells("CaminProt").Value.ToString()
                        If (System.IO.File.Exists(caminho)) Then

                            dgNFProcessos.Rows(nI).Cells("upload").Value = My.Resources.Resources._16d

                        Else
                            dgNFProcessos.Rows(nI).Cells("upload").Value = My.Resources.Resources._16v

                        End If
                    Catch ex As Exception
                    End Try
                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Same style, applied to dgProdutosOSa.
    ''' </summary>
    Private Sub PFormataGridViewdgProdutosOSa()
        With dgProdutosOSa

            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle

                'O alinhamento do texto no cabeçalho
                .Alignment = DataGridViewContentAlignment.MiddleCenter

                'A cor de fundo do cabeçalho
                .BackColor = Color.SteelBlue

                'A cor do texto do cabeçalho
                .ForeColor = Color.White
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)

            End With

            'A cor do grid
            .GridColor = Color.Blue

            'os dados
            .DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            'Header 
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' Same style, applied to gridOSa.
    ''' </summary>
    Private Sub PFormataGridViewgridOSa()
        With gridOSa

            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle

                'O alinhamento do texto no cabeçalho
                .Alignment = DataGridViewContentAlignment.MiddleCenter

                'A cor de fundo do cabeçalho
                .BackColor = Color.SteelBlue

                'A cor do texto do cabeçalho
                .ForeColor = Color.White
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)

            End With

            'A cor do grid
            .GridColor = Color.Blue

            'os dados
            .DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            'Header 
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New System.Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' Shows the gridOSa empty-list label only when the grid has no rows at the moment of the call.
    ''' </summary>
    Public Sub VerificaGridgridOSa()
        If (gridOSa.Rows.Count = 0) Then
            lblMensagemProcessos3.Visible = True
        Else
            lblMensagemProcessos3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the dgServicosVeiculos empty-list label only when the grid has no rows at the moment
    ''' of the call.
    ''' </summary>
    Public Sub VerificaGridgridServicosVeiculos()
        If (dgServicosVeiculos.Rows.Count = 0) Then
            lblMensagemServicosVeiculos.Visible = True
        Else
            lblMensagemServicosVeiculos.Visible = False
        End If
    End Sub

#End Region


End Class
