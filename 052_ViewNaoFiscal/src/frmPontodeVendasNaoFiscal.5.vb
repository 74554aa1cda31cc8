' Loads products into the point-of-sale form's list and looks up the chosen customer together with
' their emails and phones. RelacaoViewProdutosSemCamadas turns the search box text into a
' parameterised OleDb query and runs it on LinhaConexao. It passes the reader to
' ObterTabelaDeDataReader, which fills dtProduto and adds one lstDados line per row in the same
' pass. ChamaFormPesquisaPessoa opens the person search dialog, writes the chosen code and name
' into txtCClifor, and loads dtPessoa through RelacaoPessoa when it is empty.
' RelacionaEmailsPessoa and RelacionaTelefonesPessoa read the customer code from the first row of
' dtPessoa, so that table must be loaded before they are called.
Imports Cadastro.BLL
Imports VIew.Cadastros
Imports System.Net.Mail
Imports View.Fiscal
Imports View.Financeiro
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Key.Entidades
Imports Key.Mensagens
Imports RPT.Vendas.Generic
Imports Solar.Core


Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

#Region "Declaração Objetos"



    'Objeto Consulta Genérica

    'Objetos DataTables



#End Region

#Region "Controles"

#End Region



#Region "Relação Produtos"

    ''' <summary>
    ''' Searches products using the text in txtNProd, read as a code, a reference or a name
    ''' according to oque. The matching rows replace dtProduto and are listed in lstDados.
    ''' </summary>
    Public Sub RelacaoViewProdutosSemCamadas(Optional ByVal oque As OqueBusco = OqueBusco.NProd)



        ' Cleared first because ObterTabelaDeDataReader only appends lines. If the query fails,
        ' the list stays empty.
        Me.lstDados.Items.Clear()


        Try


            ' Only one of these filters is filled from txtNProd. The rest keep their default of
            ' Nothing or 0, which the slot checks below treat as "no condition".
            Dim Desab As System.Nullable(Of Boolean)
            Dim oBservacao As String
            Dim oCBarra As Object

            Dim oCprod As Int32
            Dim oNprod As String
            Dim RRef As String
            Dim oRefenciaOriginal As String
            Dim oMarca As String
            Dim oLocal As String

            Dim oCGru As Object
            Dim oCSub As Object
            Dim oCSec As Object

            Dim oCClifor As Int32
            Dim oNclifor As String = ""


            Dim oFisico As System.Nullable(Of Boolean)


            Dim oTipo As Object
            Dim Quebra As Boolean = False

            'bool considerar FULL texto 
            Dim Full As Boolean

            ' Ref and Cprod give prefix matching and NProd gives contains matching. For example,
            ' "AB1" as Ref becomes the value "AB1%", and "parafuso" as NProd becomes "%parafuso%".
            ' In Cprod mode the text is converted to an integer, so non-numeric text throws and
            ' ends in the Catch message below.
            Select Case oque
                Case OqueBusco.Ref
                    RRef = Me.txtNProd.Text.Trim
                    Full = False

                Case OqueBusco.NProd
                    Full = True
                    oNprod = Me.txtNProd.Text.Trim

                Case OqueBusco.Cprod
                    Full = False
                    oCprod = Me.txtNProd.Text.Trim

            End Select

            'Aqui é copiado da Camada de Dados

            Dim Cmd As New Data.OleDb.OleDbCommand
            Me.dtProduto = New DataTable()

            ' The Using block closes and disposes the connection even when the query throws.
            Using ConEmp As New System.Data.OleDb.OleDbConnection(Me.LinhaConexao)
                With Cmd
                    Dim ParaN As Integer = 0
                    Dim CampoN As Object = ""
                    ' Each row of vetor is one optional condition. Column 0 holds the SQL fragment
                    ' up to the operator, and column 1 holds "?" when the condition is active or
                    ' "" when it is skipped. OleDb binds parameters by position, not by name, so
                    ' each Add must happen in the same order as its slot index. Any new filter
                    ' must keep the Add and the "?" in step.
                    .Parameters.Clear()

                    ''aqui é feita a procura por PRODUTO ou REFERENCIA
                    ''aqui é feita a montagem da procura
                    '' Include,Exclude : Incluido Excluido
                    Dim vetor(17, 1)

                    'ABANDONANDO atribuição dos valores
                    'Populando o Vetor com as informações que estão no vetor :POPULANDO VETOR
                    vetor(0, 0) = "PRODUTO.CProd="
                    If oCprod > 0 Then
                        vetor(0, 1) = "?"
                        .Parameters.Add("@CProd", System.Data.OleDb.OleDbType.Integer).Value = oCprod
                    Else
                        vetor(0, 1) = ""
                    End If

                    vetor(1, 0) = "PRODUTO.CGru="
                    If oCGru > 0 Then
                        vetor(1, 1) = "?"
                        .Parameters.Add("@CGru", System.Data.OleDb.OleDbType.Integer).Value = oCGru
                    Else
                        vetor(1, 1) = ""
                    End If

                    vetor(2, 0) = "PRODUTO.CSub="
                    If oCSub > 0 Then
                        vetor(2, 1) = "?"
                        .Parameters.Add("@CSub", System.Data.OleDb.OleDbType.Char).Value = oCSub
                    Else : vetor(2, 1) = ""
                    End If

                    vetor(3, 0) = "PRODUTO.CSec="
                    If oCSec > 0 Then
                        vetor(3, 1) = "?"
                        .Parameters.Add("@CSec", System.Data.OleDb.OleDbType.Char).Value = oCSec
                    Else
                        vetor(3, 1) = ""
                    End If

                    ' Full chooses between contains ("%x%") and starts-with ("x%") for every Like
                    ' filter from here on.
                    vetor(4, 0) = "PRODUTO.NProd Like"
                    If Not oNprod = "" Then
                        vetor(4, 1) = "?"
                        If Full = True Then
                            .Parameters.Add("@NProd", System.Data.OleDb.OleDbType.Char).Value = "%" & oNprod.Trim & "%"
                        Else
                            .Parameters.Add("@NProd", System.Data.OleDb.OleDbType.Char).Value = oNprod.Trim & "%"
                        End If
                    Else
                        vetor(4, 1) = ""
                    End If

                    vetor(5, 0) = "PRODUTO.Ref Like"
                    If Not RRef = "" Then
                        vetor(5, 1) = "?"
                        If Full = True Then
                            .Parameters.Add("@Ref", System.Data.OleDb.OleDbType.Char).Value = "%" & RRef.Trim & "%"
                        Else
                            .Parameters.Add("@Ref", System.Data.OleDb.OleDbType.Char).Value = RRef.Trim & "%"
                        End If
                    Else
                        vetor(5, 1) = ""
                    End If

                    vetor(6, 0) = "PRODUTO.Original Like"
                    If Not oRefenciaOriginal = "" Then
                        vetor(6, 1) = "?"
                        If Full = True Then
                            .Parameters.Add("@Original", System.Data.OleDb.OleDbType.Char).Value = "%" & oRefenciaOriginal.Trim & "%"
                        Else
                            .Parameters.Add("@Original", System.Data.OleDb.OleDbType.Char).Value = oRefenciaOriginal.Trim & "%"
                        End If
                    Else
                        vetor(6, 1) = ""
                    End If

                    vetor(7, 0) = "PRODUTO.[Local] Like"
                    If Not oLocal = "" Then
                        vetor(7, 1) = "?"
                        If Full = True Then
                            .Parameters.Add("@Local", System.Data.OleDb.OleDbType.Char).Value = "%" & oLocal.Trim & "%"
                        Else
                            .Parameters.Add("@Local", System.Data.OleDb.OleDbType.Char).Value = oLocal.Trim & "%"
                        End If
                    Else
                        vetor(7, 1) = ""
                    End If

                    vetor(8, 0) = "PRODUTO.CBarra Like"
                    If Not oCBarra = "" Then
                        vetor(8, 1) = "?"
                        If Full = True Then
                            .Parameters.Add("@CBarra", System.Data.OleDb.OleDbType.Char).Value = "%" + oCBarra.Trim + "%"
                        Else
                            .Parameters.Add("@CBarra", System.Data.OleDb.OleDbType.Char).Value = "" + oCBarra.Trim + "%"
                        End If
                    Else
                        vetor(8, 1) = ""

                    End If

                    vetor(9, 0) = "PRODUTO.Marca Like"
                    If Not oMarca = "" Then
                        vetor(9, 1) = "?"
                        If Full = True Then
                            .Parameters.Add("@Marca", System.Data.OleDb.OleDbType.Char).Value = "%" & oMarca.Trim & "%"
                        Else
                            .Parameters.Add("@Marca", System.Data.OleDb.OleDbType.Char).Value = oMarca.Trim & "%"
                        End If
                    Else
                        vetor(9, 1) = ""
                    End If

                    vetor(10, 0) = "PRODUTO.Obs Like"
                    If Not oBservacao = "" Then
                        vetor(10, 1) = "?"
                        If Full = True Then
                            .Parameters.Add("@Obs", System.Data.OleDb.OleDbType.Char).Value = "%" & oBservacao.Trim & "%"
                        Else
                            .Parameters.Add("@Obs", System.Data.OleDb.OleDbType.Char).Value = oBservacao.Trim & "%"
                        End If
                    Else
                        vetor(10, 1) = ""
                    End If

                    vetor(11, 0) = "Produto.[Desab]="
                    If Not Desab Is Nothing Then
                        vetor(11, 1) = "?"
                        .Parameters.Add("@Desab", System.Data.OleDb.OleDbType.Boolean).Value = Desab
                    Else
                        vetor(11, 1) = ""
                    End If

                    vetor(12, 0) = "PRODUTO.Tipo Like"
                    If Not oTipo = "" Then
                        vetor(12, 1) = "?"
                        .Parameters.Add("@Tipo", System.Data.OleDb.OleDbType.Char).Value = "" + oTipo.Trim + ""
                    Else
                        vetor(12, 1) = ""
                    End If

                    ' Slot 13 stays blank, so it never adds a condition.
                    vetor(13, 1) = ""

                    ''''''Cliente PODE CADASTRAR COMO CODIGO OU NOME ? criei outra questão

                    vetor(14, 0) = "CLIFOR.CClifor="
                    If oCClifor > 0 Then
                        vetor(14, 1) = "?"
                        .Parameters.Add("@oCClifor", System.Data.OleDb.OleDbType.Integer).Value = oCClifor
                    Else
                        vetor(14, 1) = ""
                    End If

                    ' In Full mode the operator is switched to Like so that the %...% pattern is
                    ' applied.
                    vetor(15, 0) = "Clifor.NCLIFOR="
                    If Not oNclifor.Trim = "" Then
                        vetor(15, 1) = "?"
                        If Full = True Then
                            vetor(15, 0) = "Clifor.NCLIFOR Like "
                            .Parameters.Add("@oNclifor", System.Data.OleDb.OleDbType.Char).Value = "%" & oNclifor.Trim & "%"
                        Else
                            .Parameters.Add("@oNclifor", System.Data.OleDb.OleDbType.Char).Value = oNclifor.Trim & "%"
                        End If
                    Else
                        vetor(15, 1) = ""
                    End If

                    ' Fisico is written as the literal 0 instead of a "?", so no parameter is
                    ' added and the positional order is unaffected. For example, True gives
                    ' "PRODUTO.FISICO > 0" and False gives "PRODUTO.FISICO <= 0".
                    If Not oFisico Is Nothing Then
                        If oFisico Then
                            vetor(16, 0) = "PRODUTO.FISICO > "
                        Else
                            vetor(16, 0) = "PRODUTO.FISICO <= "
                        End If
                        vetor(16, 1) = "0"

                    Else
                        vetor(16, 1) = ""
                    End If

                    ' Joins the active slots with " AND ". The five characters stripped afterwards
                    ' are the trailing " AND ". For example, a NProd-only search yields "WHERE
                    ' PRODUTO.NProd Like?".
                    For N = 0 To 17
                        If Not vetor(N, 1) = "" Then
                            ParaN = ParaN + 1
                            CampoN = CampoN & vetor(N, 0) & vetor(N, 1) & " AND "

                        End If
                    Next

                    'Remove a última "AND"
                    If CampoN.ToString <> "" Then CampoN = "WHERE " & Strings.Left(CampoN, Len(CampoN) - 5)


                    ' Only the first query form uses this ordering. The grouped form has no ORDER
                    ' BY.
                    Dim Ordem As String = "PRODUTO.Cprod"



                    '2 selects 1 para os cadastros que n tem ES_PRODUTO 2 das outras
                    Dim STRSQL As String = ""
                    ' The customer-free form reads PRODUTO directly. The other form starts from
                    ' ES_PRODUTO so that products can be filtered by their linked CLIFOR.
                    If Val(oCClifor) <= 0 AndAlso oNclifor.Trim = "" Then
                        ' The left joins keep products that have no group, subgroup or section,
                        ' with the name columns left as nulls.
                        STRSQL = "Select PRODUTO.*,GRUPO.NGRU,SUBGRUPO.NSUB,SECAO.NSEC FROM ((PRODUTO LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU) " & _
                                 " LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC  " & CampoN & _
                                 " order By " & Ordem
                    Else
                        ' GROUP BY collapses repeated product and customer rows from the joins.
                        ' Because the conditions now follow GROUP BY, the word WHERE is replaced
                        ' by HAVING, and the filtered columns must be among the grouped ones. Obs
                        ' and Original are cut to 1000 characters in both the select list and the
                        ' grouping.
                        STRSQL = "Select Produto.UNC,Produto.QEmb,Produto.RetVN,Produto.AComisAP,Produto.BCICMS_INT,Produto.BCICMS_EXT,Produto.Marca,Produto.CprodForn,Produto.CBarra,Produto.Espe,Produto.RETVD,Produto.Foto,Produto.DCad,Produto.ORIG_MERC,Produto.ClFisc,Produto.NEstoque,Produto.[Lock],Produto.Promo,Produto.AEspec,Produto.CPerc ,Produto.UFabrica,Produto.UVenda,PRODUTO.MPreco,PRODUTO.CMC,GRUPO.NGru, SUBGRUPO.NSub, SECAO.NSec,left(PRODUTO.obs,1000) as OBS, PRODUTO.NProd,PRODUTO.CProd, PRODUTO.[Desab],PRODUTO.CGru,CLIFOR.CCliFor,CLIFOR.NCliFor, PRODUTO.CSub, PRODUTO.CSec, PRODUTO.Tipo, PRODUTO.Ref, left(PRODUTO.[Original],1000)  as original, PRODUTO.Un, PRODUTO.[Local], PRODUTO.QMaximo, PRODUTO.QMinimo, PRODUTO.Fisico, PRODUTO.Fiscal, PRODUTO.Venda, PRODUTO.VVista, PRODUTO.VMinimo, PRODUTO.VPromo, PRODUTO.Fabrica, PRODUTO.Peso, PRODUTO.NCM, PRODUTO.CSTCOFINS, PRODUTO.CST, PRODUTO.CSTPIS, PRODUTO.[Depos], PRODUTO.[Consig], PRODUTO.Empres, PRODUTO.Reserva, PRODUTO.DUReaj, PRODUTO.Bitola  " & _
                                  "FROM ((((ES_PRODUTO LEFT JOIN PRODUTO ON ES_PRODUTO.CPROD=PRODUTO.CPROD)  LEFT JOIN CLIFOR ON  ES_PRODUTO.CCLIFOR=CLIFOR.CCLIFOR)  LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU)  LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC  " & _
                                 "  GROUP BY  Produto.UNC,Produto.QEmb,Produto.RetVN,Produto.AComisAP,Produto.BCICMS_INT,Produto.BCICMS_EXT,Produto.Marca,Produto.CprodForn,Produto.CBarra,Produto.Espe,Produto.RETVD,Produto.Foto,Produto.DCad,Produto.ORIG_MERC,Produto.ClFisc,Produto.NEstoque,Produto.[Lock],Produto.Promo,Produto.AEspec,Produto.CPerc ,Produto.UFabrica,Produto.UVenda,PRODUTO.MPreco,PRODUTO.CMC, GRUPO.NGru, SUBGRUPO.NSub, SECAO.NSec, left(PRODUTO.obs,1000),PRODUTO.NProd,PRODUTO.CProd, PRODUTO.[Desab], CLIFOR.CCliFor,CLIFOR.NCliFor, PRODUTO.CGru, PRODUTO.CSub, PRODUTO.CSec, PRODUTO.Tipo, PRODUTO.Ref, left(PRODUTO.[Original],1000)  , PRODUTO.Un, PRODUTO.[Local], PRODUTO.QMaximo, PRODUTO.QMinimo, PRODUTO.Fisico, PRODUTO.Fiscal, PRODUTO.Venda, PRODUTO.VVista, PRODUTO.VMinimo, PRODUTO.VPromo, PRODUTO.Fabrica, PRODUTO.Peso, PRODUTO.NCM, PRODUTO.CSTCOFINS, PRODUTO.CST, PRODUTO.CSTPIS, PRODUTO.[Depos], PRODUTO.[Consig], PRODUTO.Empres, PRODUTO.Reserva, PRODUTO.DUReaj, PRODUTO.Bitola " & CampoN.ToString.Replace("WHERE", "HAVING")
                    End If


                    ' The connection is opened only if it is closed, and the command is then bound
                    ' to it.
                    If ConEmp.State = ConnectionState.Closed Then ConEmp.Open()
                    .Connection = ConEmp
                    .CommandType = CommandType.Text
                    .CommandText = STRSQL

                    Dim reader As Data.OleDb.OleDbDataReader = Cmd.ExecuteReader
                    ' Besides returning the table, this call also fills lstDados row by row.
                    Me.dtProduto = Me.ObterTabelaDeDataReader(reader)

                    reader.Close()
                    ' Cmd is declared outside the Using block, so it is disposed here explicitly.
                    Cmd.Dispose()
                End With
            End Using

        Catch ex As Exception
            ' The message repeats the search text so the user can see which input failed,
            ' including the case of non-numeric text in Cprod mode.
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & Me.txtNProd.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", MetroMessageBox.Tipo.Alerta)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and on failure alike, releasing _produto and forcing a collection.
            _produto = Nothing

            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a DataTable from the reader's schema and copies every row into it. For each row it
    ''' also adds a formatted line to lstDados, so callers must clear the list beforehand.
    ''' </summary>
    Public Function ObterTabelaDeDataReader(ByVal reader As System.Data.Common.DbDataReader) As DataTable
        Dim dataTable As System.Data.DataTable = reader.GetSchemaTable()

        Dim newDataTable As New DataTable()

        Try
            ' The schema table has one row per result column. Repeated column names are added only
            ' once because DataTable column names must be unique.
            For Each row As DataRow In dataTable.Rows
                'Check duplicate column name
                If Not newDataTable.Columns.Contains(row("ColumnName")) Then
                    Dim column As New DataColumn()
                    column.ColumnName = row("ColumnName").ToString()
                    ' Unique, AllowDBNull and ReadOnly are copied from the schema. A row that
                    ' breaks one of these rules throws on Add and stops the load.
                    column.Unique = Convert.ToBoolean(row("IsUnique"))
                    column.AllowDBNull = Convert.ToBoolean(row("AllowDbNull"))
                    column.ReadOnly = Convert.ToBoolean(row("IsReadOnly"))
                    newDataTable.Columns.Add(column)
                End If
            Next


            'Add rows to table
            While reader.Read()
                Dim row As DataRow = newDataTable.NewRow()

                For i As Integer = 0 To newDataTable.Columns.Count - 1
                    ' Values are copied by position, matching columns to reader fields in schema
                    ' order.
                    row(i) = reader.GetValue(i)
                Next


                newDataTable.Rows.Add(row)

                ' Each list line is the code zero-filled to 5 digits, then " - ", then Ref and
                ' NProd passed through AlinT with widths 15 and 60. For example, code 42 starts
                ' with "00042 - ". The reader must expose Cprod, Ref and NProd columns, and both
                ' product queries do.
                Dim oPProd As String = String.Format("{0} - {1} {2}", ExtencaoSolar.ZeroFill(reader("Cprod").ToString, 5), ExtencaoSolar.AlinT(reader("Ref").ToString, 15), ExtencaoSolar.AlinT(reader("NProd").ToString, 60))

                Me.lstDados.Items.Add(oPProd)

            End While
        Catch ex As Exception

        Finally
        End Try

        ' The Catch is empty, so any error ends the loop without notice and the rows loaded so far
        ' are returned.
        Return newDataTable

    End Function

