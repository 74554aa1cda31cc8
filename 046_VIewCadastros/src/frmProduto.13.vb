' Implements the lookups of the product form: it fills the similar-products and grouped-products
' lists from the database, and it copies codes for group, subgroup, section, tax situation (CST),
' NCM, CEST and ANP into the form's text boxes. The two list routines build an OLE DB query with
' an optional positional filter. Each then passes the open reader to a helper that copies every
' row into a DataTable and, in the same pass, adds a formatted line to its list box. Each code has
' a pair of routines: a ChamaFormPesquisa routine opens a modal search form and reads the chosen
' value back after ShowDialog, and a Dados routine fetches one code through a business object and
' shows the first row returned. Failures are reported in a MetroMessageBox held in frmModalGlobal
' and are not rethrown.
Imports Cadastro.BLL
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Vendas.Entidades
Imports Key.ADO
Imports Vendas.BLL
Imports Cadastro.Entidades
Imports Key.LOG
Imports Solar.Core
Imports Solar.Fiscal.Entidades.Ibpt
Imports NFe.Configuracao.direitos
Imports NFe.Componentes.Indicador_Ajuste_do_SPED_Fiscal

Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears lstSimilar and reloads it from PRODSIMIL. The list is filled as the reader is
    ''' consumed inside ObterTabelaDeDataReaderSimilar. A Cprod of zero or less adds no WHERE
    ''' clause, so every row of the table is listed.
    ''' </summary>
    Public Sub RelacaoViewProdutosSimilaresSemCamadas(ByVal Cprod As Integer)
        'Itens exibidos no ListView Filtrado 
        'ao carregar o formulario
        lstSimilar.Items.Clear()
        Try

            Dim Cmd As New OleDb.OleDbCommand
            Dim dtResultado As New DataTable
            Using Cn As New OleDb.OleDbConnection(LinhaConexao)
                With Cmd
                    ' PQ holds field-name and placeholder pairs. Only row 0 is ever assigned, so
                    ' in the loop below row 1's Nothing placeholder compares equal to "" and is
                    ' skipped.
                    Dim PQ(1, 1) As Object
                    Dim TotPQ As Integer = 0
                    Dim Pesquisa As Object = ""
                    .Parameters.Clear()
                    PQ(0, 0) = "CProd="
                    If Cprod > 0 Then
                        PQ(0, 1) = "?"
                        ' OLE DB binds "?" markers by position, not by name, so each "?" written
                        ' into PQ needs exactly one parameter added, in the same order.
                        .Parameters.Add("@CProd", OleDb.OleDbType.Integer).Value = Cprod
                    Else
                        PQ(0, 1) = ""
                    End If

                    For i As Integer = 0 To 1
                        If PQ(i, 1) <> "" Then
                            TotPQ += 1
                            Pesquisa &= PQ(i, 0) & PQ(i, 1) & " AND "
                        End If
                    Next

                    ' With Cprod = 12, Pesquisa becomes "CProd=? AND ". Dropping the last 5
                    ' characters (" AND ") leaves "WHERE CProd=?". With no filter, Pesquisa stays
                    ' "" and the query has no WHERE.
                    If Pesquisa.ToString <> "" Then Pesquisa = "WHERE " & Microsoft.VisualBasic.Left(Pesquisa, Len(Pesquisa) - 5)

                    ' For a positive Cprod this yields "Select * from PRODSIMIL   WHERE CProd=?
                    ' order By ID", so list entries follow ID order.
                    Dim SQL As Object = "Select * from PRODSIMIL   " & Pesquisa & " order By ID"

                    Cn.Open()
                    .Connection = Cn
                    .CommandType = CommandType.Text
                    .CommandText = SQL
                    ' The helper reads the reader to its end before Close is called. Closing first
                    ' would leave the list empty and the table without rows.
                    Dim Reader As OleDb.OleDbDataReader = Cmd.ExecuteReader
                    dtResultado = ObterTabelaDeDataReaderSimilar(Reader)
                    Reader.Close()
                    Cmd.Dispose()
                    Cn.Close()
                End With
            End Using
        Catch ex As Exception
            ' Any failure in opening, executing or reading lands here, including a missing CSimil
            ' or NSimil column in the helper. Items already added before the failure stay in
            ' lstSimilar.
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & Me.txtParametro.Text.Trim() & _
                                                 vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6)

            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every exit, success or failure. It clears _produto and forces a garbage
            ' collection.
            _produto = Nothing
            GC.Collect()
        End Try
    End Sub


    ''' <summary>
    ''' Builds a DataTable that mirrors the reader's schema and copies every row into it. For each
    ''' row it also adds one line to lstSimilar, so the reader's result must contain CSimil and
    ''' NSimil columns.
    ''' </summary>
    Public Function ObterTabelaDeDataReaderSimilar(ByVal reader As Data.Common.DbDataReader) As Data.DataTable

        Dim ThrownAwayDataTable As DataTable = reader.GetSchemaTable()
        Dim ResultDataTable As DataTable = New DataTable
        For Each row As DataRow In ThrownAwayDataTable.Rows
            ' DataTable rejects duplicate column names, so only the first schema row for a given
            ' name becomes a column.
            If (ResultDataTable.Columns.Contains(row("ColumnName")) = False) Then
                Dim column As DataColumn = New DataColumn
                column.ColumnName = row("ColumnName").ToString
                ' Uniqueness, nullability and read-only flags come from the schema. Because of
                ' this, data that breaks them (for example a null in a column reported as not
                ' nullable) throws when the row is added.
                column.Unique = Convert.ToBoolean(row("IsUnique"))
                column.AllowDBNull = Convert.ToBoolean(row("AllowDbNull"))
                column.ReadOnly = Convert.ToBoolean(row("IsReadOnly"))
                ResultDataTable.Columns.Add(column)
            End If
        Next

        'Get table data
        While reader.Read
            Dim resultRow As DataRow = ResultDataTable.NewRow
            For columnIndex As Integer = 0 To ResultDataTable.Columns.Count - 1
                ' Values are copied by position. Column i of the result table receives field i of
                ' the current reader row.
                resultRow(columnIndex) = reader.GetValue(columnIndex)
            Next
            ResultDataTable.Rows.Add(resultRow)

            ' Each list line is the code passed to ZeroFill with width 5, then " - ", a
            ' single-space argument, and the name passed to AlinT with width 60, then a trailing
            ' space.
            Dim descricao As String = String.Format("{0} - {1} {2} ", ExtencaoSolar.ZeroFill(reader.Item("CSimil").ToString, 5), " ", ExtencaoSolar.AlinT(reader.Item("NSimil").ToString, 60))
            lstSimilar.Items.Add(descricao)
        End While
        Return ResultDataTable
    End Function

    ''' <summary>
    ''' Same flow as the similar-products loader, but it reads ProdAgru and fills lstAgrupados. Note
    ''' that the Cprod argument is compared with ProdAgru's CAgru column, not with a product code.
    ''' </summary>
    Public Sub RelacaoViewProdutosAgrupadosSemCamadas(ByVal Cprod As Integer)
        'Itens exibidos no ListView Filtrado 
        'ao carregar o formulario
        lstAgrupados.Items.Clear()
        Try

            Dim Cmd As New OleDb.OleDbCommand
            Dim dtResultado As New DataTable
            Using Cn As New OleDb.OleDbConnection(LinhaConexao)
                With Cmd
                    Dim PQ(1, 1) As Object
                    Dim TotPQ As Integer = 0
                    Dim Pesquisa As Object = ""
                    .Parameters.Clear()
                    ' The filter column is CAgru. Its "?" gets the single @CAgru parameter, whose
                    ' name OLE DB ignores in favour of its position.
                    PQ(0, 0) = "CAgru="
                    If Cprod > 0 Then
                        PQ(0, 1) = "?"
                        .Parameters.Add("@CAgru", OleDb.OleDbType.Integer).Value = Cprod
                    Else
                        PQ(0, 1) = ""
                    End If
                    For i As Integer = 0 To 1
                        If PQ(i, 1) <> "" Then
                            TotPQ += 1
                            Pesquisa &= PQ(i, 0) & PQ(i, 1) & " AND "
                        End If
                    Next
                    If Pesquisa.ToString <> "" Then Pesquisa = "WHERE " & Microsoft.VisualBasic.Left(Pesquisa, Len(Pesquisa) - 5)
                    ' The LEFT JOIN keeps every ProdAgru row even when no PRODUTO row matches. In
                    ' that case FISICO and NPROD come back null, and Nprod then shows as an empty
                    ' name in the list line.
                    Dim SQL As Object = "Select ProdAgru.*,PRODUTO.FISICO,PRODUTO.NPROD From ProdAgru LEFT JOIN PRODUTO ON PRODUTO.CPROD = ProdAgru.CPROD  " & Pesquisa & " order By ProdAgru.ID"
                    Cn.Open()
                    .Connection = Cn
                    .CommandType = CommandType.Text
                    .CommandText = SQL
                    Dim Reader As OleDb.OleDbDataReader = Cmd.ExecuteReader
                    ' The helper consumes the reader here. Its list lines depend on the Cprod,
                    ' Nprod and Quant columns produced by the query above.
                    dtResultado = ObterTabelaDeDataReaderAgrupados(Reader)
                    Reader.Close()
                    Cmd.Dispose()
                    Cn.Close()
                End With
            End Using
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & Me.txtParametro.Text.Trim() & _
                                                 vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6)

            frmModalGlobal.ShowDialog()
        Finally
            _produto = Nothing
            GC.Collect()
        End Try
    End Sub


    ''' <summary>
    ''' Same schema-copy logic as the similar-products helper. Each row's list line shows the
    ''' product code, the product name and the quantity.
    ''' </summary>
    Public Function ObterTabelaDeDataReaderAgrupados(ByVal reader As Data.Common.DbDataReader) As Data.DataTable

        Dim ThrownAwayDataTable As DataTable = reader.GetSchemaTable()
        Dim ResultDataTable As DataTable = New DataTable
        For Each row As DataRow In ThrownAwayDataTable.Rows
            ' Duplicate column names are skipped here too. The SELECT joins two tables, so a name
            ' reported twice would keep only its first column.
            If (ResultDataTable.Columns.Contains(row("ColumnName")) = False) Then
                Dim column As DataColumn = New DataColumn
                column.ColumnName = row("ColumnName").ToString
                column.Unique = Convert.ToBoolean(row("IsUnique"))
                column.AllowDBNull = Convert.ToBoolean(row("AllowDbNull"))
                column.ReadOnly = Convert.ToBoolean(row("IsReadOnly"))
                ResultDataTable.Columns.Add(column)
            End If
        Next

        'Get table data
        While reader.Read
            Dim resultRow As DataRow = ResultDataTable.NewRow
            For columnIndex As Integer = 0 To ResultDataTable.Columns.Count - 1
                resultRow(columnIndex) = reader.GetValue(columnIndex)
            Next
            ResultDataTable.Rows.Add(resultRow)

            ' FormatNumber shows Quant with 2 decimals, so a Quant of 3 appears as 3.00 under the
            ' current culture's separators. A null Quant becomes an empty string, which
            ' FormatNumber cannot convert; the resulting exception reaches the caller's Catch.
            Dim descricao As String = String.Format("{0} - {1} {2} |MOV.:  {3}", ExtencaoSolar.ZeroFill(reader.Item("Cprod").ToString, 5), " ", ExtencaoSolar.AlinT(reader.Item("Nprod").ToString, 30), FormatNumber(reader.Item("Quant").ToString, 2))
            lstAgrupados.Items.Add(descricao)
        End While
        Return ResultDataTable
    End Function


    ''' <summary>
    ''' Opens the group/subgroup/section search form for the requested kind. After the dialog
    ''' closes, it reads the chosen id and name through the frmConsultaGSS class name and writes
    ''' "code  name" into txtCGru, txtCSub or txtCSec.
    ''' </summary>
    Public Sub ChamaFormPesquisaGSS(ByVal otipo As GSS)
        Try
            ' The wait indicator covers the time spent building the search form. It is closed
            ' before ShowDialog so it does not sit over the modal dialog.
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFrmGGS = New frmConsultaGSS
            oFrmGGS.dtConfigGeral = dtConfigGeral
            oFrmGGS.usuario = usuario
            oFrmGGS.DadosEmpresaLogada = DadosEmpresaLogada

            Select Case otipo

                Case GSS.GRUPO
                    ' The kind is set through the class name frmConsultaGSS, not through the
                    ' oFrmGGS instance. An otipo outside the three cases sets no kind.
                    frmConsultaGSS.oqueBuscar = "GRUPO"
                Case GSS.SUBGRUPO
                    frmConsultaGSS.oqueBuscar = "SUBGRUPO"
                Case GSS.SECAO
                    frmConsultaGSS.oqueBuscar = "SECAO"

            End Select

            Wait.BLL.Wait.Close()
            oFrmGGS.ShowDialog()

            ' Val returns 0 for an empty or non-numeric id, so a cancelled or empty selection
            ' leaves the text boxes unchanged and moves focus nowhere.
            If Val(frmConsultaGSS._idGSS) > 0 Then
                Select Case otipo
                    Case GSS.GRUPO
                        Me.txtCGru.Text = ExtencaoSolar.ZeroFill(frmConsultaGSS._idGSS.ToString, 5) + "  " + frmConsultaGSS._nomeGSS.ToString
                        Me.txtCGru.SelectAll()
                        Me.txtCGru.Focus()

                    Case GSS.SECAO
                        Me.txtCSec.Text = ExtencaoSolar.ZeroFill(frmConsultaGSS._idGSS.ToString, 5) + "  " + frmConsultaGSS._nomeGSS.ToString
                        Me.txtCSec.SelectAll()
                        Me.txtCSec.Focus()

                    Case GSS.SUBGRUPO
                        Me.txtCSub.Text = ExtencaoSolar.ZeroFill(frmConsultaGSS._idGSS.ToString, 5) + "  " + frmConsultaGSS._nomeGSS.ToString
                        Me.txtCSub.SelectAll()
                        Me.txtCSub.Focus()

                End Select
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            ' Closes the wait indicator again, because an exception thrown before the first Close
            ' would otherwise leave it open.
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the group, subgroup or section box from a known id. It loads the record through
    ''' ObterRelacaoGrupoSubGrupoSecaoBo and formats the first row's code and name columns.
    ''' </summary>
    Public Sub DadodoGSS(ByVal bytOque As GSS, ByVal idGSS As Integer)
        Try
            Dim Msg As String
            Dim Oque As Integer
            Dim Ogrid As String
            Dim cmp As String
            Dim atrib As String
            Dim _dtGSSReturn As DataTable

            ' Chooses the code column (atrib) and name column (Ogrid) to read from the result. Any
            ' value that is neither GRUPO nor SUBGRUPO falls to the section columns.
            If bytOque = GSS.GRUPO Then
                Msg = " do GRUPO selecionado "
                Oque = 0
                cmp = "Grupo Código :"
                atrib = "CGRU"
                Ogrid = "NGRU"

            ElseIf bytOque = GSS.SUBGRUPO Then
                Msg = " do SUBGRUPO selecionado"
                Oque = 1
                cmp = "SubGrupo Código :"
                atrib = "CSUB"
                Ogrid = "NSUB"

            Else

                Msg = " da SEÇÃO selecionada"
                Oque = 2
                cmp = "Seção Código :"
                atrib = "CSEC"
                Ogrid = "NSEC"

            End If

            _ObterRelacaoGSS = New ObterRelacaoGrupoSubGrupoSecaoBo

            _dtGSSReturn = New DataTable

            _GRUSUBSEC = New GRUSUBSEC
            _GRUSUBSEC.Id = idGSS
            ' The query object carries only the id; the name is left empty.
            _GRUSUBSEC.nOme = ""

            _ObterRelacaoGSS._GRUSUBSEC = _GRUSUBSEC
            _dtGSSReturn = _ObterRelacaoGSS.ObterRelacaoGrupoSubGrupoSecao(bytOque)

            ' A null or empty result is raised as ObterRelacaoGrupoSubGrupoSecaoExceptions so the
            ' first Catch shows the lookup-specific message. Any other error falls to the generic
            ' Catch.
            If _dtGSSReturn Is Nothing OrElse _dtGSSReturn.Rows.Count = 0 Then
                Throw New ObterRelacaoGrupoSubGrupoSecaoExceptions
            Else

                ' When bytOque is not one of the three cases, the section columns are chosen above
                ' but no Case matches, so no text box changes.
                Select Case bytOque

                    Case GSS.GRUPO
                        ' Only the first row is used. The code is padded with ZeroFill width 5 and
                        ' followed by two spaces and the name.
                        Me.txtCGru.Text = ExtencaoSolar.ZeroFill(_dtGSSReturn.Rows(0).Item(atrib).ToString, 5) + "  " + _dtGSSReturn.Rows(0).Item(Ogrid).ToString

                    Case GSS.SUBGRUPO
                        Me.txtCSub.Text = ExtencaoSolar.ZeroFill(_dtGSSReturn.Rows(0).Item(atrib).ToString, 5) + "  " + _dtGSSReturn.Rows(0).Item(Ogrid).ToString

                    Case GSS.SECAO
                        Me.txtCSec.Text = ExtencaoSolar.ZeroFill(_dtGSSReturn.Rows(0).Item(atrib).ToString, 5) + "  " + _dtGSSReturn.Rows(0).Item(Ogrid).ToString

                End Select
            End If

        Catch ex As ObterRelacaoGrupoSubGrupoSecaoExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros de Grupo/SubGrupo e Seção em sua base de dados." & vbNewLine & _
                                              "Informe o problema ao Suporte.", 2)

            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every exit. It drops the business object and forces a garbage collection.
            _ObterRelacaoGSS = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the CST search form and, when a code is chosen, writes it into txtCTri padded with
    ''' ZeroFill width 3 plus the description. Selection and focus on txtCTri happen even when
    ''' nothing is chosen.
    ''' </summary>
    Public Sub ChamaFormPesquisaCST()
        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFrmCST = New frmConsultaCST
            oFrmCST.dtConfigGeral = dtConfigGeral
            oFrmCST.usuario = usuario
            oFrmCST.DadosEmpresaLogada = DadosEmpresaLogada
            ' The result is read later through frmConsultaCST.CST and NST. Clearing them first
            ' means only a value set during this dialog can pass the Val check.
            frmConsultaCST.CST = ""
            frmConsultaCST.NST = ""

            Wait.BLL.Wait.Close()
            oFrmCST.ShowDialog()
            If Val(frmConsultaCST.CST) > 0 Then
                Me.txtCTri.Text = ExtencaoSolar.ZeroFill(frmConsultaCST.CST.ToString, 3) + "  " + frmConsultaCST.NST.ToString
            End If
            Me.txtCTri.SelectAll()
            Me.txtCTri.Focus()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one CST by code, with an empty second filter. It writes the first row's CST, padded
    ''' to width 3, and its NST into txtCTri.
    ''' </summary>
    Public Sub DadosDaCST(idCST As String)
        Try
            Dim _dtCSTReturn As DataTable
            _ObterRelacaoCST = New ObterRelacaoCSTBo

            _dtCSTReturn = New DataTable

            _dtCSTReturn = _ObterRelacaoCST.ObterRelacaoCST(idCST, "")

            ' A null or empty result triggers the specific exception, whose message includes the
            ' code searched for.
            If _dtCSTReturn Is Nothing OrElse _dtCSTReturn.Rows.Count = 0 Then
                Throw New ObterRelacaoCSTExceptions
            Else
                Me.txtCTri.Text = ExtencaoSolar.ZeroFill(_dtCSTReturn.Rows(0).Item("CST").ToString, 3) + "  " + _dtCSTReturn.Rows(0).Item("NST").ToString
            End If

        Catch ex As ObterRelacaoCSTExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros de Situações Tributárias em sua base de dados.(Valor pesquisado: " & idCST & ")" & vbNewLine & _
                                      "Informe o problema ao Suporte.", 2)

            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCST = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the NCM search form and copies the chosen code into text30 without padding. The value
    ''' is read through frmConsultaNCM._NCM, which is not cleared before the dialog opens.
    ''' </summary>
    Public Sub ChamaFormPesquisaNCM()
        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFrmNCM = New frmConsultaNCM
            oFrmNCM.dtConfigGeral = dtConfigGeral
            oFrmNCM.usuario = usuario
            oFrmNCM.DadosEmpresaLogada = DadosEmpresaLogada

            Wait.BLL.Wait.Close()
            oFrmNCM.ShowDialog()
            ' Val keeps only the leading numeric part, so a value that does not begin with a digit
            ' counts as 0 and leaves text30 unchanged.
            If Val(frmConsultaNCM._NCM) > 0 Then
                Me.text30.Text = frmConsultaNCM._NCM.ToString
            End If
            Me.text30.SelectAll()
            Me.text30.Focus()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one NCM by code, with the other three filters empty, and writes the first row's NCM
    ''' column into text30.
    ''' </summary>
    Public Sub DadosDaNCM(idNCM As String)
        Try
            Dim _dtNCMReturn As DataTable
            _ObterRelacaoNCM = New ObterRelacaoNCMBo

            _dtNCMReturn = New DataTable

            _dtNCMReturn = _ObterRelacaoNCM.ObterRelacaoNCM(idNCM, "", "", "")

            ' A null or empty result triggers the NCM-specific exception and its message box.
            ' Other errors show their own message.
            If _dtNCMReturn Is Nothing OrElse _dtNCMReturn.Rows.Count = 0 Then
                Throw New ObterRelacaoNCMExceptions
            Else
                Me.text30.Text = _dtNCMReturn.Rows(0).Item("NCM").ToString
            End If

        Catch ex As ObterRelacaoNCMExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros de N.C.M's em sua base de dados." & vbNewLine & _
                                      "Informe o problema ao Suporte.", 2)

            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCST = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the CEST search form and copies the chosen code into txtlegal_tbc. Unlike the other
    ''' lookups, the result is read from the oFrmCEST instance itself rather than through the class
    ''' name.
    ''' </summary>
    Public Sub ChamaFormPesquisaCEST()
        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFrmCEST = New frmConsultaCest()
            oFrmCEST.dtConfigGeral = dtConfigGeral
            oFrmCEST.usuario = usuario
            oFrmCEST.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFrmCEST.ShowDialog()

            If (Val(oFrmCEST._oCest) > 0) Then
                Me.txtlegal_tbc.Text = oFrmCEST._oCest.ToString
            End If
            Me.txtlegal_tbc.SelectAll()
            Me.txtlegal_tbc.Focus()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one CEST by its code, passing 0 as the first argument, the trimmed code, and two
    ''' empty filters. It writes the first row's legal_tbc column into txtlegal_tbc.
    ''' </summary>
    Public Sub DadosDaCEST(idCest As String)
        Try
            Dim _dtCESTRemonst As DataTable
            _ObterRelacaoCEST = New ObterRelacaoCestBo

            _dtCESTRemonst = New DataTable

            _dtCESTRemonst = _ObterRelacaoCEST.ObterRelacaoCest(0, idCest.Trim, "", "")

            ' A null or empty result triggers the CEST-specific exception. Any other failure shows
            ' its own message.
            If _dtCESTRemonst Is Nothing OrElse _dtCESTRemonst.Rows.Count = 0 Then
                Throw New ObterRelacaoCESTExceptions
            Else
                Me.txtlegal_tbc.Text = _dtCESTRemonst.Rows(0).Item("legal_tbc").ToString
            End If

        Catch ex As ObterRelacaoCESTExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros de códigos C.E.S.T's em sua base de dados." & vbNewLine & _
                                      "Informe o problema ao Suporte.", 2)

            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCST = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the ANP search form and copies the chosen code from frmConsultaANP._CANP into txtANP.
    ''' Focus returns to txtANP whether or not a code was chosen.
    ''' </summary>
    Public Sub ChamaFormPesquisaANP()
        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFrmANP = New frmConsultaANP
            oFrmANP.dtConfigGeral = dtConfigGeral
            oFrmANP.usuario = usuario
            oFrmANP.DadosEmpresaLogada = DadosEmpresaLogada

            Wait.BLL.Wait.Close()
            oFrmANP.ShowDialog()
            If Val(frmConsultaANP._CANP) > 0 Then
                Me.txtANP.Text = frmConsultaANP._CANP.ToString
            End If
            Me.txtANP.SelectAll()
            Me.txtANP.Focus()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one ANP code with an empty second filter and writes the first row's CANP column
    ''' into txtANP.
    ''' </summary>
    Public Sub DadosDaANP(idANP As String)
        Try
            Dim _dtANPReturn As DataTable
            _ObterRelacaoANP = New ObterRelacaoANPBo

            _dtANPReturn = New DataTable

            _dtANPReturn = _ObterRelacaoANP.ObterRelacaoANP(idANP, "")

            ' A null or empty result triggers the ANP-specific exception and its message. Any
            ' other exception shows its own text.
            If _dtANPReturn Is Nothing OrElse _dtANPReturn.Rows.Count = 0 Then
                Throw New ObterRelacaoANPExceptions
            Else
                Me.txtANP.Text = _dtANPReturn.Rows(0).Item("CANP").ToString
            End If

        Catch ex As ObterRelacaoANPExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros de códigos A.N.P em sua base de dados." & vbNewLine & _
                                      "Informe o problema ao Suporte.", 2)

            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every exit. It drops the ANP business object and forces a garbage
            ' collection.
            _ObterRelacaoANP = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
