' Writes the edited fields of one sale back to the VENDA table as a single parameterized UPDATE
' inside an OleDb transaction. The caller fills the public _Venda object and then calls
' AlterarDetalhesVenda. That method opens the shared Conexao connection and decides, column by
' column, whether a value goes into the SET clause, adding one positional parameter for each
' chosen column in the same order. Columns left out keep their stored values, and the rows updated
' are those whose DOC equals the trimmed _Venda.Doc. The Finally block disposes the transaction
' and command fields and sets the command field to Nothing, so each instance serves one call.
Imports System.Data.OleDb
Imports Loguin
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports GENERIC.BLL
Imports Loguin.DAL
Imports System.Windows.Forms


''' <summary>
''' Holds one sale and the OleDb objects used to save it; the fields are shared between the setup at
''' the top of AlterarDetalhesVenda and the cleanup in its Finally block.
''' </summary>
Public Class AlterarDetalhesVendaDao
    ''' <summary>
    ''' Transaction on the shared connection; it stays Nothing until BeginTransaction succeeds and
    ''' is set back to Nothing in Finally.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Sale to save, which must be set before the call. Its string properties are trimmed below, so
    ''' a Nothing string raises an exception that the Catch turns into a rollback.
    ''' </summary>
    Public _Venda As VENDA
    ''' <summary>
    ''' Created once with the instance and set to Nothing in Finally, so a second call on the same
    ''' instance finds no command; use a new instance for each update.
    ''' </summary>
    Private Command As New OleDbCommand
    ''' <summary>
    ''' Returns True after the UPDATE commits; any failure is rethrown instead of returning False.
    ''' </summary>
    Public Function AlterarDetalhesVenda() As Boolean
        Dim _RowsAfectadas As Boolean = False
        Try

            ' Desconectar in the Finally block is called on every path, whether or not the update
            ' succeeds.
            Conexao.Conectar()
            ' ReadCommitted transaction; Commit on success or Rollback in the Catch ends it.
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            ' ADO.NET refuses to run a command on a connection with an open local transaction
            ' unless the command's Transaction is set, which happens just before execution.
            Command.Connection = Conexao.connection
            With Command

                .Connection = Conexao.connection
                .CommandType = CommandType.Text

                Dim Sql = ""

                ' Table of 96 rows by 2 columns. Column 0 holds the SET text such as "CTEC=", and
                ' column 1 holds "?" when that column is written or "" when it is skipped. Rows 0
                ' to 94 are filled, and row 95 never is.
                Dim vetor(95, 1)
                Dim contador As Integer = 0
                Dim _ValoresPadroes As Object = ""
                Dim _Valores As Object = ""


                ' Each block fills one row and, only when it writes "?", adds the matching
                ' parameter. For example, with CTEC = 0, a valid DEmis and CCliFor = 5, the text
                ' gets "DEmis=?,CCliFor=?" and the first two parameters are DEmis then 5.
                vetor(0, 0) = "CTEC="
                ' Numeric codes and amounts are written only when greater than zero, so this
                ' update cannot store zero or a negative value; such values leave the stored one
                ' as it is.
                If _Venda.CTEC > 0 Then
                    vetor(0, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CTEC)
                Else
                    vetor(0, 1) = ""
                End If

                vetor(1, 0) = "DEmis="
                ' A date goes in only when IsDate accepts the value; otherwise the stored date is
                ' kept.
                If IsDate(_Venda.DEmis) = True Then
                    vetor(1, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.DEmis)
                Else
                    vetor(1, 1) = ""
                End If

                vetor(2, 0) = "CCliFor="
                If _Venda.CCliFor > 0 Then
                    vetor(2, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CCliFor)
                Else
                    vetor(2, 1) = ""
                End If

                vetor(3, 0) = "NCLIFOR="
                ' Text columns are written only when non-blank after trimming, and Left cuts them
                ' to the column width. A 120-character name becomes its first 100 characters,
                ' while a name of only spaces leaves the stored name unchanged.
                If _Venda.NCliFor.Trim <> "" Then
                    vetor(3, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.NCliFor.Trim, 100))
                Else
                    vetor(3, 1) = ""
                End If

                vetor(4, 0) = "CLocal="
                If _Venda.CLocal > 0 Then
                    vetor(4, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CLocal)
                Else
                    vetor(4, 1) = ""
                End If

                vetor(5, 0) = "CVEND="
                If _Venda.CVend > 0 Then
                    vetor(5, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CVend)
                Else
                    vetor(5, 1) = ""
                End If

                vetor(6, 0) = "CCOI="
                If _Venda.CCoi > 0 Then
                    vetor(6, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CCoi)
                Else
                    vetor(6, 1) = ""
                End If

                vetor(7, 0) = "CCUSTO="
                If _Venda.CCusto > 0 Then
                    vetor(7, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CCusto)
                Else
                    vetor(7, 1) = ""
                End If

                vetor(8, 0) = "CTRANS="
                If _Venda.CTrans > 0 Then
                    vetor(8, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CTrans)
                Else
                    vetor(8, 1) = ""
                End If

                vetor(9, 0) = "CDIV="
                If _Venda.CDiv > 0 Then
                    vetor(9, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CDiv)
                Else
                    vetor(9, 1) = ""
                End If

                vetor(10, 0) = "CCULT="
                If _Venda.CCult > 0 Then
                    vetor(10, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CCult)
                Else
                    vetor(10, 1) = ""
                End If

                vetor(11, 0) = "CINDIC="
                If _Venda.CIndic > 0 Then
                    vetor(11, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CIndic)
                Else
                    vetor(11, 1) = ""
                End If

                vetor(12, 0) = "BRUTO="
                If _Venda.Bruto > 0 Then
                    vetor(12, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.Bruto)
                Else
                    vetor(12, 1) = ""
                End If

                vetor(13, 0) = "SUBTOT="
                If _Venda.SubTot > 0 Then
                    vetor(13, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.SubTot)
                Else
                    vetor(13, 1) = ""
                End If

                vetor(14, 0) = "ACRESC="
                If _Venda.Acresc > 0 Then
                    vetor(14, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.Acresc)
                Else
                    vetor(14, 1) = ""
                End If

                vetor(15, 0) = "IDESC="
                If _Venda.iDesc > 0 Then
                    vetor(15, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.iDesc)
                Else
                    vetor(15, 1) = ""
                End If

                ' The brackets quote a column name that the SQL parser would otherwise read as a
                ' keyword; [Close] and [Alias] below are quoted the same way.
                vetor(16, 0) = "[DESC]="
                If _Venda.Desc > 0 Then
                    vetor(16, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.Desc)
                Else
                    vetor(16, 1) = ""
                End If

                vetor(17, 0) = "ENTRADA="
                If _Venda.Entrada > 0 Then
                    vetor(17, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.Entrada)
                Else
                    vetor(17, 1) = ""
                End If

                vetor(18, 0) = "VDOC="
                If _Venda.VDoc > 0 Then
                    vetor(18, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VDoc)
                Else
                    vetor(18, 1) = ""
                End If

                vetor(19, 0) = "CDOC="
                If _Venda.CDoc > 0 Then
                    vetor(19, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CDoc)
                Else
                    vetor(19, 1) = ""
                End If

                vetor(20, 0) = "OBS="
                ' Obs is trimmed but not cut by Left, so its full trimmed length is passed to the
                ' database; ObsTrib below is handled the same way.
                If _Venda.Obs.Trim <> "" Then
                    vetor(20, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.Obs.Trim)
                Else
                    vetor(20, 1) = ""
                End If

                vetor(21, 0) = "TRcbto="
                If _Venda.TRcbto.Trim <> "" Then
                    vetor(21, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.TRcbto.Trim, 10))
                Else
                    vetor(21, 1) = ""
                End If

                ' Cheque, Cartao and the other rows without a test are always written, whatever
                ' their value. There are eighteen such rows, so the SET clause is never empty.
                vetor(22, 0) = "Cheque="
                vetor(22, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Cheque)

                vetor(23, 0) = "CARTAO="
                vetor(23, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Cartao)

                vetor(24, 0) = "NParc="
                If _Venda.NParc > 0 Then
                    vetor(24, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.NParc)
                Else
                    vetor(24, 1) = ""
                End If

                vetor(25, 0) = "BICMS="
                If _Venda.BICMS > 0 Then
                    vetor(25, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.BICMS)
                Else
                    vetor(25, 1) = ""
                End If

                vetor(26, 0) = "VICMS="
                If _Venda.VICMS > 0 Then
                    vetor(26, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VICMS)
                Else
                    vetor(26, 1) = ""
                End If

                vetor(27, 0) = "BSTrib="
                If _Venda.BSTrib > 0 Then
                    vetor(27, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.BSTrib)
                Else
                    vetor(27, 1) = ""
                End If

                vetor(28, 0) = "VSTrib="
                If _Venda.VSTrib > 0 Then
                    vetor(28, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VSTrib)
                Else
                    vetor(28, 1) = ""
                End If

                vetor(29, 0) = "VFrete="
                If _Venda.VFrete > 0 Then
                    vetor(29, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VFrete)
                Else
                    vetor(29, 1) = ""
                End If

                vetor(30, 0) = "VSeguro="
                If _Venda.VSeguro > 0 Then
                    vetor(30, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VSeguro)
                Else
                    vetor(30, 1) = ""
                End If

                vetor(31, 0) = "VIPI="
                If _Venda.VIPI > 0 Then
                    vetor(31, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VIPI)
                Else
                    vetor(31, 1) = ""
                End If

                vetor(32, 0) = "VOutro="
                If _Venda.VOutro > 0 Then
                    vetor(32, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VOutro)
                Else
                    vetor(32, 1) = ""
                End If

                vetor(33, 0) = "VISS="
                If _Venda.VISS > 0 Then
                    vetor(33, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VISS)
                Else
                    vetor(33, 1) = ""
                End If

                vetor(34, 0) = "VProd="
                If _Venda.VProd > 0 Then
                    vetor(34, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VProd)
                Else
                    vetor(34, 1) = ""
                End If

                vetor(35, 0) = "VServ="
                If _Venda.VServ > 0 Then
                    vetor(35, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VServ)
                Else
                    vetor(35, 1) = ""
                End If

                vetor(36, 0) = "Placa="
                If _Venda.Placa.Trim <> "" Then
                    vetor(36, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.Placa.Trim, 10))
                Else
                    vetor(36, 1) = ""
                End If

                vetor(37, 0) = "Printer="
                vetor(37, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Printer)

                vetor(38, 0) = "Editado="
                vetor(38, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Editado)

                vetor(39, 0) = "CX="
                vetor(39, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.CX)

                vetor(40, 0) = "Conv="
                If _Venda.Conv.Trim <> "" Then
                    vetor(40, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.Conv.Trim)
                Else
                    vetor(40, 1) = ""
                End If

                vetor(41, 0) = "DConv="
                If IsDate(_Venda.DConv) = True Then
                    vetor(41, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.DConv)
                Else
                    vetor(41, 1) = ""
                End If

                vetor(42, 0) = "Origem="
                If _Venda.Origem.Trim <> "" Then
                    vetor(42, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.Origem.Trim)
                Else
                    vetor(42, 1) = ""
                End If

                vetor(43, 0) = "[Close]="
                vetor(43, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Close)

                vetor(44, 0) = "CUsuario="
                ' Val reads the leading number of CUsuario, so "12" counts as 12 and "abc" as 0.
                ' Only a value above zero is written, and the parameter is the original CUsuario,
                ' not the number.
                If Val(_Venda.CUsuario) > 0 Then
                    vetor(44, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CUsuario)
                Else
                    vetor(44, 1) = ""
                End If

                vetor(45, 0) = "HEmis="
                ' HEmis is always overwritten with the current time, formatted with the machine's
                ' long-time pattern, so the stored text depends on regional settings.
                Dim Hora As String = FormatDateTime(Date.Now, DateFormat.LongTime)
                vetor(45, 1) = "?"
                .Parameters.AddWithValue("?", Hora)

                vetor(46, 0) = "Status="
                If _Venda.Status.Trim <> "" Then
                    vetor(46, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.Status.Trim, 15))
                Else
                    vetor(46, 1) = ""
                End If

                vetor(47, 0) = "VdocAp="
                If _Venda.VdocAp > 0 Then
                    vetor(47, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VdocAp)
                Else
                    vetor(47, 1) = ""
                End If

                vetor(48, 0) = "VDocAV="
                If _Venda.VDocAV > 0 Then
                    vetor(48, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VDocAV)
                Else
                    vetor(48, 1) = ""
                End If

                vetor(49, 0) = "Desab="
                vetor(49, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Desab)

                vetor(50, 0) = "NRemNFe="
                If _Venda.NRemNFe.Trim <> "" Then
                    vetor(50, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.NRemNFe.Trim, 50))
                Else
                    vetor(50, 1) = ""
                End If

                vetor(51, 0) = "StatusRemNFe="
                If _Venda.StatusRemNFe.Trim <> "" Then
                    vetor(51, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.StatusRemNFe.Trim, 255))
                Else
                    vetor(51, 1) = ""
                End If

                vetor(52, 0) = "DocNFe="
                If _Venda.DocNFe.Trim <> "" Then
                    vetor(52, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.DocNFe.Trim, 255))
                Else
                    vetor(52, 1) = ""
                End If

                vetor(53, 0) = "Contingencia="
                vetor(53, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Contingencia)

                vetor(54, 0) = "StatusNFe="
                If _Venda.StatusNFe.Trim <> "" Then
                    vetor(54, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.StatusNFe.Trim, 255))
                Else
                    vetor(54, 1) = ""
                End If

                vetor(55, 0) = "NProt="
                If _Venda.NProt.Trim <> "" Then
                    vetor(55, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.NProt.Trim, 15))
                Else
                    vetor(55, 1) = ""
                End If

                vetor(56, 0) = "CaminProt="
                If _Venda.CaminProt.Trim <> "" Then
                    vetor(56, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.CaminProt.Trim, 200))
                Else
                    vetor(56, 1) = ""
                End If

                vetor(57, 0) = "NFE="
                vetor(57, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.NFe)

                vetor(58, 0) = "NTrans="
                If _Venda.NTrans.Trim <> "" Then
                    vetor(58, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.NTrans.Trim, 70))
                Else
                    vetor(58, 1) = ""
                End If

                vetor(59, 0) = "CGCTrans="
                If _Venda.CGCTrans.Trim <> "" Then
                    vetor(59, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.CGCTrans.Trim, 40))
                Else
                    vetor(59, 1) = ""
                End If

                vetor(60, 0) = "UFPlaca="
                If _Venda.UFPlaca.Trim <> "" Then
                    vetor(60, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.UFPlaca.Trim, 4))
                Else
                    vetor(60, 1) = ""
                End If

                vetor(61, 0) = "EndTrans="
                If _Venda.EndTrans.Trim <> "" Then
                    vetor(61, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.EndTrans.Trim, 70))
                Else
                    vetor(61, 1) = ""
                End If

                vetor(62, 0) = "CidTrans="
                If _Venda.CidTrans.Trim <> "" Then
                    vetor(62, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.CidTrans.Trim, 70))
                Else
                    vetor(62, 1) = ""
                End If

                vetor(63, 0) = "UFTrans="
                If _Venda.UFTrans.Trim <> "" Then
                    vetor(63, 1) = "?"
                    ' Only the first two characters of UFTrans are kept, while UFPlaca above keeps
                    ' four.
                    .Parameters.AddWithValue("?", Left(_Venda.UFTrans.Trim, 2))
                Else
                    vetor(63, 1) = ""
                End If

                vetor(64, 0) = "IETrans="
                If _Venda.IETrans.Trim <> "" Then
                    vetor(64, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.IETrans.Trim, 40))
                Else
                    vetor(64, 1) = ""
                End If

                vetor(65, 0) = "TFrete="
                If _Venda.TFrete.Trim <> "" Then
                    vetor(65, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.TFrete.Trim, 3))
                Else
                    vetor(65, 1) = ""
                End If

                vetor(66, 0) = "Quant="
                If _Venda.Quant > 0 Then
                    vetor(66, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.Quant)
                Else
                    vetor(66, 1) = ""
                End If

                vetor(67, 0) = "Especie="
                If _Venda.Especie.Trim <> "" Then
                    vetor(67, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.Especie.Trim, 50))
                Else
                    vetor(67, 1) = ""
                End If

                vetor(68, 0) = "Marca="
                If _Venda.Marca.Trim <> "" Then
                    vetor(68, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.Marca.Trim, 50))
                Else
                    vetor(68, 1) = ""
                End If

                vetor(69, 0) = "Numero="
                If _Venda.Numero.Trim <> "" Then
                    vetor(69, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.Numero.Trim, 40))
                Else
                    vetor(69, 1) = ""
                End If

                vetor(70, 0) = "PBruto="
                If _Venda.PBruto > 0 Then
                    vetor(70, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.PBruto)
                Else
                    vetor(70, 1) = ""
                End If

                vetor(71, 0) = "PLiq="
                If _Venda.PLiq > 0 Then
                    vetor(71, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.PLiq)
                Else
                    vetor(71, 1) = ""
                End If

                vetor(72, 0) = "VimpIMp="
                If _Venda.VimpIMp > 0 Then
                    vetor(72, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VimpIMp)
                Else
                    vetor(72, 1) = ""
                End If

                vetor(73, 0) = "VCofins="
                If _Venda.VCofins > 0 Then
                    vetor(73, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VCofins)
                Else
                    vetor(73, 1) = ""
                End If

                vetor(74, 0) = "VirPJ="
                If _Venda.VirPJ > 0 Then
                    vetor(74, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VirPJ)
                Else
                    vetor(74, 1) = ""
                End If

                vetor(75, 0) = "VCsLL="
                If _Venda.VCsLL > 0 Then
                    vetor(75, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VCsLL)
                Else
                    vetor(75, 1) = ""
                End If

                vetor(76, 0) = "VPis="
                If _Venda.VPis > 0 Then
                    vetor(76, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VPis)
                Else
                    vetor(76, 1) = ""
                End If

                vetor(77, 0) = "VBPisCOfins="
                If _Venda.VBPisCOfins > 0 Then
                    vetor(77, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VBPisCOfins)
                Else
                    vetor(77, 1) = ""
                End If

                vetor(78, 0) = "FORMA="
                If _Venda.FORMA > 0 Then
                    vetor(78, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.FORMA)
                Else
                    vetor(78, 1) = ""
                End If

                vetor(79, 0) = "[Alias]="
                If _Venda.Alias.Trim <> "" Then
                    vetor(79, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.Alias.Trim, 70))
                Else
                    vetor(79, 1) = ""
                End If

                vetor(80, 0) = "ValorAlias="
                If _Venda.ValorAlias.Trim <> "" Then
                    vetor(80, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.ValorAlias.Trim, 70))
                Else
                    vetor(80, 1) = ""
                End If

                vetor(81, 0) = "NLote="
                If _Venda.NLote > 0 Then
                    vetor(81, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.NLote)
                Else
                    vetor(81, 1) = ""
                End If

                vetor(82, 0) = "Lote="
                vetor(82, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Lote)

                vetor(83, 0) = "Devol="
                vetor(83, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Devol)

                vetor(84, 0) = "DevolParc="
                vetor(84, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.DevolParc)

                vetor(85, 0) = "CCFOPP="
                If _Venda.CCFOPP > 0 Then
                    vetor(85, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CCFOPP)
                Else
                    vetor(85, 1) = ""
                End If

                vetor(86, 0) = "CCSTP="
                If _Venda.CCSTP > 0 Then
                    vetor(86, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CCSTP)
                Else
                    vetor(86, 1) = ""
                End If

                vetor(87, 0) = "Banco="
                vetor(87, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Banco)

                vetor(88, 0) = "ObsTrib="
                If _Venda.ObsTrib.Trim <> "" Then
                    vetor(88, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.ObsTrib.Trim)
                Else
                    vetor(88, 1) = ""
                End If

                vetor(89, 0) = "Duplic="
                vetor(89, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Duplic)

                vetor(90, 0) = "Contrato="
                vetor(90, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Contrato)

                vetor(91, 0) = "Carteira="
                vetor(91, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Carteira)

                vetor(92, 0) = "Boleto="
                vetor(92, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Boleto)

                ' DOC appears both in SET, cut to 50 characters, and in the WHERE clause below.
                vetor(93, 0) = "DOC="
                If _Venda.Doc.Trim <> "" Then
                    vetor(93, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.Doc.Trim, 50))
                Else
                    vetor(93, 1) = ""
                End If

                ' XMLString is emptied before its test, so this row always stays out of the SET
                ' clause and the stored XML is not changed here. The caller's _Venda also ends
                ' with an empty XMLString.
                _Venda.XMLString = ""
                vetor(94, 0) = "XMLString="
                If _Venda.XMLString.Trim <> "" Then
                    vetor(94, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.XMLString.Trim)
                Else
                    vetor(94, 1) = ""
                End If

                ' Joins every row marked "?" in index order, each followed by a comma. That order
                ' matches the order in which the parameters were added, which OleDb needs because
                ' it binds "?" by position, not by name. Row 95 adds nothing.
                For contador = 0 To 95
                    If vetor(contador, 1) <> "" Then
                        _ValoresPadroes = _ValoresPadroes & vetor(contador, 0) & vetor(contador, 1) & ","
                    End If
                Next

                ' Drops the final comma. For example, "CTEC=?,Cheque=?," has length 16, so Left
                ' keeps the first 15 characters, "CTEC=?,Cheque=?".
                Dim contador2 As Integer = _ValoresPadroes.ToString.Length - 1
                If Right(_ValoresPadroes, 1) = "," Then
                    _ValoresPadroes = Left(_ValoresPadroes, contador2)
                End If

                ' The WHERE placeholder comes last in the text, so its parameter must be added
                ' after all the SET parameters.
                Sql = "UPDATE VENDA SET " & _ValoresPadroes & " Where DOC=?"
                ' Matches on the trimmed, uncut Doc, and every row whose DOC equals it is updated.
                .Parameters.AddWithValue("?", _Venda.Doc.ToString.Trim)

                .CommandText = Sql
                .Transaction = _transacao
                ' Runs inside the transaction. The affected-row count is discarded, so a Doc that
                ' matches no row still leads to a commit and True.
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()
            _RowsAfectadas = True


            Return _RowsAfectadas

        Catch ex As Exception
            ' Undoes the partial work and rethrows a new Exception holding only the message, so
            ' callers see neither the original exception type nor its stack trace.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Runs after success and failure alike: it releases the transaction first, then the
            ' command, then closes the shared connection.
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' Forces a full garbage collection before the connection is closed through
            ' Conexao.Desconectar.
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
End Class