#End Region

#Region "Cadastrar Pessoa"
    ''' <summary>
    ''' Opens the person search form modally and, if a person was chosen, shows their code and name
    ''' in txtCClifor. Focus then moves to txtCCoi.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")


            Me.oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            'Repassando as Propriedade

            'Atribui o dtConfigGeral de uma forma geraç 
            Me.oFormPessoa.dtConfigGeral = Me.dtConfigGeral
            Me.oFormPessoa.usuario = usuario
            Me.oFormPessoa.DadosEmpresaLogada = Me.DadosEmpresaLogada


            ' The flag is passed as 1 only when it is set here. Otherwise the search form keeps
            ' its own value.
            If Me.bloquarVisaoClientesBloqueados = True Then Me.oFormPessoa.bloquarVisaoClientesBloqueados = 1


            ' The wait notice is closed before the modal dialog opens, so it does not stay up
            ' while the user searches. The Finally block closes it again for the error path.
            Wait.BLL.Wait.Close()
            Me.oFormPessoa.ShowDialog()
            'Atribuição dos Valores de Parâmetros passados para Classe
            If Val(Me.oFormPessoa.CClifor) > 0 Then
                ' The code is zero-filled to 5 digits and followed by two spaces and the name, for
                ' example "00042  " plus the name. The first five characters therefore always hold
                ' the code.
                Me.txtCClifor.Text = ExtencaoSolar.ZeroFill(Me.oFormPessoa.CClifor.ToString, 5) & "  " & Me.oFormPessoa.NClifor.ToString

                ' ALTEREI PORQUE SUPONHO QUE POSSO usar popup pai 17/04/2012

                If (dtPessoa Is Nothing) OrElse (dtPessoa.Rows.Count = 0) Then
                    ' Reads the code back from the first five characters of txtCClifor, so "00042
                    ' ..." gives 42. dtPessoa is loaded only when it is missing or empty.
                    RelacaoPessoa(CInt(ExtencaoSolar.Left((Me.txtCClifor.Text.ToString.Trim), 5)), "")
                End If

            End If
            Me.txtCCoi.Focus()
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Tipo.Erro)
            Me.frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
#End Region

#Region "Relação de Emails do Cliente"

    ''' <summary>
    ''' Loads the emails of the customer in the first row of dtPessoa into dtEmails. The other three
    ''' filter arguments are passed empty.
    ''' </summary>
    Public Sub RelacionaEmailsPessoa()

        Try

            ' Needs dtPessoa with at least one row. A missing or empty table throws here and ends
            ' in the general error message. Codes of zero or less leave dtEmails unchanged.
            If Val(dtPessoa.Rows(0)("CClifor")) <= 0 Then Exit Sub

            dtEmails = New DataTable
            Me._ObterRelacaoEmailsCliente = New ObterRelacaoEmailsClienteBo
            dtEmails = Me._ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(CInt(Val(dtPessoa.Rows(0)("CClifor"))), "", "", "")



        Catch ex As ObterRelacaoEmailsClienteExceptions
            ' The caption includes the customer name from dtPessoa so the user knows whose emails
            ' failed.
            Me.frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & dtPessoa.Rows(0)("NClifor").ToString, ex.Message, MetroMessageBox.Tipo.Erro)
            Me.frmModalGlobal.ShowDialog()
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.Tipo.Erro)
            Me.frmModalGlobal.ShowDialog()
        Finally
            ' Runs whatever the outcome, dropping the business object and forcing a collection.
            Me._ObterRelacaoEmailsCliente = Nothing

            GC.Collect()

        End Try

    End Sub

#End Region

#Region "Relação de Telefones do Cliente"

    ''' <summary>
    ''' Loads the phones of the customer in the first row of dtPessoa into dtFones, following the
    ''' same steps as RelacionaEmailsPessoa.
    ''' </summary>
    Public Sub RelacionaTelefonesPessoa()

        Try

            ' A missing or empty dtPessoa throws here and ends in the general error message. Codes
            ' of zero or less leave dtFones unchanged.
            If Val(dtPessoa.Rows(0)("CClifor")) <= 0 Then Exit Sub

            dtFones = New DataTable
            Me._ObterRelacaoFonesCliente = New ObterRelacaoTelefonesClienteBo
            dtFones = Me._ObterRelacaoFonesCliente.ObterRelacaoTelefonesCliente(CInt(Val(dtPessoa.Rows(0)("CClifor"))), "", "", "")



        Catch ex As ObterRelacaoEmailsClienteExceptions
            ' This catch reacts to ObterRelacaoEmailsClienteExceptions and adds the customer name
            ' to the caption. Any other exception falls through to the general message.
            Me.frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Telefone(s) do Cadastro : " & dtPessoa.Rows(0)("NClifor").ToString, ex.Message, MetroMessageBox.Tipo.Erro)
            Me.frmModalGlobal.ShowDialog()
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.Tipo.Erro)
            Me.frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every path, releasing the phone business object and forcing a collection.
            Me._ObterRelacaoFonesCliente = Nothing

            GC.Collect()

        End Try

    End Sub

#End Region


#Region " Variáveis de Configurações Gerais"

#End Region


End Class
