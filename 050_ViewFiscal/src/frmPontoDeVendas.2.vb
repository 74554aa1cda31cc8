' Product and customer lookups for the point-of-sale form. RelacaoViewProdutosSemCamadas builds a
' parameterised OleDb query from the text in txtNProd and runs it on LinhaConexao. It hands the
' reader to ObterTabelaDeDataReader, which fills dtProduto and writes one formatted line per
' product into lstDados. DadosProdutosPadrao instead asks the Cadastro BLL for matching rows and
' binds lstDados to them as a drop-down under txtNProd. ChamaFormPesquisaPessoa opens the person
' search dialog and passes a picked code to DadosPessoa, which stores it in
' codCliforPadraoCX_VENDA, while ObtemCodigoDoc fetches a number for CX_CAIXA. Errors are shown
' through frmModalGlobal rather than rethrown, except that ObterTabelaDeDataReader swallows them
' silently and DadosProdutosPadrao only catches its BLL exception type.
Imports Key.BLL.Key
Imports Key.Entidades.Key
Imports Key.Entidades
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Threading
Imports System.Resources
Imports Solar.Fiscal.Entradas
Imports ChamaBoleto.Boleto.Tipos
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Fiscal

Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Searches products by the text in txtNProd, reading it according to oque, and leaves the
    ''' result in dtProduto while listing matches in lstDados. Ref gives a prefix match (text%),
    ''' NProd a contains match (%text%) and Cprod an exact code match; any failure ends in the
    ''' message box of the Catch below.
    ''' </summary>
    Public Sub RelacaoViewProdutosSemCamadas(Optional ByVal oque As OqueBusco = OqueBusco.NProd)
        ' Cleared first because ObterTabelaDeDataReader appends one line per row read, so old
        ' entries would otherwise stay above the new ones.
        lstDados.Items.Clear()
        Try
            Dim Desab As Boolean?
            Dim Fisico As Boolean? = Nothing

            Dim Local, Obs As String
            Dim CProd As Integer
            Dim Ref, NProd, Original, Marca As String
            Dim CGru, CSub, CSec, CBarra, _Tipo As Object

            Dim Cliforpadraoprodutos As Integer = 0
            Dim NClifor As String = ""
            ' lock chooses between contains (%x%) and prefix (x%) patterns for every text filter
            ' below; only the NProd search sets it.
            Dim lock As Boolean = False
            Select Case oque
                Case OqueBusco.Ref
                    Ref = txtNProd.Text.Trim
                    lock = False
                Case OqueBusco.NProd
                    lock = True
                    NProd = txtNProd.Text.Trim
                Case OqueBusco.Cprod
                    lock = False
                    ' The trimmed text is converted implicitly to Integer; text such as "12a", or
                    ' an empty box, raises an exception that lands in the Catch below.
                    CProd = txtNProd.Text.Trim
            End Select

            Dim Cmd As New OleDbCommand, Qr As OleDbDataReader
            dtProduto = New DataTable
            Using Cnx As New OleDbConnection(LinhaConexao)
                With Cmd
                    ' filter holds one row per possible condition: column 0 is the SQL fragment,
                    ' column 1 is "?" or a literal when the condition applies and "" when it does
                    ' not. Rows are joined in index order, and OleDb binds ? placeholders by
                    ' position, not by name, so every Parameters.Add must happen in this same row
                    ' order.
                    Dim filter(17, 1)
                    Dim contid As Integer = 0
                    ' strid collects "fragment? AND " pieces and later becomes the WHERE or HAVING
                    ' clause text.
                    Dim strid As Object = ""
                    'Ids do Produto.
                    .Parameters.Clear()
                    '1
                    filter(0, 0) = "PRODUTO.CProd="

                    ' A code of 0 adds no condition, so it behaves like searching without a code.
                    If CProd > 0 Then
                        filter(0, 1) = "?"

                        .Parameters.Add("@CProd", OleDbType.Integer).Value = CProd
                    Else
                        filter(0, 1) = ""
                    End If
                    '2
                    filter(1, 0) = "PRODUTO.CGru="
                    If CGru > 0 Then
                        filter(1, 1) = "?"

                        .Parameters.Add("@CGru", OleDbType.Integer).Value = CGru
                    Else
                        filter(1, 1) = ""
                    End If
                    '3
                    filter(2, 0) = "PRODUTO.CSub="
                    If CSub > 0 Then
                        filter(2, 1) = "?"

                        .Parameters.Add("@CSub", OleDbType.Char).Value = CSub
                    Else
                        filter(2, 1) = ""
                    End If
                    '4
                    filter(3, 0) = "PRODUTO.CSec="
                    If CSec > 0 Then
                        filter(3, 1) = "?"

                        .Parameters.Add("@CSec", OleDbType.Char).Value = CSec
                    Else
                        filter(3, 1) = ""
                    End If
                    '5
                    filter(4, 0) = "PRODUTO.NProd Like"
                    ' With lock set, "cap" becomes "%cap%" and matches any name containing it;
                    ' otherwise only names starting with "cap" match.
                    If NProd <> "" Then

                        filter(4, 1) = "?"
                        If lock Then

                            .Parameters.Add("@NProd", OleDbType.Char).Value = "%" & NProd.Trim & "%"
                        Else
                            .Parameters.Add("@NProd", OleDbType.Char).Value = NProd.Trim & "%"
                        End If
                    Else
                        filter(4, 1) = ""
                    End If
                    '6
                    filter(5, 0) = "PRODUTO.Ref Like"
                    If Ref <> "" Then
                        filter(5, 1) = "?"
                        If lock Then
                            .Parameters.Add("@Ref", OleDbType.Char).Value = "%" & Ref.Trim & "%"
                        Else
                            .Parameters.Add("@Ref", OleDbType.Char).Value = Ref.Trim & "%"

                        End If
                    Else
                        filter(5, 1) = ""
                    End If
                    '7
                    filter(6, 0) = "PRODUTO.Original Like"
                    If Original <> "" Then
                        filter(6, 1) = "?"
                        If lock Then
                            .Parameters.Add("@Original", OleDbType.Char).Value = "%" & Original.Trim & "%"
                        Else
                            .Parameters.Add("@Original", OleDbType.Char).Value = Original.Trim & "%"
                        End If
                    Else
                        filter(6, 1) = ""
                    End If
                    '8
                    filter(7, 0) = "PRODUTO.[Local] Like"
                    If Local <> "" Then
                        filter(7, 1) = "?"
                        If lock Then
                            .Parameters.Add("@Local", OleDbType.Char).Value = "%" & Local.Trim & "%"
                        Else
                            .Parameters.Add("@Local", OleDbType.Char).Value = Local.Trim & "%"
                        End If
                    Else
                        filter(7, 1) = ""
                    End If
                    '9
                    filter(8, 0) = "PRODUTO.CBarra Like"
                    If CBarra <> "" Then
                        filter(8, 1) = "?"
                        If lock Then
                            .Parameters.Add("@CBarra", OleDbType.Char).Value = "%" + CBarra.Trim + "%"
                        Else
                            .Parameters.Add("@CBarra", OleDbType.Char).Value = "" + CBarra.Trim + "%"
                        End If
                    Else
                        filter(8, 1) = ""
                    End If
                    '10
                    filter(9, 0) = "PRODUTO.Marca Like"
                    If Marca <> "" Then
                        filter(9, 1) = "?"
                        If lock Then
                            .Parameters.Add("@Marca", OleDbType.Char).Value = "%" & Marca.Trim & "%"
                        Else
                            .Parameters.Add("@Marca", OleDbType.Char).Value = (Marca.Trim & "%")
                        End If
                    Else
                        filter(9, 1) = ""
                    End If
                    '11
                    filter(10, 0) = "PRODUTO.Obs Like"
                    If Obs <> "" Then
                        filter(10, 1) = "?"
                        If lock Then
                            .Parameters.Add("@Obs", OleDbType.Char).Value = "%" & Obs.Trim & "%"
                        Else
                            .Parameters.Add("@Obs", OleDbType.Char).Value = (Obs.Trim & "%")
                        End If
                    Else
                        filter(10, 1) = ""
                    End If
                    '12
                    filter(11, 0) = "Produto.[Desab]="

                    ' Desab is a nullable Boolean: a condition is added only when it holds True or
                    ' False, while Nothing leaves disabled and enabled products alike.
                    If Desab.HasValue Then
                        filter(11, 1) = "?"

                        .Parameters.Add("@Desab", OleDbType.Boolean).Value = Desab

                    Else
                        filter(11, 1) = ""
                    End If

                    '13
                    filter(12, 0) = "PRODUTO.Tipo Like"
                    ' Tipo is passed trimmed and without wildcards, so Like acts as an exact
                    ' comparison here.
                    If _Tipo <> "" Then
                        filter(12, 1) = "?"
                        .Parameters.Add("@Tipo", OleDbType.Char).Value = "" + _Tipo.Trim + ""
                    Else
                        filter(12, 1) = ""
                    End If


                    'Ids do Fornecedor.
                    '14
                    filter(13, 1) = ""
                    '15
                    filter(14, 0) = "CLIFOR.CClifor="
                    ' The supplier code refers to CLIFOR, which is joined only in the ES_PRODUTO
                    ' query chosen further down when a supplier code or name is given.
                    If Cliforpadraoprodutos > 0 Then
                        filter(14, 1) = "?"
                        .Parameters.Add("@oCClifor", OleDbType.Integer).Value = Cliforpadraoprodutos
                    Else
                        filter(14, 1) = ""
                    End If
                    '16
                    filter(15, 0) = "Clifor.NCLIFOR="
                    ' For the supplier name the fragment itself changes: with lock set, the
                    ' equality test is swapped for Like so the %name% pattern can match.
                    If NClifor.Trim <> "" Then
                        filter(15, 1) = "?"
                        If lock Then
                            filter(15, 0) = "Clifor.NCLIFOR Like "

                            .Parameters.Add("@oNclifor", OleDbType.Char).Value = "%" & NClifor.Trim & "%"

                        Else
                            .Parameters.Add("@oNclifor", OleDbType.Char).Value = NClifor.Trim & "%"
                        End If
                    Else
                        filter(15, 1) = ""
                    End If
                    '17
                    If Fisico.HasValue Then
                        ' Physical stock is compared with the literal 0 instead of a placeholder,
                        ' so no parameter is added; True keeps items above zero, False those at or
                        ' below zero.
                        If Fisico Then
                            filter(16, 0) = "PRODUTO.FISICO > "
                        Else
                            filter(16, 0) = "PRODUTO.FISICO <= "
                        End If

                        filter(16, 1) = "0"

                    Else
                        filter(16, 1) = ""
                    End If


                    'Monta a clausula where.
                    For i = 0 To 17
                        ' Rows whose column 1 is "" or Nothing are skipped; a Nothing value
                        ' compares equal to "" here, so rows never filled in, such as 13 and 17,
                        ' drop out.
                        If filter(i, 1) <> "" Then
                            contid += 1
                            strid = strid & filter(i, 0) & filter(i, 1) & " AND "
                        End If
                    Next

                    ' Strips the trailing " AND " (five characters): a NProd search gives
                    ' "PRODUTO.NProd Like? AND ", which becomes "WHERE PRODUTO.NProd Like?". With
                    ' no conditions strid stays "" and the query has no WHERE.
                    If strid.ToString <> "" Then strid = "WHERE " & Strings.Left(strid, Len(strid) - 5)
                    Dim OrderBy As String = "PRODUTO.Cprod"

                    Dim statuSql As String = ""
                    ' Without a supplier code or name, products are read directly with their
                    ' group, subgroup and section names; otherwise the query starts from
                    ' ES_PRODUTO so each product is joined to its suppliers in CLIFOR.
                    If Val(Cliforpadraoprodutos) <= 0 AndAlso NClifor.Trim = "" Then
                        statuSql = "Select PRODUTO.*,GRUPO.NGRU,SUBGRUPO.NSUB,SECAO.NSEC FROM ((PRODUTO LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU) " &
    " LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC " & " " & strid & " order By " & OrderBy
                    Else
                        ' This branch groups by every selected column, so the conditions must
                        ' follow GROUP BY; the built "WHERE" keyword is therefore rewritten to
                        ' "HAVING". Obs and Original are cut to their first 1000 characters and
                        ' the same expressions are repeated in the GROUP BY list.
                        statuSql = "Select Produto.UNC,Produto.QEmb,Produto.RetVN,Produto.AComisAP,Produto.BCICMS_INT,Produto.BCICMS_EXT,Produto.Marca,Produto.CprodForn,Produto.CBarra,Produto.Espe,Produto.RETVD,Produto.Foto,Produto.DCad,Produto.ORIG_MERC,Produto.ClFisc,Produto.NEstoque,Produto.[Lock],Produto.Promo,Produto.AEspec,Produto.CPerc ,Produto.UFabrica,Produto.UVenda,PRODUTO.MPreco,PRODUTO.CMC,GRUPO.NGru," &
    " SUBGRUPO.NSub, SECAO.NSec,left(PRODUTO.obs,1000) as OBS, PRODUTO.NProd,PRODUTO.CProd, PRODUTO.[Desab],PRODUTO.CGru,CLIFOR.CCliFor,CLIFOR.NCliFor, PRODUTO.CSub," &
    " PRODUTO.CSec, PRODUTO.Tipo, PRODUTO.Ref, left(PRODUTO.[Original],1000)  as original, PRODUTO.Un, PRODUTO.[Local], PRODUTO.QMaximo, PRODUTO.QMinimo, PRODUTO.Fisico," &
    " PRODUTO.Fiscal, PRODUTO.Venda, PRODUTO.VVista, PRODUTO.VMinimo, PRODUTO.VPromo, PRODUTO.Fabrica," &
    " PRODUTO.Peso, PRODUTO.NCM, PRODUTO.CSTCOFINS, PRODUTO.CST, PRODUTO.CSTPIS, PRODUTO.[Depos], PRODUTO.[Consig]," &
    " PRODUTO.Empres, PRODUTO.Reserva, PRODUTO.DUReaj, PRODUTO.Bitola " &
    " FROM ((((ES_PRODUTO LEFT JOIN PRODUTO ON ES_PRODUTO.CPROD=PRODUTO.CPROD) " &
    " LEFT JOIN CLIFOR ON  ES_PRODUTO.CCLIFOR=CLIFOR.CCLIFOR) " &
    " LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU) " &
    " LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC  " &
    "  GROUP BY  " &
    "Produto.UNC,Produto.QEmb,Produto.RetVN,Produto.AComisAP,Produto.BCICMS_INT,Produto.BCICMS_EXT,Produto.Marca,Produto.CprodForn,Produto.CBarra,Produto.Espe,Produto.RETVD,Produto.Foto,Produto.DCad,Produto.ORIG_MERC,Produto.ClFisc,Produto.NEstoque,Produto.[Lock],Produto.Promo,Produto.AEspec,Produto.CPerc ,Produto.UFabrica,Produto.UVenda,PRODUTO.MPreco,PRODUTO.CMC, GRUPO.NGru," &
    " SUBGRUPO.NSub, SECAO.NSec, left(PRODUTO.obs,1000),PRODUTO.NProd,PRODUTO.CProd, PRODUTO.[Desab], CLIFOR.CCliFor,CLIFOR.NCliFor, PRODUTO.CGru, PRODUTO.CSub," &
    " PRODUTO.CSec, PRODUTO.Tipo, PRODUTO.Ref, left(PRODUTO.[Original],1000)  , PRODUTO.Un, PRODUTO.[Local], PRODUTO.QMaximo, PRODUTO.QMinimo, PRODUTO.Fisico," &
    " PRODUTO.Fiscal, PRODUTO.Venda, PRODUTO.VVista, PRODUTO.VMinimo, PRODUTO.VPromo, PRODUTO.Fabrica," &
    " PRODUTO.Peso, PRODUTO.NCM, PRODUTO.CSTCOFINS, PRODUTO.CST, PRODUTO.CSTPIS, PRODUTO.[Depos], PRODUTO.[Consig]," &
    " PRODUTO.Empres, PRODUTO.Reserva, PRODUTO.DUReaj, PRODUTO.Bitola " & strid.ToString.Replace("WHERE", "HAVING")
                    End If

                    ' The connection comes from the Using block and is opened only if still
                    ' closed; Using disposes it once the reader has been consumed.
                    If Cnx.State = ConnectionState.Closed Then Cnx.Open()
                    .Connection = Cnx
                    .CommandType = CommandType.Text
                    .CommandText = statuSql
                    Qr = Cmd.ExecuteReader
                    ' Reading the rows also fills lstDados, so the list and dtProduto are built in
                    ' the same pass.
                    dtProduto = ObterTabelaDeDataReader(Qr)
                    Qr.Close()
                    Cmd.Dispose()
                End With
            End Using
        Catch ex As Exception
            ' The message repeats the search text so the user can see which value failed.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & Chr(13) & Chr(10) &
                                                    txtNProd.Text.Trim & Chr(13) & Chr(10) &
                                                    "Se o problema persistir." & Chr(13) & Chr(10) &
                                                    "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' _produto is cleared on every exit, whether the search succeeded or not.
            _produto = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Copies a data reader into a new DataTable, taking column names and the IsUnique, AllowDbNull
    ''' and IsReadOnly flags from the reader's schema table, then reads every row. Each row also
    ''' adds a display line to lstDados, so the reader must expose Cprod, Ref and NProd columns. Any
    ''' exception is swallowed and the table is returned with the rows read up to that point.
    ''' </summary>
    Public Function ObterTabelaDeDataReader(reader As Common.DbDataReader) As DataTable
        Dim SchemaTable = reader.GetSchemaTable()
        Dim dt As New DataTable
        Try

            For Each dr As DataRow In SchemaTable.Rows
                ' A name already present is not added again, so only the first column with a given
                ' name gets a DataColumn.
                If Not dt.Columns.Contains(dr("ColumnName")) Then
                    Dim col = New DataColumn
                    col.ColumnName = dr("ColumnName").ToString()
                    ' Unique is applied to the table, so a repeated value in such a column makes
                    ' Rows.Add throw, which ends the loop through the empty Catch.
                    col.Unique = Convert.ToBoolean(dr("IsUnique"))
                    col.AllowDBNull = Convert.ToBoolean(dr("AllowDbNull"))
                    col.ReadOnly = Convert.ToBoolean(dr("IsReadOnly"))
                    dt.Columns.Add(col)
                End If
            Next
            While reader.Read
                Dim row As DataRow = dt.NewRow
                For Columns As Integer = 0 To dt.Columns.Count - 1
                    ' Values are copied by position, so the n-th table column receives the
                    ' reader's n-th field.
                    row(Columns) = reader.GetValue(Columns)
                Next
                dt.Rows.Add(row)
                ' Each line has the form "code - ref name": the code through ZeroFill with width
                ' 5, the reference through AlinT with 15 and the name through AlinT with 60.
                Dim texto As String = String.Format(
                            "{0} - {1} {2}",
                            ExtencaoSolar.ZeroFill(reader("Cprod").ToString, 5),
                            ExtencaoSolar.AlinT(reader("Ref").ToString, 15),
                            ExtencaoSolar.AlinT(reader("NProd").ToString, 60))
                lstDados.Items.Add(texto)
            End While
        Catch ex As Exception
        Finally
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Fills the lstDados drop-down with products whose name or reference matches textoParaBusca,
    ''' using the Cadastro BLL instead of building SQL here. Ref and NProd place the list just below
    ''' txtNProd, as wide as the box and five box heights tall; for any other oque both search
    ''' strings stay empty and the list is not moved.
    ''' </summary>
    Public Sub DadosProdutosPadrao(ByVal oque As OqueBusco, ByVal textoParaBusca As String)
        Dim oqueProcurado As String = ""
        Try
            ' Unbinding first lets the list be rebound to the new table below.
            lstDados.DataSource = Nothing

            Dim _Ref As String = "", _NProd As String = ""
            Select Case oque
                Case OqueBusco.Ref
                    oqueProcurado = "Ref"
                    _Ref = textoParaBusca
                    lstDados.Location = New Point(txtNProd.Left, txtNProd.Top + txtNProd.Height + 1)
                    lstDados.Size = New Size(txtNProd.Width, txtNProd.Height * 5)
                Case OqueBusco.NProd
                    oqueProcurado = "NProd"
                    _NProd = textoParaBusca
                    lstDados.Location = New Point(txtNProd.Left, txtNProd.Top + txtNProd.Height + 1)
                    lstDados.Size = New Size(txtNProd.Width, txtNProd.Height * 5)
            End Select

            Dim _dtProdutos As New DataTable
            _ObterRelacaoProdutos_2Bo = New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            ' Only the NProd and Ref arguments carry the search; the rest are passed as blanks,
            ' zeros or Nothing.
            _dtProdutos = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(LinhaConexao, "", 0, _NProd, _Ref, "", "", "", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            ' No rows hides the list entirely instead of showing an empty box.
            If _dtProdutos Is Nothing OrElse _dtProdutos.Rows.Count = 0 Then
                lstDados.Visible = False
                lstDados.DataSource = Nothing
            Else
                If lstDados.Visible = False Then lstDados.Visible = True
                Select Case oque
                    Case OqueBusco.NProd
                        lstDados.DisplayMember = "NProd"
                        lstDados.ValueMember = "CProd"
                    Case OqueBusco.Ref
                        lstDados.DisplayMember = "Ref"
                        lstDados.ValueMember = "CProd"
                End Select
                ' DisplayMember and ValueMember are set before the table is bound, so each entry
                ' shows the name or reference while SelectedValue yields CProd.
                lstDados.DataSource = _dtProdutos


            End If
        Catch ex As Cadastro.BLL.ObterRelacaoProdutosExceptions
            ' Only the BLL's own exception type is handled here; any other exception leaves the
            ' method after the Finally runs.
            lstDados.DataSource = Nothing
            frmModalGlobal = New Solar.Core.MetroMessageBox("Encontramos problemas ao retornar os Dados pelo parâmetro : " &
                                                            oqueProcurado & "=" & textoParaBusca.Trim,
                                                        ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoProdutos_2Bo = Nothing
            GC.Collect()
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the person search form with the current configuration, user and company data and, once
    ''' it closes, loads the chosen person. The wait message covers the form's construction and is
    ''' closed before the modal dialog opens; the Finally closes it again so a failure while
    ''' building the form does not leave it on screen.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        'Pega os dados da pessoa
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' Val turns the dialog's CClifor into a number, so an empty or non-numeric code counts
            ' as 0 and nothing is loaded.
            If Val(oFormPessoa.CClifor) > 0 Then

                DadosPessoa(oFormPessoa.CClifor)
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the person with code CClifor through ObterRelacaoClientesBo and keeps its code in
    ''' codCliforPadraoCX_VENDA. The Pessoa, Cliente, Funcionario and Fornecedor fields live only
    ''' for this call: they are created, handed to the BLL object and set back to Nothing in the
    ''' Finally.
    ''' </summary>
    Public Sub DadosPessoa(ByVal CClifor As Integer)
        Try
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor

            ' Only the Pessoa's IdClifor is set; the other three entities go to the BLL empty.
            _Pessoa.IdClifor = CClifor
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            ' With no match codCliforPadraoCX_VENDA keeps its previous value; with several rows
            ' the first one wins.
            If dtPessoa.Rows.Count > 0 Then

                codCliforPadraoCX_VENDA = dtPessoa.Rows(0).Item("CClifor").ToString

            End If

        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            ' The first matching Catch wins, so the specific BLL exceptions must stay above the
            ' general Exception handler.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.",
            "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & Chr(13) & Chr(10) &
            "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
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
    ''' Asks the Financeiro BLL for a number for CX_CAIXA through ObterNumeroRandonico and returns
    ''' it as text.
    ''' </summary>
    Public Function ObtemCodigoDoc() As String
        ' Assigning to the function name sets the default result, so when the call fails the
        ' message is shown and String.Empty is returned.
        ObtemCodigoDoc = String.Empty
        Dim verificar As New Global.Financeiro.BLL.VerificarSeoNumeroOrigemEstaUsadoBo
        Try
            Dim codigo As String = ""

            codigo = verificar.ObterNumeroRandonico("CX_CAIXA")


            Return codigo

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            verificar = Nothing
        End Try
    End Function
End Class
