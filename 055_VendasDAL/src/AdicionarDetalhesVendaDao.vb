' Inserts one sale record into the VENDA table inside its own transaction, taking every column
' value from the VENDA object held in _Venda. For each candidate column, the method writes its
' name and a "?" or "" flag into a two-column array, and adds an OleDb parameter at the same
' moment whenever the flag is "?". The column list and the VALUES list are then built from that
' array in one order. This keeps the positional "?" markers lined up with the parameters in the
' order they were added. The connection is opened and closed through Conexao, and the transaction,
' the command and the connection are all released in the Finally block whether the insert succeeds
' or fails.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL
''' <summary>
''' Each instance carries one sale in _Venda and one command object, and the Finally block disposes
''' that command and sets it to Nothing. An instance can therefore run AdicionarDetalhesVenda
''' successfully only once, so create a new instance for each insert.
''' </summary>
Public Class AdicionarDetalhesVendaDao
    ''' <summary>
    ''' Kept as a field rather than a local so that the Catch and Finally blocks can reach the
    ''' transaction begun in the Try block; it is Nothing whenever no insert is in progress.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' Must be assigned before AdicionarDetalhesVenda is called. The method reads many string
    ''' members with .Trim, so a Nothing string member raises an exception inside the Try, which
    ''' rolls the transaction back and rethrows.
    ''' </summary>
    Public _Venda As VENDA
    ''' <summary>
    ''' Created once, together with the instance, and reused for the single insert; its parameter
    ''' collection is filled column by column while the SQL text is still being built.
    ''' </summary>
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Returns True only after the insert has been committed. Any failure is rolled back and
    ''' rethrown as an exception, so callers never receive False from this method.
    ''' </summary>
    Public Function AdicionarDetalhesVenda() As Boolean
        Try
            ' The connection must be open before BeginTransaction can be called on it, which is
            ' why Conectar comes first.
            Conexao.Conectar()
            ' ReadCommitted means other sessions see none of the inserted row until Commit runs
            ' further down.
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Everything inside this block configures the same command, so parameters added
            ' through Command.Parameters and .Parameters go into one collection.
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim sequel As String = ""
                ' Declared without a type, so it is a 96 by 2 Object array: column 0 holds a
                ' column name and column 1 holds "?" when the column is inserted or "" when it is
                ' skipped. Indices 0 to 94 are filled below, and index 95 is never assigned.
                Dim params(95, 1)
                ' Index of the row currently being filled in params. It is advanced before each
                ' new column so that every column gets its own row.
                Dim cont As Integer = 0
                ' param1 and param2 start as empty strings and collect the comma-separated column
                ' names and "?" markers. They are typed Object, so the string functions below work
                ' on them through late binding.
                Dim param1 As Object = ""
                Dim param2 As Object = ""
                ' Every column below follows one pattern: the name is stored, and only when the
                ' value counts as present is the row flagged "?" and a matching parameter added. A
                ' skipped column is simply left out of the INSERT, so the database supplies
                ' whatever it assigns to omitted columns.
                params(cont, 0) = "DOC"
                If _Venda.Doc.Trim <> "" Then
                    params(cont, 1) = "?"
                    ' Trimmed first and then cut to the first 50 characters. For example, a Doc of
                    ' "  A1  " is sent as "A1", and a 60-character Doc keeps only its first 50
                    ' characters.
                    Command.Parameters.AddWithValue("?", Left(_Venda.Doc.Trim, 50))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "DEmis"
                ' Only a value that IsDate accepts is inserted; anything else leaves DEmis out of
                ' the statement.
                If IsDate(_Venda.DEmis) Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.DEmis)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CCliFor"
                ' Numeric codes and amounts are inserted only when they are greater than zero. A
                ' value of 0 or a negative value drops the column, so an explicit zero is never
                ' written for these fields.
                If _Venda.CCliFor > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CCliFor)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "NCLIFOR"
                If _Venda.NCliFor.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.NCliFor.Trim, 100))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CLocal"
                If _Venda.CLocal > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CLocal)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CVEND"
                If _Venda.CVend > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CVend)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CCOI"
                If _Venda.CCoi > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CCoi)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CCUSTO"
                If _Venda.CCusto > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CCusto)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CTRANS"
                If _Venda.CTrans > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CTrans)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CDIV"
                If _Venda.CDiv > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CDiv)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CCULT"
                If _Venda.CCult > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CCult)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CINDIC"
                If _Venda.CIndic > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CIndic)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                ' The money fields from here onward follow the same greater-than-zero rule, so a
                ' sale with, for example, Acresc = 0 produces no ACRESC column at all.
                params(cont, 0) = "BRUTO"
                If _Venda.Bruto > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.Bruto)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "SUBTOT"
                If _Venda.SubTot > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.SubTot)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "ACRESC"
                If _Venda.Acresc > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.Acresc)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "IDESC"
                If _Venda.iDesc > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.iDesc)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                ' Bracketed because DESC is an SQL keyword; the same applies to [Close] and
                ' [Alias] further down.
                params(cont, 0) = "[DESC]"
                If _Venda.Desc > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.Desc)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "ENTRADA"
                If _Venda.Entrada > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.Entrada)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VDOC"
                If _Venda.VDoc > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VDoc)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CDOC"
                If _Venda.CDoc > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CDoc)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "OBS"
                If _Venda.Obs.Trim <> "" Then
                    params(cont, 1) = "?"
                    ' OBS is trimmed but not truncated, unlike most text fields here, so its
                    ' length is limited only by what the database column accepts.
                    Command.Parameters.AddWithValue("?", _Venda.Obs.Trim)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "TRcbto"
                If _Venda.TRcbto.Trim <> "" Then
                    params(cont, 1) = "?"
                    ' Cut to 10 characters after trimming.
                    Command.Parameters.AddWithValue("?", Left(_Venda.TRcbto.Trim, 10))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                ' Cheque, CARTAO and the other columns written without a condition are always
                ' inserted, whatever their value. There are 18 such columns in all, so the column
                ' list is never empty.
                params(cont, 0) = "Cheque"
                params(cont, 1) = "?"
                Command.Parameters.AddWithValue("?", _Venda.Cheque)
                cont += 1
                params(cont, 0) = "CARTAO"
                params(cont, 1) = "?"
                Command.Parameters.AddWithValue("?", _Venda.Cartao)
                cont += 1
                params(cont, 0) = "NParc"
                If _Venda.NParc > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.NParc)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "BICMS"
                If _Venda.BICMS > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.BICMS)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VICMS"
                If _Venda.VICMS > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VICMS)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "BSTrib"
                If _Venda.BSTrib > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.BSTrib)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VSTrib"
                If _Venda.VSTrib > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VSTrib)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VFrete"
                If _Venda.VFrete > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VFrete)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VSeguro"
                If _Venda.VSeguro > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VSeguro)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VIPI"
                If _Venda.VIPI > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VIPI)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VOutro"
                If _Venda.VOutro > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VOutro)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VISS"
                If _Venda.VISS > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VISS)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VProd"
                If _Venda.VProd > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VProd)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VServ"
                If _Venda.VServ > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VServ)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "Placa"
                If _Venda.Placa.Trim <> "" Then
                    params(cont, 1) = "?"
                    ' Placa is cut to 10 characters, the same limit applied to TRcbto.
                    Command.Parameters.AddWithValue("?", Left(_Venda.Placa.Trim, 10))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "Printer"
                params(cont, 1) = "?"
                ' Printer, Editado and CX take the unconditional path and are always sent.
                Command.Parameters.AddWithValue("?", _Venda.Printer)
                cont += 1
                params(cont, 0) = "Editado"
                params(cont, 1) = "?"
                Command.Parameters.AddWithValue("?", _Venda.Editado)
                cont += 1
                params(cont, 0) = "CX"
                params(cont, 1) = "?"
                Command.Parameters.AddWithValue("?", _Venda.CX)
                cont += 1
                params(cont, 0) = "Conv"
                If _Venda.Conv.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.Conv.Trim)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "DConv"
                ' Handled like DEmis: DConv is written only when IsDate accepts it.
                If IsDate(_Venda.DConv) Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.DConv)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "Origem"
                If _Venda.Origem.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.Origem.Trim)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "[Close]"
                params(cont, 1) = "?"
                ' Close is inserted whatever its value, under the bracketed name [Close].
                Command.Parameters.AddWithValue("?", _Venda.Close)
                cont += 1
                params(cont, 0) = "CUsuario"
                ' Val turns the value into a number only for this test, so "12" passes and "abc"
                ' gives 0 and is skipped. The parameter itself receives the raw _Venda.CUsuario
                ' value, not the result of Val.
                If Val(_Venda.CUsuario) > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CUsuario)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "HEmis"
                ' The emission time is not taken from _Venda but from the local clock at insert
                ' time. It is sent as a long-time string formatted by the machine's regional
                ' settings, and this column is always inserted.
                Dim HEmis = FormatDateTime(DateTime.Now(), DateFormat.LongTime)
                params(cont, 1) = "?"
                Command.Parameters.AddWithValue("?", HEmis)
                cont += 1
                params(cont, 0) = "Status"
                If _Venda.Status.Trim <> "" Then
                    params(cont, 1) = "?"
                    ' Status is cut to 15 characters.
                    Command.Parameters.AddWithValue("?", Left(_Venda.Status.Trim, 15))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VdocAp"
                If _Venda.VdocAp > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VdocAp)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VDocAV"
                If _Venda.VDocAV > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VDocAV)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "Desab"
                params(cont, 1) = "?"
                ' Desab is always inserted; the group that follows holds the remittance fields,
                ' which are mostly trimmed text with per-column length limits.
                Command.Parameters.AddWithValue("?", _Venda.Desab)
                'REMESSA
                cont += 1
                params(cont, 0) = "NRemNFe"
                If _Venda.NRemNFe.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.NRemNFe.Trim, 50))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "StatusRemNFe"
                If _Venda.StatusRemNFe.Trim <> "" Then
                    params(cont, 1) = "?"
                    ' StatusRemNFe, DocNFe and StatusNFe share a 255-character limit.
                    Command.Parameters.AddWithValue("?", Left(_Venda.StatusRemNFe.Trim, 255))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "DocNFe"
                If _Venda.DocNFe.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.DocNFe.Trim, 255))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "Contingencia"
                params(cont, 1) = "?"
                ' Contingencia closes the remittance group and is always inserted.
                Command.Parameters.AddWithValue("?", _Venda.Contingencia)
                'FIM REMESSA
                cont += 1
                params(cont, 0) = "StatusNFe"
                If _Venda.StatusNFe.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.StatusNFe.Trim, 255))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "NProt"
                If _Venda.NProt.Trim <> "" Then
                    params(cont, 1) = "?"
                    ' NProt is cut to 15 characters and CaminProt, below, to 200.
                    Command.Parameters.AddWithValue("?", Left(_Venda.NProt.Trim, 15))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CaminProt"
                If _Venda.CaminProt.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.CaminProt.Trim, 200))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "NFE"
                params(cont, 1) = "?"
                ' NFE is always inserted and is the last column before the transport group.
                Command.Parameters.AddWithValue("?", _Venda.NFe)
                'Transporte
                cont += 1
                params(cont, 0) = "NTrans"
                If _Venda.NTrans.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.NTrans.Trim, 70))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CGCTrans"
                If _Venda.CGCTrans.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.CGCTrans.Trim, 40))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "UFPlaca"
                If _Venda.UFPlaca.Trim <> "" Then
                    params(cont, 1) = "?"
                    ' UFPlaca keeps at most 4 characters, while UFTrans below keeps 2, so a longer
                    ' state text is silently shortened.
                    Command.Parameters.AddWithValue("?", Left(_Venda.UFPlaca.Trim, 4))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "EndTrans"
                If _Venda.EndTrans.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.EndTrans.Trim, 70))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CidTrans"
                If _Venda.CidTrans.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.CidTrans.Trim, 70))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "UFTrans"
                If _Venda.UFTrans.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.UFTrans.Trim, 2))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "IETrans"
                If _Venda.IETrans.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.IETrans.Trim, 40))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "TFrete"
                If _Venda.TFrete.Trim <> "" Then
                    params(cont, 1) = "?"
                    ' TFrete keeps at most 3 characters.
                    Command.Parameters.AddWithValue("?", Left(_Venda.TFrete.Trim, 3))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "Quant"
                ' From Quant onward the transport quantities and weights follow the
                ' greater-than-zero rule.
                If _Venda.Quant > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.Quant)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "Especie"
                If _Venda.Especie.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.Especie.Trim, 50))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "Marca"
                If _Venda.Marca.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.Marca.Trim, 50))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "Numero"
                If _Venda.Numero.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.Numero.Trim, 40))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "PBruto"
                If _Venda.PBruto > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.PBruto)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "PLiq"
                If _Venda.PLiq > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.PLiq)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VimpIMp"
                ' The tax amounts in this run are each inserted only when positive.
                If _Venda.VimpIMp > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VimpIMp)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VCofins"
                If _Venda.VCofins > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VCofins)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VirPJ"
                If _Venda.VirPJ > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VirPJ)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VCsLL"
                If _Venda.VCsLL > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VCsLL)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VPis"
                If _Venda.VPis > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VPis)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "VBPisCOfins"
                If _Venda.VBPisCOfins > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.VBPisCOfins)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "FORMA"
                If _Venda.FORMA > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.FORMA)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                ' Alias and ValorAlias are each cut to 70 characters.
                params(cont, 0) = "[Alias]"
                If _Venda.Alias.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.Alias.Trim, 70))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "ValorAlias"
                If _Venda.ValorAlias.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_Venda.ValorAlias.Trim, 70))
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "NLote"
                If _Venda.NLote > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.NLote)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "Lote"
                params(cont, 1) = "?"
                ' Lote, Devol and DevolParc are always inserted.
                Command.Parameters.AddWithValue("?", _Venda.Lote)
                cont += 1
                params(cont, 0) = "Devol"
                params(cont, 1) = "?"
                Command.Parameters.AddWithValue("?", _Venda.Devol)
                cont += 1
                params(cont, 0) = "DevolParc"
                params(cont, 1) = "?"
                Command.Parameters.AddWithValue("?", _Venda.DevolParc)
                cont += 1
                params(cont, 0) = "CCFOPP"
                If _Venda.CCFOPP > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CCFOPP)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "CCSTP"
                If _Venda.CCSTP > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CCSTP)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "Banco"
                params(cont, 1) = "?"
                ' Banco is always inserted; ObsTrib after it is trimmed but not truncated, like
                ' OBS.
                Command.Parameters.AddWithValue("?", _Venda.Banco)
                cont += 1
                params(cont, 0) = "ObsTrib"
                If _Venda.ObsTrib.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.ObsTrib.Trim)
                Else
                    params(cont, 1) = ""
                End If
                cont += 1
                params(cont, 0) = "Duplic"
                params(cont, 1) = "?"
                ' Duplic, Contrato, Carteira and Boleto are always inserted.
                Command.Parameters.AddWithValue("?", _Venda.Duplic)
                cont += 1
                params(cont, 0) = "Contrato"
                params(cont, 1) = "?"
                Command.Parameters.AddWithValue("?", _Venda.Contrato)
                cont += 1
                params(cont, 0) = "Carteira"
                params(cont, 1) = "?"
                Command.Parameters.AddWithValue("?", _Venda.Carteira)
                cont += 1
                params(cont, 0) = "Boleto"
                params(cont, 1) = "?"
                Command.Parameters.AddWithValue("?", _Venda.Boleto)
                cont += 1
                params(cont, 0) = "CTEC"
                If _Venda.CTEC > 0 Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.CTEC)
                Else
                    params(cont, 1) = ""
                End If
                ' XMLString is blanked right before its test, so the test below always takes the
                ' Else branch. The XMLString column is never part of the INSERT, and
                ' _Venda.XMLString is empty after the call.
                _Venda.XMLString = ""
                cont += 1
                params(cont, 0) = "XMLString"
                If _Venda.XMLString.Trim <> "" Then
                    params(cont, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Venda.XMLString.Trim)
                Else
                    params(cont, 1) = ""
                End If

                ' Collects the flagged column names in array order. Because this is the same order
                ' in which the parameters were added, the Nth name lines up with the Nth
                ' positional parameter, which OleDb matches by position and not by name.
                For p As Integer = 0 To 95
                    If params(p, 1) <> "" Then
                        param1 &= params(p, 0) & ","
                    End If
                Next
                ' One less than the current length, used to drop the final character. With
                ' "DOC,DEmis," it is 9, which leaves "DOC,DEmis".
                Dim maxTam = param1.ToString.Length - 1
                ' Checked before cutting, because an empty list has no trailing comma to remove.
                If Right(param1, 1) = "," Then
                    param1 = Left(param1, maxTam)
                End If
                ' Builds the VALUES list from the same rows and the same flags, so it holds
                ' exactly as many "?" markers as there are names in param1 and parameters on the
                ' command.
                For p As Integer = 0 To 95
                    If params(p, 1) <> "" Then
                        param2 &= params(p, 1) & ","
                    End If
                Next
                maxTam = param2.ToString.Length - 1
                If Right(param2, 1) = "," Then
                    param2 = Left(param2, maxTam)
                End If
                ' Produces, for example, INSERT  INTO  VENDA  (DOC,Cheque,...) VALUES (?,?,...).
                ' The statement has between 18 and 94 columns, depending on which values counted
                ' as present.
                sequel = "INSERT  INTO  VENDA  (" & param1 & ")" & " VALUES (" & param2 & ")"
                .CommandText = sequel
                ' The command must be enlisted in the transaction begun on the connection before
                ' it can run while that transaction is pending.
                .Transaction = _transacao
                ' The single INSERT runs here; any database error goes straight to the Catch block
                ' before Commit is reached.
                .ExecuteNonQuery()
                ' Clears the parameters after a successful run; on failure, the command is
                ' disposed in Finally anyway.
                .Parameters.Clear()
            End With
            ' The row becomes visible to other sessions only after this commit.
            _transacao.Commit()
            _retvalor = True
            Return True
        Catch ex As Exception
            ' The check covers failures inside Conectar or BeginTransaction, where no transaction
            ' exists yet to roll back.
            If _transacao IsNot Nothing Then
                _transacao.Rollback()
            End If
            ' Callers receive a plain Exception that carries only the original message text, not
            ' the original exception type.
            Throw New Exception(ex.Message)
        Finally
            ' Runs after both success and failure. It clears the field so the transaction object
            ' is not kept past this call.
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' Cancel, Dispose and then Nothing: from here on the instance has no command, which is
            ' why each instance serves a single insert.
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            ' The connection is closed last, after the transaction and the command that used it
            ' have been released.
            Conexao.Desconectar()
        End Try
    End Function
End Class
