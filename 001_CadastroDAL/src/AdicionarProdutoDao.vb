' Inserts one product row into the PRODUTO table through OleDb inside a ReadCommitted transaction,
' and sends only the columns whose values in the PRODUTO entity pass a presence test.
' AdicionarProduto walks the entity field by field. For each field it records the column name and
' a "?" placeholder in a two-column array, and adds the matching parameter to a shared
' OleDbCommand in the same order. Two loops then join the filled rows into the column list and the
' VALUES list. OleDb binds "?" parameters by position, so the order in which parameters are added
' must match the order of the array rows. The caller sets the public _PRODUTO field first; the
' connection comes from Conexao, which is opened at the start and closed in Finally whether the
' insert succeeds or throws.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Holds one OleDbCommand and one transaction as fields, and AdicionarProduto disposes and clears
''' both at its end. Each instance therefore serves a single insert: a second call meets a Nothing
''' Command when setting its Connection and fails inside the Try, where it is rolled back and
''' rethrown.
''' </summary>
Public Class AdicionarProdutoDao

    ''' <summary>
    ''' Set by BeginTransaction at the start of AdicionarProduto and reset to Nothing in Finally.
    ''' The Catch and Finally blocks test it for Nothing because the failure may come before the
    ''' transaction exists, for example when Conexao.Conectar throws.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    ''' <summary>
    ''' Entity to insert, which must be assigned before AdicionarProduto runs. Every block reads it,
    ''' and a Nothing value throws on first access, which the Catch turns into a rolled-back,
    ''' rethrown Exception. The string properties that get Trim must not be Nothing either, since
    ''' calling Trim on Nothing throws in the same way.
    ''' </summary>
    Public _PRODUTO As PRODUTO
    ''' <summary>
    ''' Created once with the instance and reused as the insert command. Parameters are appended to
    ''' it while the array is being built, before its CommandText is known.
    ''' </summary>
    Dim Command As New OleDbCommand

    ''' <summary>
    ''' Returns True only after the row is inserted and committed. There is no False path: any
    ''' failure rolls back and throws instead, so callers must handle exceptions rather than test
    ''' the result.
    ''' </summary>
    Function AdicionarProduto() As Boolean
        Dim Retorno As Boolean = False
        Try
            'Conecta e abre a transação
            Conexao.Conectar()
            ' Conexao.Conectar opens the connection that Conexao.connection exposes, and the
            ' transaction is started on it with ReadCommitted. The single INSERT therefore runs
            ' inside a transaction that is committed only if ExecuteNonQuery returns without
            ' error.
            _transacao = Conexao.connection.BeginTransaction(Data.IsolationLevel.ReadCommitted)

            ' Inside this With block, the unqualified Command references and the leading-dot
            ' members refer to the same field object, so parameters added through either form land
            ' in one collection.
            With Command
                .Connection = Conexao.connection
                ' Plain SQL text with positional "?" markers. The name passed to AddWithValue is
                ' only a label; OleDb matches values to markers by their order in the Parameters
                ' collection.
                .CommandType = CommandType.Text
                ' Final SQL text, assembled only after every field has been examined.
                Dim cmd As String = ""
                Dim ArrayParametros(,) As Object
                ' Rows 0 to 116 give 117 slots. Column 0 holds the column name, and column 1 holds
                ' "?" when the value is sent or "" when it is left out. Rows 0 to 115 are filled
                ' below and row 116 stays Nothing. Rows guarded by IsNot Nothing checks also stay
                ' Nothing when the property is Nothing, and the join loops treat Nothing like ""
                ' and skip such rows.
                ReDim ArrayParametros(0 To 116, 0 To 1)
                ' Index of the last character of a joined list, reused for both lists when the
                ' trailing comma is cut off.
                Dim divirgula As Integer = 0
                Dim ValorString As Object = ""
                ' Campos collects the column names and ValorString the placeholders; both start as
                ' "" so the first append begins the list.
                Dim Campos As Object = ""
                ' Each block below follows one pattern. The column name is written to column 0,
                ' and only when the value passes the test is "?" written to column 1 and the
                ' parameter added, so row index order and parameter order stay the same. A new
                ' column must sit at the row index matching where its parameter is added, or
                ' values shift into the wrong columns.
                ArrayParametros(0, 0) = "CGru"
                ' Numeric fields are sent only when Val gives a number above zero. Zero, negative
                ' values, empty text and text that does not start with a digit are left out, so
                ' the column gets whatever the table supplies for an omitted column. Val reads
                ' leading digits, so "12abc" counts as 12 and is sent, while "0" or "" is omitted.
                If Val(_PRODUTO.CGru) > 0 Then
                    ArrayParametros(0, 1) = "?"
                    ' The property value itself is bound, not the Val result, so AddWithValue
                    ' infers the OleDb type from the property's own type.
                    Command.Parameters.AddWithValue("?", _PRODUTO.CGru)
                Else
                    ArrayParametros(0, 1) = ""
                End If
                ArrayParametros(1, 0) = "CSub"
                If Val(_PRODUTO.CGru) > 0 Then
                    ArrayParametros(1, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.CSub)
                Else
                    ArrayParametros(1, 1) = ""
                End If
                ArrayParametros(2, 0) = "CSec"
                If Val(_PRODUTO.CSec) > 0 Then
                    ArrayParametros(2, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.CSec)
                Else
                    ArrayParametros(2, 1) = ""
                End If

                ArrayParametros(3, 0) = "Tipo"
                ' Text fields are sent only when non-empty after Trim, so a value made only of
                ' spaces is left out like an empty one.
                If _PRODUTO.Tipo.Trim <> "" Then
                    ArrayParametros(3, 1) = "?"
                    ' Left cuts the trimmed text to the column width. For example, a Tipo of "
                    ' ABCD " becomes "ABCD" after Trim and "ABC" after Left with length 3; shorter
                    ' text passes unchanged.
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.Tipo.Trim, 3))
                Else
                    ArrayParametros(3, 1) = ""
                End If
                ArrayParametros(4, 0) = "CProd"
                If Val(_PRODUTO.CProd) > 0 Then
                    ArrayParametros(4, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.CProd)
                Else
                    ArrayParametros(4, 1) = ""
                End If
                ArrayParametros(5, 0) = "CprodForn"
                If _PRODUTO.CprodForn.Trim <> "" Then
                    ArrayParametros(5, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.CprodForn.Trim, 50))
                Else
                    ArrayParametros(5, 1) = ""
                End If
                ArrayParametros(6, 0) = "NProd"
                If _PRODUTO.NProd.Trim <> "" Then
                    ArrayParametros(6, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.NProd.Trim, 255))
                Else
                    ArrayParametros(6, 1) = ""
                End If
                ArrayParametros(7, 0) = "Un"
                If _PRODUTO.Un.Trim <> "" Then
                    ArrayParametros(7, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.Un.Trim, 2))
                Else
                    ArrayParametros(7, 1) = ""
                End If
                ArrayParametros(8, 0) = "Ref"
                If _PRODUTO.Ref.Trim <> "" Then
                    ArrayParametros(8, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.Ref.Trim, 150))
                Else
                    ArrayParametros(8, 1) = ""
                End If
                ArrayParametros(9, 0) = "Original"
                If _PRODUTO.Original.Trim <> "" Then
                    ArrayParametros(9, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.Original.Trim, 250))
                Else
                    ArrayParametros(9, 1) = ""
                End If
                ArrayParametros(10, 0) = "Marca"
                If _PRODUTO.Marca.Trim <> "" Then
                    ArrayParametros(10, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.Marca.Trim, 20))
                Else
                    ArrayParametros(10, 1) = ""
                End If
                ArrayParametros(11, 0) = "Fisico"
                If Val(_PRODUTO.Fisico) > 0 Then
                    ArrayParametros(11, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Fisico)
                Else
                    ArrayParametros(11, 1) = ""
                End If
                ArrayParametros(12, 0) = "Fiscal"
                If Val(_PRODUTO.Fiscal) > 0 Then
                    ArrayParametros(12, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Fiscal)
                Else
                    ArrayParametros(12, 1) = ""
                End If
                ArrayParametros(13, 0) = "FisicoP"
                If Val(_PRODUTO.FisicoP) > 0 Then
                    ArrayParametros(13, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.FisicoP)
                Else
                    ArrayParametros(13, 1) = ""
                End If
                ArrayParametros(14, 0) = "FiscalP"
                If Val(_PRODUTO.FiscalP) > 0 Then
                    ArrayParametros(14, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.FiscalP)
                Else
                    ArrayParametros(14, 1) = ""
                End If
                ArrayParametros(15, 0) = "Reserva"
                If Val(_PRODUTO.Reserva) > 0 Then
                    ArrayParametros(15, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Reserva)
                Else
                    ArrayParametros(15, 1) = ""
                End If
                ArrayParametros(16, 0) = "Fabrica"
                If Val(_PRODUTO.Fabrica) > 0 Then
                    ArrayParametros(16, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Fabrica)
                Else
                    ArrayParametros(16, 1) = ""
                End If
                ArrayParametros(17, 0) = "ADescC"
                If Val(_PRODUTO.ADescC) > 0 Then
                    ArrayParametros(17, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.ADescC)
                Else
                    ArrayParametros(17, 1) = ""
                End If
                ArrayParametros(18, 0) = "AICMSC"
                If Val(_PRODUTO.AICMSC) > 0 Then
                    ArrayParametros(18, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AICMSC)
                Else
                    ArrayParametros(18, 1) = ""
                End If
                ArrayParametros(19, 0) = "AFrete"
                If Val(_PRODUTO.AFrete) > 0 Then
                    ArrayParametros(19, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AFrete)
                Else
                    ArrayParametros(19, 1) = ""
                End If
                ArrayParametros(20, 0) = "AIPI"
                If Val(_PRODUTO.AIPI) > 0 Then
                    ArrayParametros(20, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AIPI)
                Else
                    ArrayParametros(20, 1) = ""
                End If
                ArrayParametros(21, 0) = "AOutro"
                If Val(_PRODUTO.AOutro) > 0 Then
                    ArrayParametros(21, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AOutro)
                Else
                    ArrayParametros(21, 1) = ""
                End If
                ArrayParametros(22, 0) = "FabIPI"
                If Val(_PRODUTO.FabIPI) > 0 Then
                    ArrayParametros(22, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.FabIPI)
                Else
                    ArrayParametros(22, 1) = ""
                End If
                ArrayParametros(23, 0) = "CMC"
                If Val(_PRODUTO.CMC) > 0 Then
                    ArrayParametros(23, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.CMC)
                Else
                    ArrayParametros(23, 1) = ""
                End If
                ArrayParametros(24, 0) = "AICMSD"
                If Val(_PRODUTO.AICMSD) > 0 Then
                    ArrayParametros(24, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AICMSD)
                Else
                    ArrayParametros(24, 1) = ""
                End If
                ArrayParametros(25, 0) = "CMV"
                If Val(_PRODUTO.CMV) > 0 Then
                    ArrayParametros(25, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.CMV)
                Else
                    ArrayParametros(25, 1) = ""
                End If
                ArrayParametros(26, 0) = "ALucro"
                If Val(_PRODUTO.ALucro) > 0 Then
                    ArrayParametros(26, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.ALucro)
                Else
                    ArrayParametros(26, 1) = ""
                End If
                ArrayParametros(27, 0) = "Venda"
                If Val(_PRODUTO.Venda) > 0 Then
                    ArrayParametros(27, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Venda)
                Else
                    ArrayParametros(27, 1) = ""
                End If
                ArrayParametros(28, 0) = "VVista"
                If Val(_PRODUTO.VVista) > 0 Then
                    ArrayParametros(28, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.VVista)
                Else
                    ArrayParametros(28, 1) = ""
                End If
                ArrayParametros(29, 0) = "VMinimo"
                If Val(_PRODUTO.VMinimo) > 0 Then
                    ArrayParametros(29, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.VMinimo)
                Else
                    ArrayParametros(29, 1) = ""
                End If
                ArrayParametros(30, 0) = "ADescV"
                If Val(_PRODUTO.ADescV) > 0 Then
                    ArrayParametros(30, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.ADescV)
                Else
                    ArrayParametros(30, 1) = ""
                End If
                ArrayParametros(31, 0) = "QMaximo"
                If Val(_PRODUTO.QMaximo) > 0 Then
                    ArrayParametros(31, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.QMaximo)
                Else
                    ArrayParametros(31, 1) = ""
                End If
                ArrayParametros(32, 0) = "QMinimo"
                If Val(_PRODUTO.QMinimo) > 0 Then
                    ArrayParametros(32, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.QMinimo)
                Else
                    ArrayParametros(32, 1) = ""
                End If
                ArrayParametros(33, 0) = "QEmb"
                If Val(_PRODUTO.QEmb) > 0 Then
                    ArrayParametros(33, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.QEmb)
                Else
                    ArrayParametros(33, 1) = ""
                End If
                ' Local is written in square brackets so the name is quoted in the SQL text, and
                ' the same bracketed form goes into the column list built below.
                ArrayParametros(34, 0) = "[Local]"
                If _PRODUTO.Local.Trim <> "" Then
                    ArrayParametros(34, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.Local.Trim, 20))
                Else
                    ArrayParametros(34, 1) = ""
                End If
                ArrayParametros(35, 0) = "AComis"
                If Val(_PRODUTO.AComis) > 0 Then
                    ArrayParametros(35, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AComis)
                Else
                    ArrayParametros(35, 1) = ""
                End If
                ArrayParametros(36, 0) = "AISS"
                If Val(_PRODUTO.AISS) > 0 Then
                    ArrayParametros(36, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AISS)
                Else
                    ArrayParametros(36, 1) = ""
                End If
                ArrayParametros(37, 0) = "ASTrib"
                If Val(_PRODUTO.ASTrib) > 0 Then
                    ArrayParametros(37, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.ASTrib)
                Else
                    ArrayParametros(37, 1) = ""
                End If
                ArrayParametros(38, 0) = "ClFisc"
                If _PRODUTO.ClFisc.Trim <> "" Then
                    ArrayParametros(38, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.ClFisc.Trim, 13))
                Else
                    ArrayParametros(38, 1) = ""
                End If
                ArrayParametros(39, 0) = "Obs"
                ' Obs is trimmed but not cut with Left, so its full length reaches the parameter
                ' and the column must accept it.
                If _PRODUTO.Obs.Trim <> "" Then
                    ArrayParametros(39, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Obs.Trim)
                Else
                    ArrayParametros(39, 1) = ""
                End If
                ArrayParametros(40, 0) = "CBarra"
                If _PRODUTO.CBarra.Trim <> "" Then
                    ArrayParametros(40, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.CBarra.Trim, 13))
                Else
                    ArrayParametros(40, 1) = ""
                End If
                ArrayParametros(41, 0) = "Bitola"
                If _PRODUTO.Bitola.Trim <> "" Then
                    ArrayParametros(41, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.Bitola.Trim, 20))
                Else
                    ArrayParametros(41, 1) = ""
                End If
                ArrayParametros(42, 0) = "Peso"
                If _PRODUTO.Peso.Trim <> "" Then
                    ArrayParametros(42, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.Peso.Trim, 10))
                Else
                    ArrayParametros(42, 1) = ""
                End If
                ' Comp is bracketed like Local, and its text is cut to 5 characters, so "123456"
                ' is sent as "12345".
                ArrayParametros(43, 0) = "[Comp]"
                If _PRODUTO.Comp.Trim <> "" Then
                    ArrayParametros(43, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.Comp.Trim, 5))
                Else
                    ArrayParametros(43, 1) = ""
                End If
                ArrayParametros(44, 0) = "Larg"
                If _PRODUTO.Larg.Trim <> "" Then
                    ArrayParametros(44, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.Larg.Trim, 10))
                Else
                    ArrayParametros(44, 1) = ""
                End If
                ArrayParametros(45, 0) = "Espe"
                If _PRODUTO.Espe.Trim <> "" Then
                    ArrayParametros(45, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.Espe.Trim, 50))
                Else
                    ArrayParametros(45, 1) = ""
                End If
                ArrayParametros(46, 0) = "MPreco"
                If Val(_PRODUTO.MPreco) > 0 Then
                    ArrayParametros(46, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.MPreco)
                Else
                    ArrayParametros(46, 1) = ""
                End If
                ' Fields checked with IsNot Nothing differ from the pattern above. The column name
                ' and "?" are written only inside the If, so when the property is Nothing the
                ' whole row stays Nothing and the join loops skip it. Any value that is not
                ' Nothing is sent as it stands, with no range or emptiness test.
                If _PRODUTO.NEstoque IsNot Nothing Then
                    ArrayParametros(47, 0) = "NEstoque"
                    ArrayParametros(47, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.NEstoque)
                End If
                If _PRODUTO.NHabil IsNot Nothing Then
                    ArrayParametros(48, 0) = "NHabil"
                    ArrayParametros(48, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.NHabil)
                End If
                If _PRODUTO.MCF IsNot Nothing Then
                    ArrayParametros(49, 0) = "MCF"
                    ArrayParametros(49, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.MCF)
                End If
                ' APromo uses the positive-number test while the nearby Promo uses IsNot Nothing,
                ' so each field is sent or left out on its own test, independent of the other.
                ArrayParametros(50, 0) = "APromo"
                If Val(_PRODUTO.APromo) > 0 Then
                    ArrayParametros(50, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.APromo)
                Else
                    ArrayParametros(50, 1) = ""
                End If
                If _PRODUTO.Promo IsNot Nothing Then
                    ArrayParametros(51, 0) = "Promo"
                    ArrayParametros(51, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Promo)
                End If

                ArrayParametros(52, 0) = "VPromo"
                If Val(_PRODUTO.VPromo) > 0 Then
                    ArrayParametros(52, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.VPromo)
                Else
                    ArrayParametros(52, 1) = ""
                End If
                ArrayParametros(53, 0) = "DPromo"
                ' Date fields are sent only when IsDate accepts the value, either a Date or text
                ' that converts to one; anything else leaves the column out. The property is bound
                ' as it stands, so date text is passed as text, not as a converted Date.
                If IsDate(_PRODUTO.DPromo) Then
                    ArrayParametros(53, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.DPromo)
                Else
                    ArrayParametros(53, 1) = ""
                End If

                ArrayParametros(54, 0) = "DCad"
                If IsDate(_PRODUTO.DCad) Then
                    ArrayParametros(54, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.DCad)
                Else
                    ArrayParametros(54, 1) = ""
                End If
                ArrayParametros(55, 0) = "DUReaj"
                If IsDate(_PRODUTO.DUReaj) Then
                    ArrayParametros(55, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.DUReaj)
                Else
                    ArrayParametros(55, 1) = ""
                End If
                ArrayParametros(56, 0) = "DUCom"
                If IsDate(_PRODUTO.DUCom) Then
                    ArrayParametros(56, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.DUCom)
                Else
                    ArrayParametros(56, 1) = ""
                End If
                ArrayParametros(57, 0) = "DUVen"
                If IsDate(_PRODUTO.DUVen) Then
                    ArrayParametros(57, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.DUVen)
                Else
                    ArrayParametros(57, 1) = ""
                End If
                If _PRODUTO.AEspec IsNot Nothing Then
                    ArrayParametros(58, 0) = "AEspec"
                    ArrayParametros(58, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AEspec)
                End If
                ArrayParametros(59, 0) = "UFabrica"
                If Val(_PRODUTO.UFabrica) > 0 Then
                    ArrayParametros(59, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.UFabrica)
                Else
                    ArrayParametros(59, 1) = ""
                End If
                ArrayParametros(60, 0) = "UADesc"
                If Val(_PRODUTO.UADesc) > 0 Then
                    ArrayParametros(60, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.UADesc)
                Else
                    ArrayParametros(60, 1) = ""
                End If
                ArrayParametros(61, 0) = "UAFrete"
                If Val(_PRODUTO.UAFrete) > 0 Then
                    ArrayParametros(61, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.UAFrete)
                Else
                    ArrayParametros(61, 1) = ""
                End If
                ArrayParametros(62, 0) = "UAIPI"
                If Val(_PRODUTO.UAIPI) > 0 Then
                    ArrayParametros(62, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.UAIPI)
                Else
                    ArrayParametros(62, 1) = ""
                End If
                ArrayParametros(63, 0) = "UFabIPI"
                If Val(_PRODUTO.UFabIPI) > 0 Then
                    ArrayParametros(63, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.UFabIPI)
                Else
                    ArrayParametros(63, 1) = ""
                End If
                ArrayParametros(64, 0) = "UCMC"
                If Val(_PRODUTO.UCMC) > 0 Then
                    ArrayParametros(64, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.UCMC)
                Else
                    ArrayParametros(64, 1) = ""
                End If
                ArrayParametros(65, 0) = "UCMV"
                If Val(_PRODUTO.UCMV) > 0 Then
                    ArrayParametros(65, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.UCMV)
                Else
                    ArrayParametros(65, 1) = ""
                End If
                ArrayParametros(66, 0) = "UALucro"
                If Val(_PRODUTO.UALucro) > 0 Then
                    ArrayParametros(66, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.UALucro)
                Else
                    ArrayParametros(66, 1) = ""
                End If
                ArrayParametros(67, 0) = "UVVista"
                If Val(_PRODUTO.UVVista) > 0 Then
                    ArrayParametros(67, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.UVVista)
                Else
                    ArrayParametros(67, 1) = ""
                End If
                ArrayParametros(68, 0) = "UVenda"
                If Val(_PRODUTO.UVenda) > 0 Then
                    ArrayParametros(68, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.UVenda)
                Else
                    ArrayParametros(68, 1) = ""
                End If
                ArrayParametros(69, 0) = "UMED"
                If Val(_PRODUTO.UMED) > 0 Then
                    ArrayParametros(69, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.UMED)
                Else
                    ArrayParametros(69, 1) = ""
                End If
                If _PRODUTO.CPerc IsNot Nothing Then
                    ArrayParametros(70, 0) = "CPerc"
                    ArrayParametros(70, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.CPerc)
                End If
                ArrayParametros(71, 0) = "CCliFor"
                If Val(_PRODUTO.CCliFor) > 0 Then
                    ArrayParametros(71, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.CCliFor)
                Else
                    ArrayParametros(71, 1) = ""
                End If
                If _PRODUTO.Lote IsNot Nothing Then
                    ArrayParametros(72, 0) = "Lote"
                    ArrayParametros(72, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Lote)
                End If
                ArrayParametros(73, 0) = "CST"
                If _PRODUTO.CST.Trim <> "" Then
                    ArrayParametros(73, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.CST.Trim, 3))
                Else
                    ArrayParametros(73, 1) = ""
                End If
                ArrayParametros(74, 0) = "UNC"
                If _PRODUTO.UNC.Trim <> "" Then
                    ArrayParametros(74, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.UNC.Trim, 2))
                Else
                    ArrayParametros(74, 1) = ""
                End If
                ArrayParametros(75, 0) = "FabFisc"
                If Val(_PRODUTO.FabFisc) > 0 Then
                    ArrayParametros(75, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.FabFisc)
                Else
                    ArrayParametros(75, 1) = ""
                End If
                ArrayParametros(76, 0) = "Depos"
                If Val(_PRODUTO.Depos) > 0 Then
                    ArrayParametros(76, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Depos)
                Else
                    ArrayParametros(76, 1) = ""
                End If
                ArrayParametros(77, 0) = "Consig"
                If Val(_PRODUTO.Consig) > 0 Then
                    ArrayParametros(77, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Consig)
                Else
                    ArrayParametros(77, 1) = ""
                End If
                ArrayParametros(78, 0) = "Empres"
                If Val(_PRODUTO.Empres) > 0 Then
                    ArrayParametros(78, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Empres)
                Else
                    ArrayParametros(78, 1) = ""
                End If
                ArrayParametros(79, 0) = "RETVD"
                If _PRODUTO.RETVD.Trim <> "" Then
                    ArrayParametros(79, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.RETVD.Trim, 7))
                Else
                    ArrayParametros(79, 1) = ""
                End If

                ArrayParametros(80, 0) = "RetVN"
                If Val(_PRODUTO.RetVN) > 0 Then
                    ArrayParametros(80, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.RetVN)
                Else
                    ArrayParametros(80, 1) = ""
                End If
                ArrayParametros(81, 0) = "AVenda"
                If Val(_PRODUTO.AVenda) > 0 Then
                    ArrayParametros(81, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AVenda)
                Else
                    ArrayParametros(81, 1) = ""
                End If
                ArrayParametros(82, 0) = "AVVista"
                If Val(_PRODUTO.AVVista) > 0 Then
                    ArrayParametros(82, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AVVista)
                Else
                    ArrayParametros(82, 1) = ""
                End If
                ArrayParametros(83, 0) = "AVMinimo"
                If Val(_PRODUTO.AVMinimo) > 0 Then
                    ArrayParametros(83, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AVMinimo)
                Else
                    ArrayParametros(83, 1) = ""
                End If
                ArrayParametros(84, 0) = "AVPromo"
                If Val(_PRODUTO.AVPromo) > 0 Then
                    ArrayParametros(84, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AVPromo)
                Else
                    ArrayParametros(84, 1) = ""
                End If
                If _PRODUTO.Lock IsNot Nothing Then
                    ArrayParametros(85, 0) = "Lock"
                    ArrayParametros(85, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Lock)
                End If
                If _PRODUTO.Grade IsNot Nothing Then
                    ArrayParametros(86, 0) = "Grade"
                    ArrayParametros(86, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Grade)
                End If
                ArrayParametros(87, 0) = "ART"
                If Val(_PRODUTO.ART) > 0 Then
                    ArrayParametros(87, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.ART)
                Else
                    ArrayParametros(87, 1) = ""
                End If

                ArrayParametros(88, 0) = "AICMSDST"
                If Val(_PRODUTO.AICMSDST) > 0 Then
                    ArrayParametros(88, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AICMSDST)
                Else
                    ArrayParametros(88, 1) = ""
                End If
                ArrayParametros(89, 0) = "AST"
                If Val(_PRODUTO.AST) > 0 Then
                    ArrayParametros(89, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AST)
                Else
                    ArrayParametros(89, 1) = ""
                End If
                ArrayParametros(90, 0) = "AComisAP"
                If Val(_PRODUTO.AComisAP) > 0 Then
                    ArrayParametros(90, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AComisAP)
                Else
                    ArrayParametros(90, 1) = ""
                End If
                ArrayParametros(91, 0) = "AComisAV"
                If Val(_PRODUTO.AComisAV) > 0 Then
                    ArrayParametros(91, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AComisAV)
                Else
                    ArrayParametros(91, 1) = ""
                End If

                ArrayParametros(92, 0) = "AFx"
                If Val(_PRODUTO.AFx) > 0 Then
                    ArrayParametros(92, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AFx)
                Else
                    ArrayParametros(92, 1) = ""
                End If
                ArrayParametros(93, 0) = "AIF"
                If Val(_PRODUTO.AIF) > 0 Then
                    ArrayParametros(93, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.AIF)
                Else
                    ArrayParametros(93, 1) = ""
                End If
                If _PRODUTO.NMo IsNot Nothing Then
                    ArrayParametros(94, 0) = "NMo"
                    ArrayParametros(94, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.NMo)
                End If
                If _PRODUTO.Indea IsNot Nothing Then
                    ArrayParametros(95, 0) = "Indea"
                    ArrayParametros(95, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Indea)
                End If
                If _PRODUTO.Serie IsNot Nothing Then
                    ArrayParametros(96, 0) = "Serie"
                    ArrayParametros(96, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Serie)
                End If
                If _PRODUTO.Fator IsNot Nothing Then
                    ArrayParametros(97, 0) = "Fator"
                    ArrayParametros(97, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Fator)
                End If

                ArrayParametros(98, 0) = "TEmb"
                If _PRODUTO.TEmb.Trim <> "" Then
                    ArrayParametros(98, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.TEmb.Trim, 3))
                Else
                    ArrayParametros(98, 1) = ""
                End If
                ' T keeps only its first character after Trim, so " xy" is sent as "x".
                ArrayParametros(99, 0) = "T"
                If _PRODUTO.T.Trim <> "" Then
                    ArrayParametros(99, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.T.Trim, 1))
                Else
                    ArrayParametros(99, 1) = ""
                End If
                ArrayParametros(100, 0) = "Foto"
                If _PRODUTO.Foto.Trim <> "" Then
                    ArrayParametros(100, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.Foto.Trim, 150))
                Else
                    ArrayParametros(100, 1) = ""
                End If
                If _PRODUTO.Desab IsNot Nothing Then
                    ArrayParametros(101, 0) = "Desab"
                    ArrayParametros(101, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Desab)
                End If
                ArrayParametros(102, 0) = "NCM"
                If _PRODUTO.NCM.Trim <> "" Then
                    ArrayParametros(102, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.NCM.Trim, 8))
                Else
                    ArrayParametros(102, 1) = ""
                End If
                If _PRODUTO.Implem IsNot Nothing Then
                    ArrayParametros(103, 0) = "Implem"
                    ArrayParametros(103, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Implem)
                End If
                If _PRODUTO.peca IsNot Nothing Then
                    ArrayParametros(104, 0) = "peca"
                    ArrayParametros(104, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.peca)
                End If
                If _PRODUTO.imobil IsNot Nothing Then
                    ArrayParametros(105, 0) = "imobil"
                    ArrayParametros(105, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.imobil)
                End If
                If _PRODUTO.Insumo IsNot Nothing Then
                    ArrayParametros(106, 0) = "Insumo"
                    ArrayParametros(106, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.Insumo)
                End If

                ArrayParametros(107, 0) = "CSTFE"
                If _PRODUTO.CSTFE.Trim <> "" Then
                    ArrayParametros(107, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.CSTFE.Trim, 3))
                Else
                    ArrayParametros(107, 1) = ""
                End If
                ArrayParametros(108, 0) = "CSTPIS"
                If _PRODUTO.CSTPIS.Trim <> "" Then
                    ArrayParametros(108, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.CSTPIS.Trim, 3))
                Else
                    ArrayParametros(108, 1) = ""
                End If
                ArrayParametros(109, 0) = "CSTCOFINS"
                If _PRODUTO.CSTCOFINS.Trim <> "" Then
                    ArrayParametros(109, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.CSTCOFINS.Trim, 3))
                Else
                    ArrayParametros(109, 1) = ""
                End If
                ArrayParametros(110, 0) = "CSTIPI"
                If _PRODUTO.CSTIPI.Trim <> "" Then
                    ArrayParametros(110, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_PRODUTO.CSTIPI.Trim, 3))
                Else
                    ArrayParametros(110, 1) = ""
                End If
                ' The fiscal rate and base fields in rows 111 to 114 use the same positive-number
                ' test, so a value of 0 is never sent through this path and the column is omitted
                ' instead.
                ArrayParametros(111, 0) = "ALIQ_ICMS_EXT"
                If Val(_PRODUTO.ALIQ_ICMS_EXT) > 0 Then
                    ArrayParametros(111, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.ALIQ_ICMS_EXT)
                Else
                    ArrayParametros(111, 1) = ""
                End If
                ArrayParametros(112, 0) = "ALIQ_ICMS_IPI"
                If Val(_PRODUTO.ALIQ_ICMS_IPI) > 0 Then
                    ArrayParametros(112, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.ALIQ_ICMS_IPI)
                Else
                    ArrayParametros(112, 1) = ""
                End If
                ArrayParametros(113, 0) = "BCICMS_INT"
                If Val(_PRODUTO.BCICMS_INT) > 0 Then
                    ArrayParametros(113, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.BCICMS_INT)
                Else
                    ArrayParametros(113, 1) = ""
                End If
                ArrayParametros(114, 0) = "BCICMS_EXT"
                If Val(_PRODUTO.BCICMS_EXT) > 0 Then
                    ArrayParametros(114, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.BCICMS_EXT)
                Else
                    ArrayParametros(114, 1) = ""
                End If
                ' Last filled row; row 116 is never assigned, and the join loops below skip it
                ' because it is still Nothing.
                ArrayParametros(115, 0) = "ORIG_MERC"
                If Val(_PRODUTO.ORIG_MERC) > 0 Then
                    ArrayParametros(115, 1) = "?"
                    Command.Parameters.AddWithValue("?", _PRODUTO.ORIG_MERC)
                Else
                    ArrayParametros(115, 1) = ""
                End If
                ' First pass joins, in index order, the name of every row whose column 1 is "?",
                ' each followed by a comma; this is the same order in which the parameters were
                ' added. A row holding "" (value left out) or Nothing (never filled) fails the
                ' test, because VB compares Nothing as an empty string.
                For x As Integer = 0 To 116
                    If ArrayParametros(x, 1) <> "" Then
                        Campos = Campos & ArrayParametros(x, 0) & ","
                    End If
                Next
                ' Example: with only CGru and NProd included, Campos is "CGru,NProd," with length
                ' 11, so divirgula is 10 and Left keeps "CGru,NProd".
                divirgula = Campos.ToString.Length - 1
                ' The Right check covers the empty case. When no column is included, Campos stays
                ' "", Right gives "", and Left is never called with length -1.
                If Right(Campos, 1) = "," Then Campos = Left(Campos, divirgula)

                ' Second pass uses the same test and the same order, so it yields exactly one "?"
                ' for each name in Campos and the two lists stay aligned.
                For x As Integer = 0 To 116
                    If ArrayParametros(x, 1) <> "" Then
                        ValorString = ValorString & ArrayParametros(x, 1) & ","
                    End If
                Next
                divirgula = ValorString.ToString.Length - 1
                ' For the same two fields, ValorString goes from "?,?," (length 4, divirgula 3) to
                ' "?,?".
                If Right(ValorString, 1) = "," Then ValorString = Left(ValorString, divirgula)
                ' Only column names and "?" markers come from the array, and every value travels
                ' as a parameter. If no field was included, the text is an INSERT with empty
                ' parentheses, and any error it raises goes to the Catch.
                cmd = "INSERT  INTO  PRODUTO  (" & Campos & ")" & " VALUES (" & ValorString & ")"
                .CommandText = cmd
                ' The command must be enlisted in the transaction started on the same connection,
                ' because OleDb refuses to execute a command on a connection with a pending
                ' transaction unless its Transaction is set.
                .Transaction = _transacao
                ' Runs the single insert. Any provider error, such as a constraint violation or a
                ' type mismatch from a bound value, is raised here and skips the Commit.
                .ExecuteNonQuery()
                ' Removes the bound values from Command after the insert. On the error path this
                ' line is skipped, but Finally disposes the command anyway.
                .Parameters.Clear()
            End With

            ' Commit happens only after ExecuteNonQuery succeeded. The Return inside the Try still
            ' runs the Finally block before the caller receives True.
            _transacao.Commit()
            _retvalor = True
            Retorno = True
            Return Retorno
        Catch ex As Exception
            ' Rollback runs only when the transaction was started, so a failure in
            ' Conexao.Conectar or BeginTransaction skips it.
            If _transacao IsNot Nothing Then _transacao.Rollback()
            ' A new Exception carrying only the message is thrown, so the caller sees neither the
            ' original exception type nor its stack trace.
            Throw New Exception(ex.Message)

        Finally
            ' Runs on success and failure alike. Clearing the field lets the Nothing checks in a
            ' later Catch or Finally see that no transaction is open.
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            ' Cancel, Dispose and clearing to Nothing leave this instance without a command, which
            ' is why each instance supports only one insert.
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            ' A full garbage collection is forced on every call. Then the connection is closed
            ' through Conexao.Desconectar as the last step on both the success and failure paths.
            GC.Collect()
            Conexao.Desconectar()

        End Try
    End Function
End Class
