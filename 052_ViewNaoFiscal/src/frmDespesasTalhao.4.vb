' Builds a printable field-expense document from the form's current data and hands it to a printer
' form. ImprimirDocumento2 fills five typed tables (header, issuer, recipient, items, footer) from
' the logged company, the first row of the shared dtPessoa and the dgvProdutos grid. It puts them
' together with dtProdutoA into ds and passes that set to frmPrinter.ImprimirODS.
' DadosPessoaRapido loads dtPessoa and RelacaoViewProdutosAgrupadosSemCamadas loads dtProdutoA, so
' both must run before printing. PreparaTudo must run before any of them, because it sets
' LinhaConexao, DadosEmpresaLogada, dtConfigGeral and usuario.
Imports System.IO
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Cadastro.BLL
Imports Cadastro.BLL.ObterRelacaoClientesBo
Imports Solar.Core
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Windows.Forms.DataVisualization.Charting
Imports Solar.Core.SolarComponentes.GridSolar2
Imports Solar.Core.SolarForm
Imports Key.DataSet
Imports Key.DataSet.dtOSTableAdapters
Imports Key.EmpresaBLL
Imports Extencoes_Solar.Solar
Imports View.Cadastros
Imports GENERIC.BLL


Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so every instance of the form sees the same table; DadosPessoaRapido replaces it and
    ''' ImprimirDocumento2 reads only Rows(0), so it needs at least one row before printing.
    ''' </summary>
    Public Shared dtPessoa As System.Data.DataTable

    ''' <summary>
    ''' Errors anywhere in the build or the print call land in the outer Catch, which closes the
    ''' wait window and shows the message, stack trace and inner exception; Finally closes the wait
    ''' window again on both paths.
    ''' </summary>
    Sub ImprimirDocumento2()
        Wait.BLL.Wait.Show("Aguarde... Montando Impressão...")

        Try

            ' ds.Clear is inside its own Try, so a failure there is ignored and skips the New on
            ' the next line.
            Try
                ds.Clear()
                ds = New DataSet
            Catch ex As Exception

            End Try

            ' The five report tables are created new on each call, so rows from an earlier print
            ' never carry over.
            dtCabecalho = New dtOS.dtCabecalhoDataTable
            dtEmitente = New dtOS.dtEmitenteDataTable
            dtDestinatario = New dtOS.dtDestinatarioDataTable
            dtProduto = New dtOS.dtProdutoDataTable
            dtRodape = New dtOS.dtRodapeDataTable

            Dim wRow As DataRow
            wRow = dtCabecalho.NewRow

            wRow("Documento") = txtDoc.Text.Trim

            ' The logo is searched under _pathApp\Debug\Imagens, first as the company's CGC plus
            ' ".bmp", then as minhaLogo.bmp; if neither exists the Logomarca column is simply left
            ' unset.
            Dim patchFotoEmp As String = Me._pathApp
            Dim StringFoto As String = patchFotoEmp & "\Debug\" & "Imagens\" & DadosEmpresaLogada.CGC & ".bmp"

            If Not (File.Exists(StringFoto)) Then
                StringFoto = patchFotoEmp & "\Debug\" & "Imagens\" & "minhaLogo.bmp"
            End If

            If Not (File.Exists(StringFoto)) Then
                StringFoto = ""
            End If

            If StringFoto.Trim <> "" Then
                wRow("Logomarca") = carregaImagem(Nothing, StringFoto)
            End If

            wRow("ParcelaLiteral") = ""

            ' Mid from position 6 drops the first five characters, so a text such as "0012-Soja"
            ' becomes "Soja"; the same cut is applied to the crop combo and to oVendedor.
            wRow("talhao") = Mid(txtCTalhao.Text.Trim, 6, 100).Trim

            wRow("cultura") = Mid(cboCOi.Text.Trim, 6, 100).Trim

            wRow("Vendedor") = Mid(oVendedor, 6, 100)

            ' Area comes from the Suframa column of the first dtTalhao row. Any value that Val
            ' reads as zero or less, including non-numeric text, is replaced by 1.
            wRow("Area") = ExtencaoSolar.isNumero(dtTalhao.Rows(0).Item("Suframa").ToString)

            If Val(wRow("Area")) <= 0 Then

                wRow("Area") = 1

            End If

            ' Validade is filled with the same emission date as Emissao.
            wRow("Emissao") = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)

            wRow("Validade") = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)

            dtCabecalho.Rows.Add(wRow)

            dtCabecalho.AcceptChanges()

            wRow = dtEmitente.NewRow

            wRow("xNome") = DadosEmpresaLogada.NEmpr.ToString.Trim

            wRow("xFant") = DadosEmpresaLogada.Fant.ToString.Trim

            wRow("xLgr") = DadosEmpresaLogada.End.ToString.Trim

            wRow("xBairro") = DadosEmpresaLogada.Bair.ToString.Trim

            wRow("xMun") = DadosEmpresaLogada.Cid.ToString.Trim

            wRow("UF") = DadosEmpresaLogada.UF.ToString.Trim

            wRow("Cep") = ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)

            wRow("fone") = DadosEmpresaLogada.Fone.ToString.Trim

            wRow("Email") = DadosEmpresaLogada.email.ToString.Trim

            ' The company's CGC is stripped with PreparaStringNFe and checked as a CNPJ; if it
            ' fails, the same value is formatted as a CPF, so the CNPJ column holds either kind of
            ' document.
            If ExtencaoSolar.ValidaCNPJ(ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) Then

                wRow("CNPJ") = ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)

            Else

                wRow("CNPJ") = ExtencaoSolar.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)

            End If

            wRow("IE") = DadosEmpresaLogada.IE.ToString.Trim

            wRow("IM") = DadosEmpresaLogada.IM.ToString.Trim

            wRow("cMun") = DadosEmpresaLogada.CCid.ToString.Trim

            wRow("CPF") = ""

            wRow("nro") = ""

            wRow("xCpl") = ""

            dtEmitente.Rows.Add(wRow)

            dtEmitente.AcceptChanges()

            wRow = dtDestinatario.NewRow

            ' The recipient is read only from dtPessoa.Rows(0); if the table is empty, this line
            ' throws and the outer Catch reports the error.
            wRow("xNome") = ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString, 5) & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString

            wRow("xLgr") = dtPessoa.Rows(0).Item("End").ToString

            wRow("xBairro") = dtPessoa.Rows(0).Item("Bair").ToString

            wRow("xMun") = dtPessoa.Rows(0).Item("Cid").ToString

            wRow("UF") = dtPessoa.Rows(0).Item("UF").ToString

            wRow("Cep") = ExtencaoSolar.FormataCEP(dtPessoa.Rows(0).Item("CEP").ToString)

            wRow("fone") = dtPessoa.Rows(0).Item("FONE1").ToString

            wRow("Email") = dtPessoa.Rows(0).Item("email").ToString

            wRow("CNPJ") = ExtencaoSolar.FormataCPFCNPJ(dtPessoa.Rows(0).Item("CGC").ToString)

            wRow("IE") = dtPessoa.Rows(0).Item("ie").ToString

            wRow("IM") = ""

            wRow("cMun") = dtPessoa.Rows(0).Item("nCid").ToString

            wRow("CPF") = ExtencaoSolar.FormataCPFCNPJ(dtPessoa.Rows(0).Item("CPF").ToString)

            wRow("ISUF") = ""

            dtDestinatario.Rows.Add(wRow)

            dtDestinatario.AcceptChanges()

            Dim dtGrupo As New System.Data.DataTable

            Try
                dtProdutoLista = Nothing
            Catch ex As Exception

            End Try

            ' The grid is copied into dtProdutoA's sibling dtProdutoLista so the DataView below
            ' can look up each item's Tipo by product code.
            dtProdutoLista = New DataTable
            dtProdutoLista = ExtencaoSolar.GetDataTableFromDataGridView(dgvProdutos)

            Dim dv As New DataView
            dv = New DataView
            dv = New DataView(dtProdutoLista)

            Dim w_total_documento As Double = CDbl(0)
            Dim wtotalprodutos As Double = CDbl(0)
            Dim wtotalServicos As Double = CDbl(0)
            Dim nsvAcres As Double = CDbl(0)

            With dgvProdutos

                ' Items are read in grid order and the loop stops at the first row whose CProd Val
                ' reads as zero, so rows after a blank line are not printed; nItem is the grid
                ' index plus one.
                For item As Integer = 0 To .RowCount - 1
                    If CInt(Val(.Rows(item).Cells("CProd").Value.ToString)) > 0 Then

                        wRow = dtProduto.NewRow

                        wRow("nItem") = item + 1

                        wRow("cProd") = CInt(.Rows(item).Cells("CProd").Value.ToString)

                        wRow("ref") = .Rows(item).Cells("ref").Value.ToString

                        wRow("xProd") = .Rows(item).Cells("NProd").Value.ToString

                        wRow("qCom") = FormatNumber(CDbl(.Rows(item).Cells("qCom").Value.ToString), 2)

                        wRow("uCom") = .Rows(item).Cells("UN").Value.ToString

                        wRow("vUnCom") = FormatNumber(CDbl(.Rows(item).Cells("vUnCom").Value.ToString.Trim), 2)

                        wRow("vDesc") = FormatNumber(CDbl(.Rows(item).Cells("vDesc").Value.ToString.Trim), 1)

                        wRow("vAcres") = FormatNumber(CDbl(.Rows(item).Cells("vOutro").Value.ToString.Trim), 2)

                        Dim dt1 As New DataTable

                        ' The filter keeps only the copied rows with this product code; when none
                        ' match, dt1 stays empty and the type is read from the grid cell instead.
                        filtro = "CProd = " & CInt(.Rows(item).Cells("CProd").Value.ToString)
                        dv.RowFilter = filtro
                        If dv.Count > 0 Then
                            dt1 = dv.ToTable()
                        End If

                        Dim wtipo As String = ""

                        ' Any error while reading the type is ignored, leaving wtipo empty so the
                        ' rule below turns it into "M".
                        Try
                            If dt1.Rows.Count > 0 Then
                                wtipo = dt1.Rows(0).Item("Tipo").ToString
                            Else
                                wtipo = .Rows(item).Cells("Tipo").Value.ToString.Trim
                            End If
                        Catch ex As Exception

                        End Try

                        If wtipo.Trim = "" Then

                            wtipo = "M"

                        End If

                        ' "M" rows feed the product totals and get vServ "0,00"; every other type
                        ' is stored as "S" and feeds the service totals with vProd "0,00". CDbl
                        ' reads these formatted strings back using the current culture's
                        ' separators.
                        If wtipo = "M" Then

                            wRow("vServ") = "0,00"

                            wRow("tipo") = "M"

                            wtotalprodutos += (CDbl(wRow("vUnCom")) * CDbl(wRow("qCom"))) * CDbl(wRow("vDesc"))

                            wRow("vProd") = FormatNumber((CDbl(wRow("vUnCom")) * CDbl(wRow("qCom"))) * CDbl(wRow("vDesc")), 2)

                            wRow("TProd") = FormatNumber((CDbl(wRow("vUnCom"))), 2)

                            wRow("TServ") = "0,00"

                        Else

                            wRow("tipo") = "S"

                            wRow("vProd") = "0,00"

                            wtotalServicos += (CDbl(wRow("vUnCom")) * CDbl(wRow("qCom"))) * CDbl(wRow("vDesc"))

                            wRow("vServ") = FormatNumber((CDbl(wRow("vUnCom")) * CDbl(wRow("qCom"))) * CDbl(wRow("vDesc")), 2)

                            wRow("TServ") = FormatNumber((CDbl(wRow("vUnCom")) * CDbl(wRow("qCom"))) * CDbl(wRow("vDesc")), 2)

                            wRow("TProd") = "0,00"

                        End If

                        ' nsvAcres sums each row's vOutro value regardless of type.
                        nsvAcres += CDbl(wRow("vAcres"))

                        ' The document total adds only vProd, so "S" rows add 0. For example, one
                        ' "M" row with vProd 10,00 and one "S" row give a vDoc of 10,00.
                        w_total_documento += CDbl(wRow("vProd"))

                        dtProduto.Rows.Add(wRow)

                        dtProduto.AcceptChanges()

                    Else

                        Exit For

                    End If
                Next

            End With

            wRow = dtRodape.NewRow

            ' If oVendedor is blank, or reading it throws (for example when it is Nothing), the
            ' logged user's name is used instead.
            Try

                wRow("vendedor") = If(oVendedor.Trim <> "", oVendedor.Trim, usuario.NUsuario.Trim)

            Catch ex As Exception

                wRow("vendedor") = usuario.NUsuario.Trim

            End Try


            ' The observation column is filled only when oFormOBS reports that it holds data;
            ' otherwise it stays empty.
            If oFormOBS.temDados Then
                wRow("observacao") = oFormOBS.txtObsDiversas.Text.Trim
            End If

            wRow("vDoc") = FormatNumber(w_total_documento, 2)

            wRow("vProd") = FormatNumber(wtotalprodutos, 2)

            wRow("VServ") = FormatNumber(wtotalServicos, 2)

            ' The footer discount is fixed at 0, while item rows keep their own vDesc.
            wRow("vDesc") = 0

            wRow("vAcres") = FormatNumber(nsvAcres, 2)

            dtRodape.Rows.Add(wRow)

            dtRodape.AcceptChanges()

            ' dtProdutoA must already be loaded by RelacaoViewProdutosAgrupadosSemCamadas;
            ' DataSet.Tables.Add rejects Nothing, and that error goes to the outer Catch.
            ds.Tables.Add(dtCabecalho)
            ds.Tables.Add(dtEmitente)
            ds.Tables.Add(dtDestinatario)
            ds.Tables.Add(dtProdutoA)
            ds.Tables.Add(dtProduto)
            ds.Tables.Add(dtRodape)

            Dim l_inicio As Nullable(Of Integer) = Nothing
            Dim l_maximo As Nullable(Of Integer) = Nothing
            Dim impressao As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao.WINDOWS

            Dim _Modelo As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.Producao
            _Modelo = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.Producao

            Dim oFormReal = New frmPrinter
            ' The wait window is closed before the printer form opens, so it does not sit over the
            ' print dialog.
            Wait.BLL.Wait.Close()

            oFormReal.usuario = Me.usuario
            oFormReal.executavelUninfe = Me.executavelUninfe

            ' The printer form actually used is built with the window texts and the document
            ' number from txtDoc.
            oFormReal = New frmPrinter(_pathApp,
                                       "Impressão ",
                                       "Controle de Aplicação. ",
                                       "Controle de Aplicação",
                                       False,
                                       " DOC : " & txtDoc.Text.Trim)

            ' Prints through the Windows printer with the Producao laser and draft models, passing
            ' the assembled ds, the configuration table, the user and the company data.
            oFormReal.ImprimirODS(dtConfigGeral,
                                  impressao,
                                  _Modelo,
                                  Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.Producao,
                                  executavelUninfe,
                                  0,
                                  ds,
                                  usuario,
                                  DadosEmpresaLogada)

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & ex.StackTrace & vbNewLine & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), MetroMessageIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Each argument is applied as a filter only when given: a code above zero, or a name or trade
    ''' name that is not blank. With no arguments the lookup has no person filter.
    ''' </summary>
    Public Sub DadosPessoaRapido(Optional CClifor As Integer = 0, Optional NPessoa As String = "", Optional nFant As String = "")

        Try

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            If CClifor > 0 Then _Pessoa.IdClifor = CClifor

            If NPessoa.Trim <> "" Then _Pessoa.NCliFor = NPessoa

            If nFant.Trim <> "" Then _Pessoa.Fant = nFant

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            ' On success the shared dtPessoa is replaced. On any caught exception it keeps its
            ' previous contents and the user sees a message, with a specific text for each
            ' exception type.
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

        Catch ex As AlterarClienteExceptions

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As ObterRelacaoClientesExceptions

            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.",
                                                            "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine &
                                                            "Informe o problema ao Suporte.", MetroMessageIcon.Error, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()

        Catch ex As Exception

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MetroMessageIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' The business objects are released and a collection is forced whether the lookup
            ' succeeded or not.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing

            GC.Collect()

        End Try

    End Sub

    ''' <summary>
    ''' Loads the product groups with code Cprod into dtProdutoA, joined to PRODUTO for FISICO and
    ''' NPROD; the LEFT JOIN keeps group rows that have no matching product, with those columns
    ''' null, and rows come ordered by ProdAgru.ID.
    ''' </summary>
    Public Sub RelacaoViewProdutosAgrupadosSemCamadas(Cprod As Integer)

        ' Cleared first, so if the query fails dtProdutoA stays Nothing instead of keeping the
        ' previous result.
        dtProdutoA = Nothing

        Try
            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter

            Using cn As New OleDbConnection(LinhaConexao)

                With cmd
                    Dim Matriz(1, 1) As Object
                    Dim I As Integer = 0
                    Dim W_QuerWere As Object = ""

                    'Criando Where em Objecto
                    .Parameters.Clear()
                    ' Only row 0 of Matriz is filled. Row 1 stays Nothing, which the late-bound
                    ' comparison below treats as an empty string, so it is skipped.
                    Matriz(0, 0) = "CAgru="
                    If Cprod > 0 Then
                        Matriz(0, 1) = "?"
                        ' OleDb binds parameters by position to the "?" marks, so the parameter
                        ' name does not have to match the column.
                        .Parameters.Add("@CAgru", OleDbType.Integer).Value = Cprod
                    Else
                        Matriz(0, 1) = ""
                    End If

                    For X As Integer = 0 To 1
                        If Matriz(X, 1) <> "" Then
                            I = I + 1
                            W_QuerWere = W_QuerWere & Matriz(X, 0) & Matriz(X, 1) & " AND "
                        End If
                    Next

                    ' Left with Len minus 5 removes the trailing " AND ". For example, Cprod 7
                    ' gives "WHERE CAgru=?" with 7 bound, while Cprod 0 adds no WHERE and returns
                    ' all groups.
                    If W_QuerWere.ToString <> "" Then W_QuerWere = "WHERE " & Microsoft.VisualBasic.Left(CStr(W_QuerWere), Len(W_QuerWere) - 5)
                    'Montando a Query
                    Dim CONSULTA = "Select ProdAgru.*,PRODUTO.FISICO,PRODUTO.NPROD " &
                                        "From ProdAgru LEFT JOIN PRODUTO ON PRODUTO.CPROD = ProdAgru.CPROD  " & W_QuerWere &
                                        " order By ProdAgru.ID"

                    cn.Open()
                    .Connection = cn
                    .CommandType = CommandType.Text
                    .CommandText = CONSULTA
                    da = New OleDbDataAdapter(cmd)

                    dtProdutoA = New DataTable
                    da.Fill(dtProdutoA)
                    cmd = Nothing
                    da = Nothing
                    cn.Close()
                End With

            End Using

        Catch ex As Exception

            ' On failure the message shows the requested code, and dtProdutoA remains Nothing.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & Cprod & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", MetroMessageIcon.Exclamation, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally

            GC.Collect()

        End Try

    End Sub

    ''' <summary>
    ''' Must run before the other methods, since it sets the connection string, company data,
    ''' configuration table and user that they rely on.
    ''' </summary>
    Public Sub PreparaTudo()

        usuario = New Key_Usuario

        Dim args() As String = System.Environment.GetCommandLineArgs

        ' With fewer than five command-line arguments (the executable path plus four values) the
        ' form is disposed and nothing else is set up.
        If args.Count < 5 Then
            MsgBox("Este módulo só pode ser invocado pelo MENU PRINCIPAL do Solar Sistemas.", MsgBoxStyle.Critical, "Erro Esperado!")
            Me.Dispose()
            Exit Sub
        End If

        ' Argument 1 becomes the Jet OLE DB data source; arguments 2 to 4 are the company CGC, the
        ' user code and the folder that executavelUninfe is built from.
        Dim _LinhaConexao As String = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" & args(1).ToString

        CGC = args(2).ToString
        _cusuario = CInt(args(3).ToString)
        pastaUninfedaEmpresaSelecionada = args(4).ToString

        usuario.CUsuario = CInt(_cusuario)

        LinhaConexao = _LinhaConexao

        LinhaConexao = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=C:\Solar\Dados\EMPRESA_EXEMPLO.mdb"

        CGC = "11222333000181"
        _cusuario = 1

        usuario.CUsuario = CInt(_cusuario)

        pastaUninfedaEmpresaSelecionada = "C:\Unimake\UniNFe"

        executavelUninfe = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' The connection string is handed to StringDeConecao before the company and configuration
        ' lookups below run.
        Dim conexao As StringDeConecao.LinhaDeConexao
        conexao = New StringDeConecao.LinhaDeConexao()
        conexao.ConnectionString(LinhaConexao)

        DadosEmpresaLogada = New Key_Empresa
        Dim _ObtemDadosEmpresaLogadaBo As ObtemDadosEmpresaLogadaBo = New ObtemDadosEmpresaLogadaBo
        DadosEmpresaLogada = _ObtemDadosEmpresaLogadaBo.ObtemDadosEmpresaLogada("")
        _ObtemDadosEmpresaLogadaBo = Nothing

        Dim _ObterValorChaveConfig As ObterValorChaveConfigBo = New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _ObterValorChaveConfig.ObterDadosChave("", "")
        _ObterValorChaveConfig = Nothing
        ' The form-level dv is pointed at the configuration table loaded just above.
        dv = New DataView(dtConfigGeral)

        ' Turns off the cross-thread access check for all controls in the process, not only this
        ' form.
        Control.CheckForIllegalCrossThreadCalls = False

        Dim W_Bu As New Loguin.BLL.LoguinBO
        Dim _InformacoesUsuarioLogadoBo As Loguin.BLL.InformacoesUsuarioLogadoBo = New Loguin.BLL.InformacoesUsuarioLogadoBo

        ' Loads the full user by name from the first row returned for CUsuario. Any failure is
        ' ignored, leaving usuario as the new Key_Usuario with only CUsuario set.
        Try

            Dim dtb1 As DataTable = _InformacoesUsuarioLogadoBo.ObterInformacoesUsuarioLogado(usuario.CUsuario)
            usuario = W_Bu.ObterUsuarioParaLogar(dtb1.Rows(0).Item("NUsuario").ToString.Trim, "", 0)

        Catch ex As Exception

        Finally
            W_Bu = Nothing

            _InformacoesUsuarioLogadoBo = Nothing

            GC.Collect()

        End Try

        ' The form is hidden once setup finishes.
        Me.Hide()

    End Sub


End Class
