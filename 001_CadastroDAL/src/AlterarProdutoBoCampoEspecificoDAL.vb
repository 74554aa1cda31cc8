' Updates many PRODUTO rows in one statement, writing only the columns that are filled in on
' _PRODUTO and choosing rows either by the numeric value of CST or by an NCM pattern.
' AlterarProduto walks a fixed list of 116 columns and keeps an assignment fragment for each one.
' For each filled property it also adds a positional parameter, in the same order. The filled
' fragments become the SET list, a WHERE clause is appended, and the statement runs in a
' transaction on the shared Conexao connection. _PRODUTO must be assigned first, and one instance
' serves one call because the command is disposed afterwards.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar
''' <summary>
''' Holds the transaction, the command and the source object for a single bulk update, all shared
''' through instance fields with AlterarProduto.
''' </summary>
Public Class AlterarProdutoBoCampoEspecificoDAL

#Region "Declaração Objetos"
#Region "Declaração de Variaveis"
    ''' <summary>
    ''' Set when AlterarProduto begins its transaction and cleared in the Finally block, so it is
    ''' Nothing between calls.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Created once with the instance and reused for every parameter and for the final UPDATE.
    ''' AlterarProduto cancels, disposes and sets it to Nothing on exit, so each update needs a
    ''' fresh instance of the class.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand()
#End Region
#Region "Propriedades"
    ''' <summary>
    ''' Source of the new values, read by AlterarProduto. Nullable members are written only when not
    ''' Nothing, date members only when IsDate accepts them, and string members only when their
    ''' trimmed text is not blank. String members are trimmed before the check, so they must not be
    ''' Nothing.
    ''' </summary>
    Public _PRODUTO As PRODUTO
#End Region

#End Region

    ''' <summary>
    ''' Applies the filled values of _PRODUTO to every PRODUTO row matching the filter and returns
    ''' True after commit. When cst is non-blank it wins and ncm is ignored. One of the two must be
    ''' non-blank, because otherwise sql stays empty and the command has no text to run. Any failure
    ''' rolls back and surfaces as a new Exception that carries only the original message.
    ''' </summary>
    Public Function AlterarProduto(Optional ncm As String = "", Optional cst As String = "") As Boolean
        ' Becomes True only after the commit succeeds. A failure leaves through the Catch by
        ' throwing, so the method never returns False.
        Dim _AlterarCliente As Boolean = False
        Try
            ' Opens the shared connection that both the transaction and the command use; the
            ' Finally block closes it through Conexao.Desconectar on every exit path.
            Conexao.Conectar()
            ' ReadCommitted transaction. The command is enlisted in it just before execution, so
            ' the UPDATE commits or rolls back as a unit.
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection
            With Command
                .Connection = Conexao.connection
                ' Plain text SQL with OleDb positional parameters: each "?" in the statement is
                ' filled from Parameters strictly in the order the values were added, not by name.
                .CommandType = CommandType.Text

                ' Stays empty unless one of the two filter arguments is non-blank.
                Dim sql As String = ""
                ' Two-column table with rows 0 to 116. Column 0 holds the column name followed by
                ' "=". Column 1 holds "?" when that column will be written, or "" when it is
                ' skipped. Rows 0 to 115 are filled below, and row 116 stays unset.
                Dim MAtriz(116, 1)
                Dim Cont As Integer = 0
                Dim StringSql As Object = ""
                ' Accumulates the comma-separated SET list built from the marked rows of MAtriz.
                Dim CampoBanco As Object = ""

                ' Each block below follows the same pattern: record the fragment, then mark the
                ' row "?" and add a parameter only if the value is present. The SET list is later
                ' built in row order and the parameters are added in that same order, so the nth
                ' "?" receives the nth added value. Marking a row without adding its parameter, or
                ' the reverse, would shift every later value to the wrong column.
                MAtriz(0, 0) = "CGru="
                If _PRODUTO.CGru IsNot Nothing Then
                    MAtriz(0, 1) = "?"
                    ' CGru is written only when not Nothing. A Nothing value leaves the column
                    ' unchanged rather than clearing it.
                    .Parameters.AddWithValue("?", _PRODUTO.CGru)
                Else
                    MAtriz(0, 1) = ""
                End If
                MAtriz(1, 0) = "CSub="
                If _PRODUTO.CSub IsNot Nothing Then
                    MAtriz(1, 1) = "?"
                    ' The parameter is added inside the same If as the "?" mark, which keeps the
                    ' number of placeholders equal to the number of parameters.
                    .Parameters.AddWithValue("?", _PRODUTO.CSub)
                Else
                    MAtriz(1, 1) = ""
                End If
                MAtriz(2, 0) = "CSec="
                If _PRODUTO.CSec IsNot Nothing Then
                    MAtriz(2, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CSec)
                Else
                    MAtriz(2, 1) = ""
                End If
                MAtriz(3, 0) = "Tipo="
                ' Text columns are trimmed and tested for blank instead of for Nothing. A blank
                ' value leaves the column untouched, so a text column cannot be set to blank
                ' through this method.
                If _PRODUTO.Tipo.Trim <> "" Then
                    MAtriz(3, 1) = "?"
                    ' The trimmed value is cut to at most 3 characters before binding. The other
                    ' text blocks use their own widths.
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.Tipo.Trim, 3))
                Else
                    MAtriz(3, 1) = ""
                End If
                MAtriz(4, 0) = "ORIG_MERC="
                If _PRODUTO.ORIG_MERC IsNot Nothing Then
                    MAtriz(4, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ORIG_MERC)
                Else
                    MAtriz(4, 1) = ""
                End If
                MAtriz(5, 0) = "CprodForn="
                If _PRODUTO.CprodForn.Trim <> "" Then
                    MAtriz(5, 1) = "?"
                    ' CprodForn keeps at most 50 characters after trimming.
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.CprodForn.Trim, 50))
                Else
                    MAtriz(5, 1) = ""
                End If
                MAtriz(6, 0) = "NProd="
                If _PRODUTO.NProd.Trim <> "" Then
                    MAtriz(6, 1) = "?"
                    ' NProd allows up to 255 characters, the widest limit in the list.
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.NProd.Trim, 255))
                Else
                    MAtriz(6, 1) = ""
                End If
                MAtriz(7, 0) = "Un="
                If _PRODUTO.Un.Trim <> "" Then
                    MAtriz(7, 1) = "?"
                    ' Un keeps at most 2 characters, the same as UNC further down.
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.Un.Trim, 2))
                Else
                    MAtriz(7, 1) = ""
                End If
                MAtriz(8, 0) = "Ref="
                If _PRODUTO.Ref.Trim <> "" Then
                    MAtriz(8, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.Ref.Trim, 150))
                Else
                    MAtriz(8, 1) = ""
                End If
                MAtriz(9, 0) = "Original="
                If _PRODUTO.Original.Trim <> "" Then
                    MAtriz(9, 1) = "?"
                    ' Original keeps up to 250 characters, while Ref above is cut to 150.
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.Original.Trim, 250))
                Else
                    MAtriz(9, 1) = ""
                End If
                MAtriz(10, 0) = "Marca="
                If _PRODUTO.Marca.Trim <> "" Then
                    MAtriz(10, 1) = "?"
                    ' Marca keeps up to 20 characters, the same width as Local and Bitola.
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.Marca.Trim, 20))
                Else
                    MAtriz(10, 1) = ""
                End If
                MAtriz(11, 0) = "Fisico="
                ' For these Nothing-checked members a present value of 0 is still written; only
                ' Nothing skips the column.
                If _PRODUTO.Fisico IsNot Nothing Then
                    MAtriz(11, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Fisico)
                Else
                    MAtriz(11, 1) = ""
                End If
                MAtriz(12, 0) = "Fiscal="
                If _PRODUTO.Fiscal IsNot Nothing Then
                    MAtriz(12, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Fiscal)
                Else
                    MAtriz(12, 1) = ""
                End If
                MAtriz(13, 0) = "FisicoP="
                If _PRODUTO.FisicoP IsNot Nothing Then
                    MAtriz(13, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.FisicoP)
                Else
                    MAtriz(13, 1) = ""
                End If
                MAtriz(14, 0) = "FiscalP="
                If _PRODUTO.FiscalP IsNot Nothing Then
                    MAtriz(14, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.FiscalP)
                Else
                    MAtriz(14, 1) = ""
                End If
                MAtriz(15, 0) = "Reserva="
                If _PRODUTO.Reserva IsNot Nothing Then
                    MAtriz(15, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Reserva)
                Else
                    MAtriz(15, 1) = ""
                End If
                MAtriz(16, 0) = "Fabrica="
                If _PRODUTO.Fabrica IsNot Nothing Then
                    MAtriz(16, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Fabrica)
                Else
                    MAtriz(16, 1) = ""
                End If
                MAtriz(17, 0) = "ADescC="
                If _PRODUTO.ADescC IsNot Nothing Then
                    MAtriz(17, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ADescC)
                Else
                    MAtriz(17, 1) = ""
                End If
                MAtriz(18, 0) = "AICMSC="
                If _PRODUTO.AICMSC IsNot Nothing Then
                    MAtriz(18, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AICMSC)
                Else
                    MAtriz(18, 1) = ""
                End If
                MAtriz(19, 0) = "AFrete="
                If _PRODUTO.AFrete IsNot Nothing Then
                    MAtriz(19, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AFrete)
                Else
                    MAtriz(19, 1) = ""
                End If
                MAtriz(20, 0) = "AIPI="
                If _PRODUTO.AIPI IsNot Nothing Then
                    MAtriz(20, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AIPI)
                Else
                    MAtriz(20, 1) = ""
                End If
                MAtriz(21, 0) = "AOutro="
                If _PRODUTO.AOutro IsNot Nothing Then
                    MAtriz(21, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AOutro)
                Else
                    MAtriz(21, 1) = ""
                End If
                MAtriz(22, 0) = "FabIPI="
                If _PRODUTO.FabIPI IsNot Nothing Then
                    MAtriz(22, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.FabIPI)
                Else
                    MAtriz(22, 1) = ""
                End If
                MAtriz(23, 0) = "CMC="
                If _PRODUTO.CMC IsNot Nothing Then
                    MAtriz(23, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CMC)
                Else
                    MAtriz(23, 1) = ""
                End If
                MAtriz(24, 0) = "AICMSD="
                If _PRODUTO.AICMSD IsNot Nothing Then
                    MAtriz(24, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AICMSD)
                Else
                    MAtriz(24, 1) = ""
                End If
                MAtriz(25, 0) = "CMV="
                If _PRODUTO.CMV IsNot Nothing Then
                    MAtriz(25, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CMV)
                Else
                    MAtriz(25, 1) = ""
                End If
                MAtriz(26, 0) = "ALucro="
                If _PRODUTO.ALucro IsNot Nothing Then
                    MAtriz(26, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ALucro)
                Else
                    MAtriz(26, 1) = ""
                End If
                MAtriz(27, 0) = "Venda="
                If _PRODUTO.Venda IsNot Nothing Then
                    MAtriz(27, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Venda)
                Else
                    MAtriz(27, 1) = ""
                End If
                MAtriz(28, 0) = "VVista="
                If _PRODUTO.VVista IsNot Nothing Then
                    MAtriz(28, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.VVista)
                Else
                    MAtriz(28, 1) = ""
                End If
                MAtriz(29, 0) = "VMinimo="
                If _PRODUTO.VMinimo IsNot Nothing Then
                    MAtriz(29, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.VMinimo)
                Else
                    MAtriz(29, 1) = ""
                End If
                MAtriz(30, 0) = "ADescV="
                If _PRODUTO.ADescV IsNot Nothing Then
                    MAtriz(30, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ADescV)
                Else
                    MAtriz(30, 1) = ""
                End If
                MAtriz(31, 0) = "QMaximo="
                If _PRODUTO.QMaximo IsNot Nothing Then
                    MAtriz(31, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.QMaximo)
                Else
                    MAtriz(31, 1) = ""
                End If
                MAtriz(32, 0) = "QMinimo="
                If _PRODUTO.QMinimo IsNot Nothing Then
                    MAtriz(32, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.QMinimo)
                Else
                    MAtriz(32, 1) = ""
                End If
                MAtriz(33, 0) = "QEmb="
                If _PRODUTO.QEmb IsNot Nothing Then
                    MAtriz(33, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.QEmb)
                Else
                    MAtriz(33, 1) = ""
                End If
                ' The column name is bracketed in this fragment, as Comp is further down. The
                ' fragment is inserted into the SQL verbatim, so edits must keep the brackets. The
                ' value is trimmed and cut to 20 characters.
                MAtriz(34, 0) = "[Local]="
                If _PRODUTO.Local.Trim <> "" Then
                    MAtriz(34, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.Local.Trim, 20))
                Else
                    MAtriz(34, 1) = ""
                End If
                MAtriz(35, 0) = "AComis="
                If _PRODUTO.AComis IsNot Nothing Then
                    MAtriz(35, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AComis)
                Else
                    MAtriz(35, 1) = ""
                End If
                MAtriz(36, 0) = "AISS="
                If _PRODUTO.AISS IsNot Nothing Then
                    MAtriz(36, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AISS)
                Else
                    MAtriz(36, 1) = ""
                End If
                MAtriz(37, 0) = "ASTrib="
                If _PRODUTO.ASTrib IsNot Nothing Then
                    MAtriz(37, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ASTrib)
                Else
                    MAtriz(37, 1) = ""
                End If
                MAtriz(38, 0) = "ClFisc="
                ' ClFisc and CBarra are cut to 13 characters, and Obs between them to 150.
                If _PRODUTO.ClFisc.Trim <> "" Then
                    MAtriz(38, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.ClFisc.Trim, 13))
                Else
                    MAtriz(38, 1) = ""
                End If
                MAtriz(39, 0) = "Obs="
                If _PRODUTO.Obs.Trim <> "" Then
                    MAtriz(39, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.Obs.Trim, 150))
                Else
                    MAtriz(39, 1) = ""
                End If
                MAtriz(40, 0) = "CBarra="
                If _PRODUTO.CBarra.Trim <> "" Then
                    MAtriz(40, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.CBarra.Trim, 13))
                Else
                    MAtriz(40, 1) = ""
                End If
                MAtriz(41, 0) = "Bitola="
                If _PRODUTO.Bitola.Trim <> "" Then
                    MAtriz(41, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.Bitola.Trim, 20))
                Else
                    MAtriz(41, 1) = ""
                End If
                MAtriz(42, 0) = "Peso="
                ' Peso, Comp and Larg are handled as text: each is trimmed, checked for blank and
                ' cut to 10 characters, not checked for Nothing.
                If _PRODUTO.Peso.Trim <> "" Then
                    MAtriz(42, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.Peso.Trim, 10))
                Else
                    MAtriz(42, 1) = ""
                End If
                MAtriz(43, 0) = "[Comp]="
                If _PRODUTO.Comp.Trim <> "" Then
                    MAtriz(43, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.Comp.Trim, 10))
                Else
                    MAtriz(43, 1) = ""
                End If
                MAtriz(44, 0) = "Larg="
                If _PRODUTO.Larg.Trim <> "" Then
                    MAtriz(44, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.Larg.Trim, 10))
                Else
                    MAtriz(44, 1) = ""
                End If
                MAtriz(45, 0) = "Espe="
                If _PRODUTO.Espe.Trim <> "" Then
                    ' Espe keeps up to 50 characters, unlike the 10-character width of Peso, Comp
                    ' and Larg.
                    MAtriz(45, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.Espe.Trim, 50))
                Else
                    MAtriz(45, 1) = ""
                End If
                MAtriz(46, 0) = "MPreco="
                If _PRODUTO.MPreco IsNot Nothing Then
                    MAtriz(46, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.MPreco)
                Else
                    MAtriz(46, 1) = ""
                End If
                MAtriz(47, 0) = "NEstoque="
                If _PRODUTO.NEstoque IsNot Nothing Then
                    MAtriz(47, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.NEstoque)
                Else
                    MAtriz(47, 1) = ""
                End If
                MAtriz(48, 0) = "NHabil="
                If _PRODUTO.NHabil IsNot Nothing Then
                    MAtriz(48, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.NHabil)
                Else
                    MAtriz(48, 1) = ""
                End If
                MAtriz(49, 0) = "MCF="
                If _PRODUTO.MCF IsNot Nothing Then
                    MAtriz(49, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.MCF)
                Else
                    MAtriz(49, 1) = ""
                End If
                MAtriz(50, 0) = "APromo="
                If _PRODUTO.APromo IsNot Nothing Then
                    MAtriz(50, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.APromo)
                Else
                    MAtriz(50, 1) = ""
                End If
                MAtriz(51, 0) = "Promo="
                If _PRODUTO.Promo IsNot Nothing Then
                    MAtriz(51, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Promo)
                Else
                    MAtriz(51, 1) = ""
                End If
                MAtriz(52, 0) = "VPromo="
                If _PRODUTO.VPromo IsNot Nothing Then
                    MAtriz(52, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.VPromo)
                Else
                    MAtriz(52, 1) = ""
                End If
                MAtriz(53, 0) = "DPromo="
                ' Date columns use IsDate instead of a Nothing check, so a Nothing or non-date
                ' value skips the column. A value that passes is bound as it is, without
                ' conversion.
                If IsDate(_PRODUTO.DPromo) Then
                    MAtriz(53, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.DPromo)
                Else
                    MAtriz(53, 1) = ""
                End If
                MAtriz(54, 0) = "DCad="
                ' DCad, DUReaj, DUCom and DUVen follow the same IsDate rule as DPromo.
                If IsDate(_PRODUTO.DCad) Then
                    MAtriz(54, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.DCad)
                Else
                    MAtriz(54, 1) = ""
                End If
                MAtriz(55, 0) = "DUReaj="
                If IsDate(_PRODUTO.DUReaj) Then
                    MAtriz(55, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.DUReaj)
                Else
                    MAtriz(55, 1) = ""
                End If
                MAtriz(56, 0) = "DUCom="
                If IsDate(_PRODUTO.DUCom) Then
                    MAtriz(56, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.DUCom)
                Else
                    MAtriz(56, 1) = ""
                End If
                MAtriz(57, 0) = "DUVen="
                If IsDate(_PRODUTO.DUVen) Then
                    MAtriz(57, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.DUVen)
                Else
                    MAtriz(57, 1) = ""
                End If
                MAtriz(58, 0) = "AEspec="
                If _PRODUTO.AEspec IsNot Nothing Then
                    MAtriz(58, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AEspec)
                Else
                    MAtriz(58, 1) = ""
                End If
                MAtriz(59, 0) = "UFabrica="
                If _PRODUTO.UFabrica IsNot Nothing Then
                    MAtriz(59, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UFabrica)
                Else
                    MAtriz(59, 1) = ""
                End If
                MAtriz(60, 0) = "UADesc="
                If _PRODUTO.UADesc IsNot Nothing Then
                    MAtriz(60, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UADesc)
                Else
                    MAtriz(60, 1) = ""
                End If
                MAtriz(61, 0) = "UAFrete="
                If _PRODUTO.UAFrete IsNot Nothing Then
                    MAtriz(61, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UAFrete)
                Else
                    MAtriz(61, 1) = ""
                End If
                MAtriz(62, 0) = "UAIPI="
                If _PRODUTO.UAIPI IsNot Nothing Then
                    MAtriz(62, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UAIPI)
                Else
                    MAtriz(62, 1) = ""
                End If
                MAtriz(63, 0) = "UFabIPI="
                If _PRODUTO.UFabIPI IsNot Nothing Then
                    MAtriz(63, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UFabIPI)
                Else
                    MAtriz(63, 1) = ""
                End If
                MAtriz(64, 0) = "UCMC="
                If _PRODUTO.UCMC IsNot Nothing Then
                    MAtriz(64, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UCMC)
                Else
                    MAtriz(64, 1) = ""
                End If
                MAtriz(65, 0) = "UCMV="
                If _PRODUTO.UCMV IsNot Nothing Then
                    MAtriz(65, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UCMV)
                Else
                    MAtriz(65, 1) = ""
                End If
                MAtriz(66, 0) = "UALucro="
                If _PRODUTO.UALucro IsNot Nothing Then
                    MAtriz(66, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UALucro)
                Else
                    MAtriz(66, 1) = ""
                End If
                MAtriz(67, 0) = "UVVista="
                If _PRODUTO.UVVista IsNot Nothing Then
                    MAtriz(67, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UVVista)
                Else
                    MAtriz(67, 1) = ""
                End If
                MAtriz(68, 0) = "UVenda="
                If _PRODUTO.UVenda IsNot Nothing Then
                    MAtriz(68, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UVenda)
                Else
                    MAtriz(68, 1) = ""
                End If
                MAtriz(69, 0) = "UMED="
                If _PRODUTO.UMED IsNot Nothing Then
                    MAtriz(69, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UMED)
                Else
                    MAtriz(69, 1) = ""
                End If
                MAtriz(70, 0) = "CPerc="
                If _PRODUTO.CPerc IsNot Nothing Then
                    MAtriz(70, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CPerc)
                Else
                    MAtriz(70, 1) = ""
                End If
                MAtriz(71, 0) = "CCliFor="
                If _PRODUTO.CCliFor IsNot Nothing Then
                    MAtriz(71, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CCliFor)
                Else
                    MAtriz(71, 1) = ""
                End If
                MAtriz(72, 0) = "Lote="
                If _PRODUTO.Lote IsNot Nothing Then
                    MAtriz(72, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Lote)
                Else
                    MAtriz(72, 1) = ""
                End If
                MAtriz(73, 0) = "CST="
                ' Writes the CST column from _PRODUTO.CST, independent of the cst argument that
                ' filters the rows. When both are used, the WHERE clause sees the stored values
                ' before this new value is applied. The value is cut to 3 characters.
                If _PRODUTO.CST.Trim <> "" Then
                    MAtriz(73, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.CST.Trim, 3))
                Else
                    MAtriz(73, 1) = ""
                End If
                MAtriz(74, 0) = "UNC="
                If _PRODUTO.UNC.Trim <> "" Then
                    MAtriz(74, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.UNC.Trim, 2))
                Else
                    MAtriz(74, 1) = ""
                End If
                MAtriz(75, 0) = "FabFisc="
                If _PRODUTO.FabFisc IsNot Nothing Then
                    MAtriz(75, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.FabFisc)
                Else
                    MAtriz(75, 1) = ""
                End If
                MAtriz(76, 0) = "Depos="
                If _PRODUTO.Depos IsNot Nothing Then
                    MAtriz(76, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Depos)
                Else
                    MAtriz(76, 1) = ""
                End If
                MAtriz(77, 0) = "Consig="
                If _PRODUTO.Consig IsNot Nothing Then
                    MAtriz(77, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Consig)
                Else
                    MAtriz(77, 1) = ""
                End If
                MAtriz(78, 0) = "Empres="
                If _PRODUTO.Empres IsNot Nothing Then
                    MAtriz(78, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Empres)
                Else
                    MAtriz(78, 1) = ""
                End If
                MAtriz(79, 0) = "RETVD="
                If _PRODUTO.RETVD.Trim <> "" Then
                    MAtriz(79, 1) = "?"
                    ' RETVD is trimmed and cut to 7 characters, whereas RetVN next to it is only
                    ' checked for Nothing.
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.RETVD.Trim, 7))
                Else
                    MAtriz(79, 1) = ""
                End If
                MAtriz(80, 0) = "RetVN="
                If _PRODUTO.RetVN IsNot Nothing Then
                    MAtriz(80, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.RetVN)
                Else
                    MAtriz(80, 1) = ""
                End If
                MAtriz(81, 0) = "AVenda="
                If _PRODUTO.AVenda IsNot Nothing Then
                    MAtriz(81, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AVenda)
                Else
                    MAtriz(81, 1) = ""
                End If
                MAtriz(82, 0) = "AVVista="
                If _PRODUTO.AVVista IsNot Nothing Then
                    MAtriz(82, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AVVista)
                Else
                    MAtriz(82, 1) = ""
                End If
                MAtriz(83, 0) = "AVMinimo="
                If _PRODUTO.AVMinimo IsNot Nothing Then
                    MAtriz(83, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AVMinimo)
                Else
                    MAtriz(83, 1) = ""
                End If
                MAtriz(84, 0) = "AVPromo="
                If _PRODUTO.AVPromo IsNot Nothing Then
                    MAtriz(84, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AVPromo)
                Else
                    MAtriz(84, 1) = ""
                End If
                MAtriz(85, 0) = "Lock="
                If _PRODUTO.Lock IsNot Nothing Then
                    MAtriz(85, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Lock)
                Else
                    MAtriz(85, 1) = ""
                End If
                MAtriz(86, 0) = "Grade="
                If _PRODUTO.Grade IsNot Nothing Then
                    MAtriz(86, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Grade)
                Else
                    MAtriz(86, 1) = ""
                End If
                MAtriz(87, 0) = "ART="
                If _PRODUTO.ART IsNot Nothing Then
                    MAtriz(87, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ART)
                Else
                    MAtriz(87, 1) = ""
                End If
                MAtriz(88, 0) = "AICMSDST="
                If _PRODUTO.AICMSDST IsNot Nothing Then
                    MAtriz(88, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AICMSDST)
                Else
                    MAtriz(88, 1) = ""
                End If
                MAtriz(89, 0) = "AST="
                If _PRODUTO.AST IsNot Nothing Then
                    MAtriz(89, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AST)
                Else
                    MAtriz(89, 1) = ""
                End If
                MAtriz(90, 0) = "AComisAP="
                If _PRODUTO.AComisAP IsNot Nothing Then
                    MAtriz(90, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AComisAP)
                Else
                    MAtriz(90, 1) = ""
                End If
                MAtriz(91, 0) = "AComisAV="
                If _PRODUTO.AComisAV IsNot Nothing Then
                    MAtriz(91, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AComisAV)
                Else
                    MAtriz(91, 1) = ""
                End If
                MAtriz(92, 0) = "AFx="
                If _PRODUTO.AFx IsNot Nothing Then
                    MAtriz(92, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AFx)
                Else
                    MAtriz(92, 1) = ""
                End If
                MAtriz(93, 0) = "AIF="
                If _PRODUTO.AIF IsNot Nothing Then
                    MAtriz(93, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AIF)
                Else
                    MAtriz(93, 1) = ""
                End If
                MAtriz(94, 0) = "NMo="
                If _PRODUTO.NMo IsNot Nothing Then
                    MAtriz(94, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.NMo)
                Else
                    MAtriz(94, 1) = ""
                End If
                MAtriz(95, 0) = "Indea="
                If _PRODUTO.Indea IsNot Nothing Then
                    MAtriz(95, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Indea)
                Else
                    MAtriz(95, 1) = ""
                End If
                MAtriz(96, 0) = "Serie="
                If _PRODUTO.Serie IsNot Nothing Then
                    MAtriz(96, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Serie)
                Else
                    MAtriz(96, 1) = ""
                End If
                MAtriz(97, 0) = "Fator="
                If _PRODUTO.Fator IsNot Nothing Then
                    MAtriz(97, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Fator)
                Else
                    MAtriz(97, 1) = ""
                End If
                MAtriz(98, 0) = "TEmb="
                If _PRODUTO.TEmb.Trim <> "" Then
                    MAtriz(98, 1) = "?"
                    ' TEmb keeps at most 3 characters.
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.TEmb.Trim, 3))
                Else
                    MAtriz(98, 1) = ""
                End If
                MAtriz(99, 0) = "T="
                If _PRODUTO.T.Trim <> "" Then
                    MAtriz(99, 1) = "?"
                    ' T keeps only its first character.
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.T.Trim, 1))
                Else
                    MAtriz(99, 1) = ""
                End If
                MAtriz(100, 0) = "Foto="
                If _PRODUTO.Foto.Trim <> "" Then
                    MAtriz(100, 1) = "?"
                    ' Foto keeps up to 150 characters.
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.Foto.Trim, 150))
                Else
                    MAtriz(100, 1) = ""
                End If
                MAtriz(101, 0) = "Desab="
                If _PRODUTO.Desab IsNot Nothing Then
                    MAtriz(101, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Desab)
                Else
                    MAtriz(101, 1) = ""
                End If
                MAtriz(102, 0) = "NCM="
                ' NCM is cut to 8 characters here as a written value; the ncm argument separately
                ' selects which rows are updated.
                If _PRODUTO.NCM.Trim <> "" Then
                    MAtriz(102, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.NCM.Trim, 8))
                Else
                    MAtriz(102, 1) = ""
                End If
                MAtriz(103, 0) = "Implem="
                If _PRODUTO.Implem IsNot Nothing Then
                    MAtriz(103, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Implem)
                Else
                    MAtriz(103, 1) = ""
                End If
                MAtriz(104, 0) = "peca="
                If _PRODUTO.peca IsNot Nothing Then
                    MAtriz(104, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.peca)
                Else
                    MAtriz(104, 1) = ""
                End If
                MAtriz(105, 0) = "imobil="
                If _PRODUTO.imobil IsNot Nothing Then
                    MAtriz(105, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.imobil)
                Else
                    MAtriz(105, 1) = ""
                End If
                MAtriz(106, 0) = "Insumo="
                If _PRODUTO.Insumo IsNot Nothing Then
                    MAtriz(106, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Insumo)
                Else
                    MAtriz(106, 1) = ""
                End If
                MAtriz(107, 0) = "CSTFE="
                If _PRODUTO.CSTFE.Trim <> "" Then
                    MAtriz(107, 1) = "?"
                    ' CSTFE, CSTPIS, CSTCOFINS and CSTIPI each keep at most 3 characters.
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.CSTFE.Trim, 3))
                Else
                    MAtriz(107, 1) = ""
                End If
                MAtriz(108, 0) = "CSTPIS="
                If _PRODUTO.CSTPIS.Trim <> "" Then
                    MAtriz(108, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.CSTPIS.Trim, 3))
                Else
                    MAtriz(108, 1) = ""
                End If
                MAtriz(109, 0) = "CSTCOFINS="
                If _PRODUTO.CSTCOFINS.Trim <> "" Then
                    MAtriz(109, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.CSTCOFINS.Trim, 3))
                Else
                    MAtriz(109, 1) = ""
                End If
                MAtriz(110, 0) = "CSTIPI="
                If _PRODUTO.CSTIPI.Trim <> "" Then
                    MAtriz(110, 1) = "?"
                    .Parameters.AddWithValue("?", Solar.Extencao.ExtencaoSolar.Left(_PRODUTO.CSTIPI.Trim, 3))
                Else
                    MAtriz(110, 1) = ""
                End If
                MAtriz(111, 0) = "ALIQ_ICMS_EXT="
                ' The ALIQ and BCICMS members are Nothing-checked, so they are written whenever
                ' present, including at 0.
                If _PRODUTO.ALIQ_ICMS_EXT IsNot Nothing Then
                    MAtriz(111, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ALIQ_ICMS_EXT)
                Else
                    MAtriz(111, 1) = ""
                End If
                MAtriz(112, 0) = "ALIQ_ICMS_IPI="
                If _PRODUTO.ALIQ_ICMS_IPI IsNot Nothing Then
                    MAtriz(112, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ALIQ_ICMS_IPI)
                Else
                    MAtriz(112, 1) = ""
                End If
                MAtriz(113, 0) = "BCICMS_INT="
                If _PRODUTO.BCICMS_INT IsNot Nothing Then
                    MAtriz(113, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.BCICMS_INT)
                Else
                    MAtriz(113, 1) = ""
                End If
                MAtriz(114, 0) = "BCICMS_EXT="
                If _PRODUTO.BCICMS_EXT IsNot Nothing Then
                    MAtriz(114, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.BCICMS_EXT)
                Else
                    MAtriz(114, 1) = ""
                End If
                MAtriz(115, 0) = "CProd="
                ' CProd is also part of the SET list when present. It is not used to pick rows, so
                ' a non-Nothing CProd gives every matched row that same value.
                If _PRODUTO.CProd IsNot Nothing Then
                    MAtriz(115, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CProd)
                Else
                    MAtriz(115, 1) = ""
                End If

                Dim y As Integer
                ' Joins the marked rows in row order into "name=?," pairs. Row 116 is never
                ' assigned, and an unset Object element compares equal to "", so it is skipped
                ' like any unmarked row. Example: if only CGru and NCM are present, the result is
                ' "CGru=?,NCM=?,".
                For Cont = 0 To 116
                    If MAtriz(Cont, 1) <> "" Then
                        CampoBanco = CampoBanco & MAtriz(Cont, 0) & MAtriz(Cont, 1) & ","
                    End If
                Next
                y = CampoBanco.ToString.Length - 1 'PEGO O TAMNHO DA STRING SQL E SUBTRAINDO 1, POIS AS CONTAGENS DE CARCATER É INICIADO PELO ZERO
                ' Drops the trailing comma. For "CGru=?,NCM=?," the length is 13 and y is 12, so
                ' keeping the first 12 characters gives "CGru=?,NCM=?".
                If Solar.Extencao.ExtencaoSolar.Right(CampoBanco, 1) = "," Then
                    CampoBanco = Solar.Extencao.ExtencaoSolar.Left(CampoBanco, y)
                End If
                ' The cst filter is compared numerically: Val turns the trimmed text into a
                ' number, and the database applies val to each stored CST. For example, "060"
                ' becomes 60 and matches stored values whose numeric value is 60. This branch adds
                ' no parameter, so the parameter list still lines up with the SET placeholders
                ' alone.
                If cst.Trim <> "" Then
                    sql = "UPDATE PRODUTO SET " & CampoBanco & " Where val(CST) Like '" & Val(cst.Trim) & "'"
                ElseIf ncm.Trim <> "" Then
                    ' The NCM filter is bound as the last parameter, after all SET values,
                    ' matching the final "?" in the statement. The text is used as a LIKE pattern
                    ' as given, so the caller supplies any wildcards.
                    sql = "UPDATE PRODUTO SET " & CampoBanco & " Where NCM Like ?"
                    .Parameters.AddWithValue("?", ncm.Trim)
                End If
                ' The command is enlisted in the transaction before it executes. A command on a
                ' connection with a pending transaction must carry that transaction, so this
                ' assignment has to stay ahead of ExecuteNonQuery.
                .CommandText = sql
                .Transaction = _transacao
                ' The affected row count is discarded, so an update that matched zero rows still
                ' counts as success.
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' Commit runs only after the UPDATE succeeded, and True is returned after it, so
            ' callers see True only for committed changes.
            _transacao.Commit()
            _AlterarCliente = True
            Return _AlterarCliente
        Catch ex As Exception
            ' Undoes the UPDATE when any step failed. The rethrown Exception keeps only the
            ' message, so the original type, inner exception and stack trace are not passed on.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Runs on success and on failure alike. The transaction is released and cleared, so
            ' _transacao is Nothing between calls.
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' Cancels and disposes the shared command and sets the field to Nothing. From here on
            ' the instance has no command, so another AlterarProduto call needs a new instance.
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' Forces a garbage collection, then closes the connection opened at the start through
            ' Conexao.Desconectar.
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
End Class
