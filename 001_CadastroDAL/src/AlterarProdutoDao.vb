' Writes the edited state of one PRODUTO entity back to the PRODUTO table as a single
' parameterized UPDATE inside a read-committed transaction. AlterarProduto visits the entity's
' members in a fixed order. Each member that holds a usable value adds an OleDb positional
' parameter and marks its column as included. Members that are Nothing, blank or not a date are
' left out, so those columns keep what the database already stores. The marked columns are joined
' into the SET list, a key parameter is appended for the WHERE clause, and the statement runs once
' before commit, with the shared Conexao connection opened at the start and closed in the finally
' block.
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports Loguin.DAL
''' <summary>
''' Holds the transaction, the entity to save and one command object for a single update. The
''' finally block disposes the command and sets it to Nothing, so each instance serves one call to
''' AlterarProduto.
''' </summary>
Public Class AlterarProdutoDao
    ''' <summary>
    ''' Assigned only while AlterarProduto runs. The finally block disposes it and resets it to
    ''' Nothing on both the success path and the failure path.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Entity that supplies every new column value and the key used in the WHERE clause. It must be
    ''' assigned before AlterarProduto is called, because its members are read directly, with no
    ''' check on _PRODUTO itself.
    ''' </summary>
    Public _PRODUTO As PRODUTO
    ''' <summary>
    ''' Created together with the instance. Parameters accumulate on it in the same order as the
    ''' columns are visited, and that order is what the positional ? markers rely on.
    ''' </summary>
    Dim Command As New OleDbCommand
    ''' <summary>
    ''' Returns True when the update commits. Failure never yields False: it surfaces as an
    ''' exception after the rollback in the catch block.
    ''' </summary>
    Public Function AlterarProduto() As Boolean
        Dim blnRetorno As Boolean = False
        Try
            ' Conexao is shared state from Loguin.DAL. Its connection has to be open before
            ' BeginTransaction can start a transaction on it, and the finally block closes it
            ' again.
            Conexao.Conectar()
            ' ReadCommitted is the isolation level of the whole update. The same transaction
            ' object is attached to the command just before execution and is committed or rolled
            ' back below.
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text

                Dim strCommand As String = ""

                ' Two-dimensional Object array with rows 0 to 116. In each row, slot 0 holds the
                ' column text with its equals sign. Slot 1 holds either a ? marker (column
                ' included) or an empty string (column skipped). Rows 0 to 115 are filled below;
                ' row 116 is never assigned.
                Dim arrParameters(116, 1)

                ' Row index for the loop that turns the filled rows into the SET list once every
                ' member has been checked.
                Dim y As Integer = 0
                ' Grows into the comma-separated SET list. For example, it becomes
                ' NProd=?,Un=?,CProd=?, when only those three members hold values.
                Dim Campos As Object = ""
                Dim S As Object = ""

                ' Members tested with Is Nothing are written whenever they hold any value, zero or
                ' False included. Only Nothing leaves the column untouched, so a caller must use
                ' Nothing, not 0, to mean "do not change".
                arrParameters(0, 0) = "CGru="
                If _PRODUTO.CGru Is Nothing = False Then
                    arrParameters(0, 1) = "?"
                    ' OleDb binds ? markers by position, not by name. Each AddWithValue must
                    ' therefore run in the same order as its ? appears in the final SQL. Adding
                    ' the parameter in the same block that marks the row keeps the two in step.
                    .Parameters.AddWithValue("?", _PRODUTO.CGru)
                Else
                    arrParameters(0, 1) = ""
                End If

                arrParameters(1, 0) = "CSub="
                If _PRODUTO.CSub Is Nothing = False Then
                    arrParameters(1, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CSub)
                Else
                    arrParameters(1, 1) = ""
                End If

                arrParameters(2, 0) = "CSec="
                If _PRODUTO.CSec Is Nothing = False Then
                    arrParameters(2, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CSec)
                Else
                    arrParameters(2, 1) = ""
                End If

                arrParameters(3, 0) = "Tipo="
                ' Text members are tested after trimming, so a value made only of spaces counts as
                ' empty and the column keeps its stored value. Trim is called on the member
                ' directly, so the member has to hold a string rather than Nothing.
                If _PRODUTO.Tipo.Trim <> "" Then
                    arrParameters(3, 1) = "?"
                    ' The trimmed text is sent through ExtencaoSolar.Left with 3 as the length
                    ' argument. The other text columns below follow the same pattern, each with
                    ' its own length.
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.Tipo.Trim, 3))
                Else
                    arrParameters(3, 1) = ""
                End If

                arrParameters(4, 0) = "ORIG_MERC="
                ' ORIG_MERC is checked only for Nothing, so whatever non-Nothing value the entity
                ' carries is bound as is, with no trimming or length argument.
                If _PRODUTO.ORIG_MERC Is Nothing = False Then
                    arrParameters(4, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ORIG_MERC)
                Else
                    arrParameters(4, 1) = ""
                End If

                arrParameters(5, 0) = "CprodForn="
                ' CprodForn is passed to ExtencaoSolar.Left with a length argument of 50, after
                ' trimming.
                If _PRODUTO.CprodForn.Trim <> "" Then
                    arrParameters(5, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.CprodForn.Trim, 50))
                Else
                    arrParameters(5, 1) = ""
                End If

                arrParameters(6, 0) = "NProd="
                ' NProd has a length argument of 255, the largest used for any text column in this
                ' method.
                If _PRODUTO.NProd.Trim <> "" Then
                    arrParameters(6, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.NProd.Trim, 255))
                Else
                    arrParameters(6, 1) = ""
                End If

                arrParameters(7, 0) = "Un="
                ' Un has a length argument of 2; UNC further down uses the same length.
                If _PRODUTO.Un.Trim <> "" Then
                    arrParameters(7, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.Un.Trim, 2))
                Else
                    arrParameters(7, 1) = ""
                End If

                arrParameters(8, 0) = "Ref="
                ' Ref and Foto both use a length argument of 150, and Original just below uses
                ' 250.
                If _PRODUTO.Ref.Trim <> "" Then
                    arrParameters(8, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.Ref.Trim, 150))
                Else
                    arrParameters(8, 1) = ""
                End If

                arrParameters(9, 0) = "Original="
                If _PRODUTO.Original.Trim <> "" Then
                    arrParameters(9, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.Original.Trim, 250))
                Else
                    arrParameters(9, 1) = ""
                End If

                arrParameters(10, 0) = "Marca="
                ' Marca has a length argument of 20, the same as Local and Bitola.
                If _PRODUTO.Marca.Trim <> "" Then
                    arrParameters(10, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.Marca.Trim, 20))
                Else
                    arrParameters(10, 1) = ""
                End If

                arrParameters(11, 0) = "Fisico="
                ' Fisico, Fiscal, FisicoP, FiscalP, Reserva and Fabrica all follow the nullable
                ' rule. A stored value of 0 is still sent, and only Nothing keeps the database
                ' value.
                If _PRODUTO.Fisico Is Nothing = False Then
                    arrParameters(11, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Fisico)
                Else
                    arrParameters(11, 1) = ""
                End If

                arrParameters(12, 0) = "Fiscal="
                If _PRODUTO.Fiscal Is Nothing = False Then
                    arrParameters(12, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Fiscal)
                Else
                    arrParameters(12, 1) = ""
                End If

                arrParameters(13, 0) = "FisicoP="
                If _PRODUTO.FisicoP Is Nothing = False Then
                    arrParameters(13, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.FisicoP)
                Else
                    arrParameters(13, 1) = ""
                End If

                arrParameters(14, 0) = "FiscalP="
                If _PRODUTO.FiscalP Is Nothing = False Then
                    arrParameters(14, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.FiscalP)
                Else
                    arrParameters(14, 1) = ""
                End If

                arrParameters(15, 0) = "Reserva="
                If _PRODUTO.Reserva Is Nothing = False Then
                    arrParameters(15, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Reserva)
                Else
                    arrParameters(15, 1) = ""
                End If

                arrParameters(16, 0) = "Fabrica="
                If _PRODUTO.Fabrica Is Nothing = False Then
                    arrParameters(16, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Fabrica)
                Else
                    arrParameters(16, 1) = ""
                End If

                arrParameters(17, 0) = "ADescC="
                ' This run of members, from ADescC through QEmb, is bound without any conversion,
                ' so the parameter type comes from the runtime type of each member value.
                If _PRODUTO.ADescC Is Nothing = False Then
                    arrParameters(17, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ADescC)
                Else
                    arrParameters(17, 1) = ""
                End If

                arrParameters(18, 0) = "AICMSC="
                If _PRODUTO.AICMSC Is Nothing = False Then
                    arrParameters(18, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AICMSC)
                Else
                    arrParameters(18, 1) = ""
                End If

                arrParameters(19, 0) = "AFrete="
                If _PRODUTO.AFrete Is Nothing = False Then
                    arrParameters(19, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AFrete)
                Else
                    arrParameters(19, 1) = ""
                End If

                arrParameters(20, 0) = "AIPI="
                If _PRODUTO.AIPI Is Nothing = False Then
                    arrParameters(20, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AIPI)
                Else
                    arrParameters(20, 1) = ""
                End If

                arrParameters(21, 0) = "AOutro="
                If _PRODUTO.AOutro Is Nothing = False Then
                    arrParameters(21, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AOutro)
                Else
                    arrParameters(21, 1) = ""
                End If

                arrParameters(22, 0) = "FabIPI="
                If _PRODUTO.FabIPI Is Nothing = False Then
                    arrParameters(22, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.FabIPI)
                Else
                    arrParameters(22, 1) = ""
                End If

                arrParameters(23, 0) = "CMC="
                If _PRODUTO.CMC Is Nothing = False Then
                    arrParameters(23, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CMC)
                Else
                    arrParameters(23, 1) = ""
                End If

                arrParameters(24, 0) = "AICMSD="
                If _PRODUTO.AICMSD Is Nothing = False Then
                    arrParameters(24, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AICMSD)
                Else
                    arrParameters(24, 1) = ""
                End If

                arrParameters(25, 0) = "CMV="
                If _PRODUTO.CMV Is Nothing = False Then
                    arrParameters(25, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CMV)
                Else
                    arrParameters(25, 1) = ""
                End If

                arrParameters(26, 0) = "ALucro="
                ' ALucro, Venda, VVista and VMinimo are independent columns here. Nothing in this
                ' method derives one from another, so each is written only from its own member.
                If _PRODUTO.ALucro Is Nothing = False Then
                    arrParameters(26, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ALucro)
                Else
                    arrParameters(26, 1) = ""
                End If

                arrParameters(27, 0) = "Venda="
                If _PRODUTO.Venda Is Nothing = False Then
                    arrParameters(27, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Venda)
                Else
                    arrParameters(27, 1) = ""
                End If

                arrParameters(28, 0) = "VVista="
                If _PRODUTO.VVista Is Nothing = False Then
                    arrParameters(28, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.VVista)
                Else
                    arrParameters(28, 1) = ""
                End If

                arrParameters(29, 0) = "VMinimo="
                If _PRODUTO.VMinimo Is Nothing = False Then
                    arrParameters(29, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.VMinimo)
                Else
                    arrParameters(29, 1) = ""
                End If

                arrParameters(30, 0) = "ADescV="
                If _PRODUTO.ADescV Is Nothing = False Then
                    arrParameters(30, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ADescV)
                Else
                    arrParameters(30, 1) = ""
                End If

                arrParameters(31, 0) = "QMaximo="
                If _PRODUTO.QMaximo Is Nothing = False Then
                    arrParameters(31, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.QMaximo)
                Else
                    arrParameters(31, 1) = ""
                End If

                arrParameters(32, 0) = "QMinimo="
                If _PRODUTO.QMinimo Is Nothing = False Then
                    arrParameters(32, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.QMinimo)
                Else
                    arrParameters(32, 1) = ""
                End If

                arrParameters(33, 0) = "QEmb="
                If _PRODUTO.QEmb Is Nothing = False Then
                    arrParameters(33, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.QEmb)
                Else
                    arrParameters(33, 1) = ""
                End If

                arrParameters(34, 0) = "[Local]="
                ' Brackets around Local make the provider read the name as a column identifier.
                ' The trimmed value then goes through ExtencaoSolar.Left with length 20.
                If _PRODUTO.Local.Trim <> "" Then
                    arrParameters(34, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.Local.Trim, 20))
                Else
                    arrParameters(34, 1) = ""
                End If

                arrParameters(35, 0) = "AComis="
                If _PRODUTO.AComis Is Nothing = False Then
                    arrParameters(35, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AComis)
                Else
                    arrParameters(35, 1) = ""
                End If

                arrParameters(36, 0) = "AISS="
                If _PRODUTO.AISS Is Nothing = False Then
                    arrParameters(36, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AISS)
                Else
                    arrParameters(36, 1) = ""
                End If

                arrParameters(37, 0) = "ASTrib="
                If _PRODUTO.ASTrib Is Nothing = False Then
                    arrParameters(37, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ASTrib)
                Else
                    arrParameters(37, 1) = ""
                End If

                arrParameters(38, 0) = "ClFisc="
                ' ClFisc and CBarra both use a length argument of 13 after trimming.
                If _PRODUTO.ClFisc.Trim <> "" Then
                    arrParameters(38, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.ClFisc.Trim, 13))
                Else
                    arrParameters(38, 1) = ""
                End If

                arrParameters(39, 0) = "Obs="
                ' Obs is the only trimmed text column written without ExtencaoSolar.Left, so its
                ' whole trimmed text is bound.
                If _PRODUTO.Obs.Trim <> "" Then
                    arrParameters(39, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Obs.Trim)
                Else
                    arrParameters(39, 1) = ""
                End If

                arrParameters(40, 0) = "CBarra="
                If _PRODUTO.CBarra.Trim <> "" Then
                    arrParameters(40, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.CBarra.Trim, 13))
                Else
                    arrParameters(40, 1) = ""
                End If

                arrParameters(41, 0) = "Bitola="
                If _PRODUTO.Bitola.Trim <> "" Then
                    arrParameters(41, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.Bitola.Trim, 20))
                Else
                    arrParameters(41, 1) = ""
                End If

                arrParameters(42, 0) = "Peso="
                ' Peso, Comp and Larg are text members here. Each is trimmed and passed with a
                ' length argument of 10, and a blank value leaves the column unchanged.
                If _PRODUTO.Peso.Trim <> "" Then
                    arrParameters(42, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.Peso.Trim, 10))
                Else
                    arrParameters(42, 1) = ""
                End If

                arrParameters(43, 0) = "[Comp]="
                ' Comp is bracketed like Local, so the provider reads it as a column name.
                If _PRODUTO.Comp.Trim <> "" Then
                    arrParameters(43, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.Comp.Trim, 10))
                Else
                    arrParameters(43, 1) = ""
                End If

                arrParameters(44, 0) = "Larg="
                If _PRODUTO.Larg.Trim <> "" Then
                    arrParameters(44, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.Larg.Trim, 10))
                Else
                    arrParameters(44, 1) = ""
                End If

                arrParameters(45, 0) = "Espe="
                ' Espe uses a length argument of 50, like CprodForn.
                If _PRODUTO.Espe.Trim <> "" Then
                    arrParameters(45, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.Espe.Trim, 50))
                Else
                    arrParameters(45, 1) = ""
                End If

                arrParameters(46, 0) = "MPreco="
                ' MPreco, NEstoque, NHabil and MCF follow the nullable rule. A value of False or 0
                ' is written, and only Nothing is skipped.
                If _PRODUTO.MPreco Is Nothing = False Then
                    arrParameters(46, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.MPreco)
                Else
                    arrParameters(46, 1) = ""
                End If

                arrParameters(47, 0) = "NEstoque="
                If _PRODUTO.NEstoque Is Nothing = False Then
                    arrParameters(47, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.NEstoque)
                Else
                    arrParameters(47, 1) = ""
                End If

                arrParameters(48, 0) = "NHabil="
                If _PRODUTO.NHabil Is Nothing = False Then
                    arrParameters(48, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.NHabil)
                Else
                    arrParameters(48, 1) = ""
                End If

                arrParameters(49, 0) = "MCF="
                If _PRODUTO.MCF Is Nothing = False Then
                    arrParameters(49, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.MCF)
                Else
                    arrParameters(49, 1) = ""
                End If

                arrParameters(50, 0) = "APromo="
                If _PRODUTO.APromo Is Nothing = False Then
                    arrParameters(50, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.APromo)
                Else
                    arrParameters(50, 1) = ""
                End If

                arrParameters(51, 0) = "Promo="
                ' The promotion members APromo, Promo and VPromo are tested independently. One of
                ' them can be updated while the others keep their stored values.
                If _PRODUTO.Promo Is Nothing = False Then
                    arrParameters(51, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Promo)
                Else
                    arrParameters(51, 1) = ""
                End If

                arrParameters(52, 0) = "VPromo="
                If _PRODUTO.VPromo Is Nothing = False Then
                    arrParameters(52, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.VPromo)
                Else
                    arrParameters(52, 1) = ""
                End If

                arrParameters(53, 0) = "DPromo="
                ' Date members are included only when IsDate accepts them. A Nothing value, or
                ' text that does not parse as a date, leaves the column unchanged. The member is
                ' bound as it stands, not converted to a date first.
                If IsDate(_PRODUTO.DPromo) = True Then
                    arrParameters(53, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.DPromo)
                Else
                    arrParameters(53, 1) = ""
                End If

                arrParameters(54, 0) = "DCad="
                ' DCad, DUReaj, DUCom and DUVen use the same IsDate test as DPromo, so each date
                ' column is updated only when its member holds a recognizable date.
                If IsDate(_PRODUTO.DCad) = True Then
                    arrParameters(54, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.DCad)
                Else
                    arrParameters(54, 1) = ""
                End If

                arrParameters(55, 0) = "DUReaj="
                If IsDate(_PRODUTO.DUReaj) = True Then
                    arrParameters(55, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.DUReaj)
                Else
                    arrParameters(55, 1) = ""
                End If

                arrParameters(56, 0) = "DUCom="
                If IsDate(_PRODUTO.DUCom) = True Then
                    arrParameters(56, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.DUCom)
                Else
                    arrParameters(56, 1) = ""
                End If

                arrParameters(57, 0) = "DUVen="
                If IsDate(_PRODUTO.DUVen) = True Then
                    arrParameters(57, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.DUVen)
                Else
                    arrParameters(57, 1) = ""
                End If

                arrParameters(58, 0) = "AEspec="
                ' From AEspec onward the U-prefixed members each map to their own column with the
                ' nullable rule, independent of the unprefixed members of the same stem above.
                If _PRODUTO.AEspec Is Nothing = False Then
                    arrParameters(58, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AEspec)
                Else
                    arrParameters(58, 1) = ""
                End If

                arrParameters(59, 0) = "UFabrica="
                If _PRODUTO.UFabrica Is Nothing = False Then
                    arrParameters(59, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UFabrica)
                Else
                    arrParameters(59, 1) = ""
                End If

                arrParameters(60, 0) = "UADesc="
                If _PRODUTO.UADesc Is Nothing = False Then
                    arrParameters(60, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UADesc)
                Else
                    arrParameters(60, 1) = ""
                End If

                arrParameters(61, 0) = "UAFrete="
                If _PRODUTO.UAFrete Is Nothing = False Then
                    arrParameters(61, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UAFrete)
                Else
                    arrParameters(61, 1) = ""
                End If

                arrParameters(62, 0) = "UAIPI="
                If _PRODUTO.UAIPI Is Nothing = False Then
                    arrParameters(62, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UAIPI)
                Else
                    arrParameters(62, 1) = ""
                End If

                arrParameters(63, 0) = "UFabIPI="
                If _PRODUTO.UFabIPI Is Nothing = False Then
                    arrParameters(63, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UFabIPI)
                Else
                    arrParameters(63, 1) = ""
                End If

                arrParameters(64, 0) = "UCMC="
                If _PRODUTO.UCMC Is Nothing = False Then
                    arrParameters(64, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UCMC)
                Else
                    arrParameters(64, 1) = ""
                End If

                arrParameters(65, 0) = "UCMV="
                If _PRODUTO.UCMV Is Nothing = False Then
                    arrParameters(65, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UCMV)
                Else
                    arrParameters(65, 1) = ""
                End If

                arrParameters(66, 0) = "UALucro="
                If _PRODUTO.UALucro Is Nothing = False Then
                    arrParameters(66, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UALucro)
                Else
                    arrParameters(66, 1) = ""
                End If

                arrParameters(67, 0) = "UVVista="
                If _PRODUTO.UVVista Is Nothing = False Then
                    arrParameters(67, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UVVista)
                Else
                    arrParameters(67, 1) = ""
                End If

                arrParameters(68, 0) = "UVenda="
                If _PRODUTO.UVenda Is Nothing = False Then
                    arrParameters(68, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UVenda)
                Else
                    arrParameters(68, 1) = ""
                End If

                arrParameters(69, 0) = "UMED="
                If _PRODUTO.UMED Is Nothing = False Then
                    arrParameters(69, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UMED)
                Else
                    arrParameters(69, 1) = ""
                End If

                arrParameters(70, 0) = "CPerc="
                If _PRODUTO.CPerc Is Nothing = False Then
                    arrParameters(70, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CPerc)
                Else
                    arrParameters(70, 1) = ""
                End If

                arrParameters(71, 0) = "CCliFor="
                ' CCliFor and Lote are bound whenever they are not Nothing, with no trimming, even
                ' if Lote holds text.
                If _PRODUTO.CCliFor Is Nothing = False Then
                    arrParameters(71, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CCliFor)
                Else
                    arrParameters(71, 1) = ""
                End If

                arrParameters(72, 0) = "Lote="
                If _PRODUTO.Lote Is Nothing = False Then
                    arrParameters(72, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Lote)
                Else
                    arrParameters(72, 1) = ""
                End If

                arrParameters(73, 0) = "CST="
                ' CST uses a length argument of 3. CSTFE, CSTPIS, CSTCOFINS and CSTIPI further
                ' down use the same length.
                If _PRODUTO.CST.Trim <> "" Then
                    arrParameters(73, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.CST.Trim, 3))
                Else
                    arrParameters(73, 1) = ""
                End If

                arrParameters(74, 0) = "UNC="
                If _PRODUTO.UNC.Trim <> "" Then
                    arrParameters(74, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.UNC.Trim, 2))
                Else
                    arrParameters(74, 1) = ""
                End If

                arrParameters(75, 0) = "FabFisc="
                If _PRODUTO.FabFisc Is Nothing = False Then
                    arrParameters(75, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.FabFisc)
                Else
                    arrParameters(75, 1) = ""
                End If

                arrParameters(76, 0) = "Depos="
                If _PRODUTO.Depos Is Nothing = False Then
                    arrParameters(76, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Depos)
                Else
                    arrParameters(76, 1) = ""
                End If

                arrParameters(77, 0) = "Consig="
                If _PRODUTO.Consig Is Nothing = False Then
                    arrParameters(77, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Consig)
                Else
                    arrParameters(77, 1) = ""
                End If

                arrParameters(78, 0) = "Empres="
                If _PRODUTO.Empres Is Nothing = False Then
                    arrParameters(78, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Empres)
                Else
                    arrParameters(78, 1) = ""
                End If

                arrParameters(79, 0) = "RETVD="
                ' RETVD is a trimmed text column with a length argument of 7. RetVN, in the next
                ' block, is tested only for Nothing.
                If _PRODUTO.RETVD.Trim <> "" Then
                    arrParameters(79, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.RETVD.Trim, 7))
                Else
                    arrParameters(79, 1) = ""
                End If

                arrParameters(80, 0) = "RetVN="
                If _PRODUTO.RetVN Is Nothing = False Then
                    arrParameters(80, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.RetVN)
                Else
                    arrParameters(80, 1) = ""
                End If

                arrParameters(81, 0) = "AVenda="
                If _PRODUTO.AVenda Is Nothing = False Then
                    arrParameters(81, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AVenda)
                Else
                    arrParameters(81, 1) = ""
                End If

                arrParameters(82, 0) = "AVVista="
                If _PRODUTO.AVVista Is Nothing = False Then
                    arrParameters(82, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AVVista)
                Else
                    arrParameters(82, 1) = ""
                End If

                arrParameters(83, 0) = "AVMinimo="
                If _PRODUTO.AVMinimo Is Nothing = False Then
                    arrParameters(83, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AVMinimo)
                Else
                    arrParameters(83, 1) = ""
                End If

                arrParameters(84, 0) = "AVPromo="
                If _PRODUTO.AVPromo Is Nothing = False Then
                    arrParameters(84, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AVPromo)
                Else
                    arrParameters(84, 1) = ""
                End If

                arrParameters(85, 0) = "Lock="
                ' Lock is handled like any other column: it is included when non-Nothing and bound
                ' positionally in this order.
                If _PRODUTO.Lock Is Nothing = False Then
                    arrParameters(85, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Lock)
                Else
                    arrParameters(85, 1) = ""
                End If

                arrParameters(86, 0) = "Grade="
                If _PRODUTO.Grade Is Nothing = False Then
                    arrParameters(86, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Grade)
                Else
                    arrParameters(86, 1) = ""
                End If

                arrParameters(87, 0) = "ART="
                If _PRODUTO.ART Is Nothing = False Then
                    arrParameters(87, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ART)
                Else
                    arrParameters(87, 1) = ""
                End If

                arrParameters(88, 0) = "AICMSDST="
                If _PRODUTO.AICMSDST Is Nothing = False Then
                    arrParameters(88, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AICMSDST)
                Else
                    arrParameters(88, 1) = ""
                End If

                arrParameters(89, 0) = "AST="
                If _PRODUTO.AST Is Nothing = False Then
                    arrParameters(89, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AST)
                Else
                    arrParameters(89, 1) = ""
                End If

                arrParameters(90, 0) = "AComisAP="
                If _PRODUTO.AComisAP Is Nothing = False Then
                    arrParameters(90, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AComisAP)
                Else
                    arrParameters(90, 1) = ""
                End If

                arrParameters(91, 0) = "AComisAV="
                If _PRODUTO.AComisAV Is Nothing = False Then
                    arrParameters(91, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AComisAV)
                Else
                    arrParameters(91, 1) = ""
                End If

                arrParameters(92, 0) = "AFx="
                If _PRODUTO.AFx Is Nothing = False Then
                    arrParameters(92, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AFx)
                Else
                    arrParameters(92, 1) = ""
                End If

                arrParameters(93, 0) = "AIF="
                If _PRODUTO.AIF Is Nothing = False Then
                    arrParameters(93, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.AIF)
                Else
                    arrParameters(93, 1) = ""
                End If

                arrParameters(94, 0) = "NMo="
                If _PRODUTO.NMo Is Nothing = False Then
                    arrParameters(94, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.NMo)
                Else
                    arrParameters(94, 1) = ""
                End If

                arrParameters(95, 0) = "Indea="
                If _PRODUTO.Indea Is Nothing = False Then
                    arrParameters(95, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Indea)
                Else
                    arrParameters(95, 1) = ""
                End If

                arrParameters(96, 0) = "Serie="
                If _PRODUTO.Serie Is Nothing = False Then
                    arrParameters(96, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Serie)
                Else
                    arrParameters(96, 1) = ""
                End If

                arrParameters(97, 0) = "Fator="
                If _PRODUTO.Fator Is Nothing = False Then
                    arrParameters(97, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Fator)
                Else
                    arrParameters(97, 1) = ""
                End If

                arrParameters(98, 0) = "TEmb="
                ' TEmb uses a length argument of 3 after trimming.
                If _PRODUTO.TEmb.Trim <> "" Then
                    arrParameters(98, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.TEmb.Trim, 3))
                Else
                    arrParameters(98, 1) = ""
                End If

                arrParameters(99, 0) = "T="
                ' T has a length argument of 1, the smallest used for any text column here.
                If _PRODUTO.T.Trim <> "" Then
                    arrParameters(99, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.T.Trim, 1))
                Else
                    arrParameters(99, 1) = ""
                End If

                arrParameters(100, 0) = "Foto="
                If _PRODUTO.Foto.Trim <> "" Then
                    arrParameters(100, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.Foto.Trim, 150))
                Else
                    arrParameters(100, 1) = ""
                End If

                arrParameters(101, 0) = "Desab="
                If _PRODUTO.Desab Is Nothing = False Then
                    arrParameters(101, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Desab)
                Else
                    arrParameters(101, 1) = ""
                End If

                arrParameters(102, 0) = "NCM="
                ' NCM has a length argument of 8 after trimming. A blank NCM leaves the stored
                ' code in place.
                If _PRODUTO.NCM.Trim <> "" Then
                    arrParameters(102, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.NCM.Trim, 8))
                Else
                    arrParameters(102, 1) = ""
                End If

                arrParameters(103, 0) = "Implem="
                If _PRODUTO.Implem Is Nothing = False Then
                    arrParameters(103, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Implem)
                Else
                    arrParameters(103, 1) = ""
                End If

                arrParameters(104, 0) = "peca="
                If _PRODUTO.peca Is Nothing = False Then
                    arrParameters(104, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.peca)
                Else
                    arrParameters(104, 1) = ""
                End If

                arrParameters(105, 0) = "imobil="
                If _PRODUTO.imobil Is Nothing = False Then
                    arrParameters(105, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.imobil)
                Else
                    arrParameters(105, 1) = ""
                End If

                arrParameters(106, 0) = "Insumo="
                If _PRODUTO.Insumo Is Nothing = False Then
                    arrParameters(106, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Insumo)
                Else
                    arrParameters(106, 1) = ""
                End If

                arrParameters(107, 0) = "CSTFE="
                ' The four CST columns for FE, PIS, COFINS and IPI share the length argument 3 and
                ' the blank-means-unchanged rule.
                If _PRODUTO.CSTFE.Trim <> "" Then
                    arrParameters(107, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.CSTFE.Trim, 3))
                Else
                    arrParameters(107, 1) = ""
                End If

                arrParameters(108, 0) = "CSTPIS="
                If _PRODUTO.CSTPIS.Trim <> "" Then
                    arrParameters(108, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.CSTPIS.Trim, 3))
                Else
                    arrParameters(108, 1) = ""
                End If

                arrParameters(109, 0) = "CSTCOFINS="
                If _PRODUTO.CSTCOFINS.Trim <> "" Then
                    arrParameters(109, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.CSTCOFINS.Trim, 3))
                Else
                    arrParameters(109, 1) = ""
                End If

                arrParameters(110, 0) = "CSTIPI="
                If _PRODUTO.CSTIPI.Trim <> "" Then
                    arrParameters(110, 1) = "?"
                    .Parameters.AddWithValue("?", ExtencaoSolar.Left(_PRODUTO.CSTIPI.Trim, 3))
                Else
                    arrParameters(110, 1) = ""
                End If

                arrParameters(111, 0) = "ALIQ_ICMS_EXT="
                ' The ICMS rate and base members from here to BCICMS_EXT are bound only when
                ' non-Nothing, with no range check on the values.
                If _PRODUTO.ALIQ_ICMS_EXT Is Nothing = False Then
                    arrParameters(111, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ALIQ_ICMS_EXT)
                Else
                    arrParameters(111, 1) = ""
                End If

                arrParameters(112, 0) = "ALIQ_ICMS_IPI="
                If _PRODUTO.ALIQ_ICMS_IPI Is Nothing = False Then
                    arrParameters(112, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.ALIQ_ICMS_IPI)
                Else
                    arrParameters(112, 1) = ""
                End If

                arrParameters(113, 0) = "BCICMS_INT="
                If _PRODUTO.BCICMS_INT Is Nothing = False Then
                    arrParameters(113, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.BCICMS_INT)
                Else
                    arrParameters(113, 1) = ""
                End If

                arrParameters(114, 0) = "BCICMS_EXT="
                If _PRODUTO.BCICMS_EXT Is Nothing = False Then
                    arrParameters(114, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.BCICMS_EXT)
                Else
                    arrParameters(114, 1) = ""
                End If

                arrParameters(115, 0) = "CProd="
                ' When CProd holds a value it also appears in the SET list, so the key column is
                ' assigned its own value. Its parameter is the one added just before the WHERE
                ' parameter, matching the order of the two markers.
                If _PRODUTO.CProd Is Nothing = False Then
                    arrParameters(115, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CProd)
                Else
                    arrParameters(115, 1) = ""
                End If

                ' Visits rows 0 through 116 in ascending order, the same order in which the
                ' parameters were added. Each included row appends column, marker and comma. Row
                ' 116 was never assigned; under VB comparison an unset element equals an empty
                ' string, so it adds nothing. Example: with only NProd, Un and CProd set, Campos
                ' ends as NProd=?,Un=?,CProd=?,
                While y <= 116
                    If arrParameters(y, 1) <> "" Then Campos = Campos & arrParameters(y, 0) & arrParameters(y, 1) & ","
                    y = y + 1
                End While
                ' i is one less than the text length, which is the number of characters before the
                ' final comma. For NProd=?,Un=?,CProd=?, the length is 21, so i is 20.
                Dim i As Integer = Campos.ToString.Length - 1
                ' Keeping the leading i characters drops the trailing comma, giving
                ' NProd=?,Un=?,CProd=? in the example. When no row was included Campos is empty,
                ' has no final comma, and is left as it is.
                If ExtencaoSolar.Right(Campos, 1) = "," Then Campos = ExtencaoSolar.Left(Campos, i)
                ' For the example the text becomes UPDATE PRODUTO SET NProd=?,Un=?,CProd=? Where
                ' CProd=?. If no member was included, the SET list is empty, the text is not a
                ' valid UPDATE, and execution throws, which sends control to the rollback in the
                ' catch block.
                strCommand = "UPDATE PRODUTO SET " & Campos & " Where CProd=?"
                ' Added last because the WHERE marker is the last ? in the text. It is added even
                ' when CProd was Nothing and therefore left out of the SET list.
                .Parameters.AddWithValue("?", _PRODUTO.CProd)
                .CommandText = strCommand
                ' An OleDb command on a connection with a pending transaction must carry that
                ' transaction, or execution throws.
                .Transaction = _transacao
                ' The affected row count is discarded. An update whose key matches no row still
                ' reaches the commit and returns True.
                .ExecuteNonQuery()
                ' Removes the bound values once the statement has run.
                .Parameters.Clear()
            End With
            ' Commit runs only after ExecuteNonQuery returned without error, and it is the only
            ' path that returns True.
            _transacao.Commit()
            blnRetorno = True
            Return blnRetorno
        Catch ex As Exception
            ' Undoes any change made inside the transaction. The new exception carries only the
            ' message text of the one that was caught.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Runs whichever path was taken, releasing the transaction and clearing the field so
            ' no finished transaction stays referenced by the instance.
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            ' Disposes the command and sets the field to Nothing. Because of this, each instance
            ' supports a single call to AlterarProduto.
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            ' Closes the shared connection opened at the start of the method, so the next user of
            ' Conexao has to connect again.
            Conexao.Desconectar()
        End Try

    End Function
End Class
