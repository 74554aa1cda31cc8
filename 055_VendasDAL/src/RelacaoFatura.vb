' Builds and runs two report queries in Access SQL through OleDb and returns each result as a
' DataTable. ObterRelacaoFatura turns its optional filters into a fixed array of clause slots,
' each holding a left-hand expression and a right-hand value or placeholder. It adds OleDb
' parameters in the same slot order, then joins the non-empty slots with "And" into a WHERE clause
' that follows a join of VENDA, COI, vendor and vehicle tables. ObterRelacaoMDFe applies the same
' scheme to the MDFe table, with date, document and key filters. Both methods use instance command
' and adapter fields, call Conectar before querying, and in Finally dispose and clear the command
' before calling Desconectar, so each instance serves one call.
Imports Loguin.DAL.Conexao
Imports System.Data.OleDb
Imports System.Data.DataRowExtensions
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Text.RegularExpressions

''' <summary>
''' Rel. Faturamento classe responsável por gerar o relatório de faturamento
''' </summary>
''' <remarks></remarks>
Public Class ObterRelacaoFaturaDao
    ''' <summary>
    ''' Holds the last filled result; each successful query replaces it with a new DataTable.
    ''' </summary>
    Dim Dt As DataTable
    ''' <summary>
    ''' Created once per instance, then disposed and set to Nothing in the Finally block of
    ''' ObterRelacaoFatura, so a second call on the same instance finds no command; use a new
    ''' instance per report.
    ''' </summary>
    Dim Command As New OleDbCommand
    ''' <summary>
    ''' Replaced by an adapter built on Command just before filling, and disposed in Finally.
    ''' </summary>
    Dim da As New OleDbDataAdapter
    ''' <summary>
    ''' Esta função lista as vendas da empresa
    ''' </summary>
    ''' <param name="Tipo">Tipo de documento: Fiscal = Notas fiscais são assim consideradas, as emitidas pela Nfe, o restante não. NaoFiscal = Todos os documentos que não forem emitidos pela Nfe. Ambos = todos os tipos.</param>
    ''' <param name="TipoVenda">Quando informado vendas = falso também, as devoluções, transferencias e diversos não serão considerados.</param>
    ''' <param name="VerCanceladas">Define se as notas canceladas devem ou não serem listadas.</param>
    ''' <param name="dInicio">Data de início para filtrar um período, este deve ser informado juntamente com o "DFim".</param>
    ''' <param name="dTFim">Data de fim para filtrar um período, este deve ser informado juntamente com o "DInicio".</param>
    ''' <param name="nVendedor">Parâmetro para filtrar por vendedor.</param>
    ''' <param name="sParametro">Deve ser utilizado quando qualquer coisa deva ser buscada, baseia-se no parâmetro "oQue" que também deve ser informado.</param>
    ''' <param name="oQue">Parâmetro responsável por informar o que o "sParametro" está buscando, assim baseia-se em uma de suas opções, são elas: wclifor, Doc, Valor, Status.</param>
    ''' <remarks></remarks>
#Region "Propriedades Enumeradas"
    ''' <summary>
    ''' Selects the COI flag filter in slot 1: Venda requires Diverso, Transf and Devol all false;
    ''' Diverso, Transferencia and Devolucao each require their own flag true; Todas adds no filter.
    ''' </summary>
    Enum TipoVenda
        Venda = 0
        Diverso = 1
        Transferencia = 2
        Devolucao = 3
        Todas = 4
    End Enum
    ''' <summary>
    ''' Chooses the column that sParametro is matched against in slot 7; text columns use Like with
    ''' wildcards, and code columns use equality on Val of the text.
    ''' </summary>
    Enum oQueBuscar
        NCLifor = 0
        CCLifor = 1
        Doc = 2
        Origem = 3
        Valor = 4
        Status = 5
        CCOi = 6
        CVEND = 7
        NCOI = 8
        OBS = 9
        Veiculo = 10
    End Enum
    Enum Canceladas
        Sim = 0
        Nao = 1
        Todos = 2
    End Enum
    ''' <summary>
    ''' Drives the COI.Conv filter: Sim requires true, Nao requires false, and Todas skips the slot.
    ''' </summary>
    Enum Convertidas
        Sim = 0
        Nao = 1
        Todas = 2
    End Enum
    ''' <summary>
    ''' Decides slot 0 (DocNFe digits or COI.CLASS) and slot 8 (the Coi.NFe flag or the DOC prefix);
    ''' Qualquer leaves both empty and also skips the COI.ID check in slot 10.
    ''' </summary>
    Enum TipoDoc
        NFe = 0
        NFCe = 1
        Ambos = 2
        Qualquer = 3
        NaoFiscal = 4
        NFeNFCe = 5
        Pedido = 6
        OS = 7
        ORCAMENTO = 8
        PedidoEOS = 9
        Requisicao = 10
        PCompra = 11
    End Enum
#End Region


    ''' <summary>
    ''' Every filter is optional; an empty string, zero or Nothing leaves its slot out. Rows come
    ''' back with the VENDA columns plus computed and COI columns, ordered by VENDA.ID descending
    ''' unless naOrdemde passes ValidarOrdenacao. Any failure is rethrown as a plain Exception
    ''' carrying only the message, so the original exception type and stack trace are not passed to
    ''' callers.
    ''' </summary>
    Public Function ObterRelacaoFatura(Optional Tipo As TipoDoc = TipoDoc.Ambos, Optional TipoVenda As TipoVenda = TipoVenda.Venda, Optional VerCanceladas As Canceladas = Canceladas.Nao, Optional dInicio As Date? = Nothing, Optional dTFim As Date? = Nothing, Optional nVendedor As String = "", Optional Convertida As Convertidas = Convertidas.Todas, Optional oQue As oQueBuscar = oQueBuscar.NCLifor, Optional sParametro As String = "", Optional StatusNFe As String = "", Optional NFSe As Integer = 0, Optional CVend As Integer = 0, Optional GerouAreceberOuCaixa As Boolean? = Nothing, Optional _Class As String = "", Optional CCoi As Integer = 0, Optional NCOi As String = "", Optional likes As Boolean = True, Optional CClifor As Integer = 0, Optional naOrdemde As String = "") As DataTable
        Dim DataInicio As Date
        Dim DataFim As Date

        Try
            Dim Select_Dtb As String = ""

            With Command
                ' Conectar must run before the connection is read; the matching Desconectar is the
                ' last step of Finally.
                Conectar()
                Command.Connection = connection
                .CommandType = CommandType.Text


                ' 17 slots, index 0 to 16: (x,0) holds the column and operator, (x,1) the value or
                ' placeholder, and the builder loop skips slots whose value is empty. OleDb binds
                ' parameters by position, not by name, so every Parameters.Add below must happen
                ' in the same order as its placeholder appears in the final WHERE text.
                Dim aParam(16, 1)
                Dim xw As Integer = 0
                Dim select_insert As Object = ""
                'TIPO DE DOCUMENTO: FISCAL OU NAO FISCAL
                aParam(0, 0) = "mid(DocNFe,21,2)="

                ' Slot 0 by default compares the two characters at positions 21 and 22 of DocNFe:
                ' NFe expects '55' and NFCe '65'. With NFSe = 1 the value is cleared, so the slot
                ' drops out and the COI.ID check in slot 10 selects the rows instead.
                If (Tipo = TipoDoc.NFe) Then
                    If NFSe = 1 Then
                        aParam(0, 1) = ""
                    Else
                        aParam(0, 1) = "'55'"
                    End If

                ElseIf (Tipo = TipoDoc.NFCe) Then
                    If NFSe = 1 Then
                        aParam(0, 1) = ""
                    Else
                        aParam(0, 1) = "'65'"
                    End If

                ElseIf (Tipo = TipoDoc.PedidoEOS) Then
                    ' The opening parenthesis here and the closing one in the value make the Or
                    ' pair a single term, so the And clauses around it cannot split it.
                    aParam(0, 0) = "(COI.CLASS= 'OS' or COI.CLASS="
                    aParam(0, 1) = "'PEDIDO')"

                ElseIf (Tipo = TipoDoc.Requisicao) Then
                    aParam(0, 0) = "(COI.CLASS= 'REQ' or COI.CLASS="
                    aParam(0, 1) = "'REQUISIÇÃO')"

                ElseIf (Tipo = TipoDoc.OS) Then
                    aParam(0, 0) = "COI.CLASS="
                    aParam(0, 1) = "'OS'"

                ElseIf (Tipo = TipoDoc.Pedido) Then
                    aParam(0, 0) = "COI.CLASS="
                    aParam(0, 1) = "'PEDIDO'"
                ElseIf (Tipo = TipoDoc.ORCAMENTO) Then
                    aParam(0, 0) = "COI.CLASS="
                    aParam(0, 1) = "'PROPOSTA'"

                ElseIf (Tipo = TipoDoc.PCompra) Then
                    aParam(0, 0) = "COI.CLASS="
                    aParam(0, 1) = "'P.COMPRA'"
                Else
                    ' Ambos, Qualquer, NaoFiscal and NFeNFCe leave slot 0 empty; any filtering
                    ' they need happens in slots 8 and 10.
                    aParam(0, 1) = ""
                End If

                ' TIPO DE VENDA : PADRAO, DEVOLAO, DIVERSO OU TRANSFERENCIA
                If (TipoVenda = TipoVenda.Devolucao) Then
                    ' Slot 0 never adds a parameter, so this True value is always the first
                    ' positional parameter.
                    aParam(1, 0) = "COI.Devol="
                    aParam(1, 1) = "?"
                    .Parameters.AddWithValue("?", True)
                ElseIf (TipoVenda = TipoVenda.Transferencia) Then
                    aParam(1, 0) = "COI.Transf="
                    aParam(1, 1) = "?"
                    .Parameters.AddWithValue("?", True)

                ElseIf (TipoVenda = TipoVenda.Diverso) Then
                    aParam(1, 0) = "COI.Diverso="
                    aParam(1, 1) = "?"
                    .Parameters.AddWithValue("?", True)

                ElseIf (TipoVenda = TipoVenda.Venda) Then
                    'Aqui, pois se mandar valor como off pode 
                    'perder um pouco do sentido, uma vez que neste caso será "apenas vendas"
                    aParam(1, 0) = "COI.Diverso=false and COI.Transf=false and COI.Devol="
                    ' Only Devol takes the placeholder; Diverso and Transf are compared to literal
                    ' false in the column text.
                    aParam(1, 1) = "?"
                    .Parameters.AddWithValue("?", False)
                ElseIf (TipoVenda = 0) Or (TipoVenda = TipoVenda.Todas) Then
                    ' Todas leaves the column side unset and the value empty, so slot 1 is
                    ' skipped.
                    aParam(1, 1) = ""
                End If
                'Filtro de convertidas
                aParam(2, 0) = "COI.Conv="
                ' Todas skips the slot, so converted and unconverted rows both appear.
                If Convertida = Convertidas.Sim Then
                    aParam(2, 1) = "?"
                    .Parameters.AddWithValue("?", True)
                ElseIf Convertida = Convertidas.Nao Then
                    aParam(2, 1) = "?"
                    .Parameters.AddWithValue("?", False)
                Else
                    aParam(2, 1) = ""
                End If

                'Se cancelada
                If VerCanceladas = Canceladas.Sim Then
                    aParam(3, 0) = "STATUS="
                    aParam(3, 1) = "'CANCEL'"
                ElseIf VerCanceladas = Canceladas.Nao Then
                    ' The default, Canceladas.Nao, excludes rows whose STATUS is 'CANCEL'.
                    aParam(3, 0) = "STATUS<>"
                    aParam(3, 1) = "'CANCEL'"

                ElseIf VerCanceladas = Canceladas.Todos Then
                    aParam(3, 1) = ""
                End If

                Dim DsI As String = ""
                Dim DsF As String = ""
                ' FormatDateTime returns a short date string, which is converted back to Date,
                ' dropping any time part. Only dInicio is tested here, so a caller that passes
                ' dInicio must also pass dTFim.
                If dInicio IsNot Nothing Then
                    DataInicio = FormatDateTime(CType(dInicio, Date), DateFormat.ShortDate)
                    DataFim = FormatDateTime(CType(dTFim, Date), DateFormat.ShortDate)
                End If

                ' The range needs both dates; with only one, slots 4 and 5 stay empty.
                If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                    'usado para a pesquisa de FATURAMENTO X VENDEDOR, para que ele não de limit
                    aParam(5, 1) = ""


                    ' Dates go into the SQL as #MM/dd/yyyy# literals, not parameters, so they add
                    ' no positional parameter; day 5 of month 3 is written 03/05 followed by the
                    ' year.
                    DsI = "#" & DataInicio.ToString("MM/dd/yyyy") & "#"
                    DsF = "#" & DataFim.ToString("MM/dd/yyyy") & "#"

                    'usado para a relação de (vendedores)
                    If GerouAreceberOuCaixa Is Nothing Then
                        aParam(4, 0) = "DEmis Between "
                        aParam(4, 1) = DsI & " and " & DsF
                    Else
                        aParam(4, 0) = ""
                        ' The Boolean is concatenated as text, so True produces "=True" and keeps
                        ' rows where any of AReceber, AVista or CXV is set, while False keeps rows
                        ' where none is set.
                        aParam(4, 1) = "((DEmis Between " & DsI & " and " & DsF & ")" &
                            " AND ([COI].[AReceber] Or [COI].[AVista] Or [COI].[CXV])=" & GerouAreceberOuCaixa & ")"
                    End If

                Else
                    aParam(4, 1) = ""
                    aParam(5, 1) = ""

                End If

                'Adiciona o parâmetro que filtrará o vendedor
                aParam(6, 0) = "VENDEDOR.NCLIFOR Like "
                ' The vendor name matches anywhere in the column; " abc " becomes "%abc%".
                If nVendedor.Trim() <> "" Then
                    aParam(6, 1) = "@nVendedor"
                    .Parameters.Add("@nVendedor", OleDbType.Char).Value = "%" & nVendedor.Trim() & "%"
                Else
                    aParam(6, 1) = ""
                End If

                ' A blank or "0" search value skips slot 7 entirely, whatever oQue holds.
                If sParametro.Trim() <> "" AndAlso Not sParametro.Trim() = "0" Then
                    If oQue = oQueBuscar.NCLifor Then
                        aParam(7, 0) = "Venda.NClifor Like"
                        aParam(7, 1) = "@sParametro"
                        .Parameters.Add("@sParametro", OleDbType.Char).Value = "%" & sParametro.Trim() & "%"
                    ElseIf oQue = oQueBuscar.CCLifor Then
                        aParam(7, 0) = "Venda.CCLifor="
                        aParam(7, 1) = "@sParametro"
                        ' Val turns text into a number by its leading digits, so "12a" searches
                        ' code 12 and "x" searches code 0.
                        .Parameters.Add("@sParametro", OleDbType.Integer).Value = Val(sParametro)

                    ElseIf oQue = oQueBuscar.Doc Then
                        aParam(7, 0) = "Venda.Doc Like"
                        aParam(7, 1) = "@sParametro"
                        ' With likes True the text may appear anywhere in the column ("%12%");
                        ' with False it must start the column ("12%").
                        If likes Then
                            .Parameters.Add("@sParametro", OleDbType.Char).Value = "%" & sParametro.Trim() & "%"
                        Else
                            .Parameters.Add("@sParametro", OleDbType.Char).Value = "" & sParametro.Trim() & "%"
                        End If

                    ElseIf oQue = oQueBuscar.Origem Then
                        aParam(7, 0) = "Venda.Origem Like"
                        aParam(7, 1) = "@sParametro"
                        .Parameters.Add("@sParametro", OleDbType.Char).Value = "%" & sParametro.Trim() & "%"

                    ElseIf oQue = oQueBuscar.Status Then
                        aParam(7, 0) = "Venda.StatusRemNFe Like"
                        aParam(7, 1) = "@sParametro"
                        .Parameters.Add("@sParametro", OleDbType.Char).Value = "%" & sParametro.Trim() & "%"

                    ElseIf oQue = oQueBuscar.Valor Then
                        aParam(7, 0) = "Venda.VDoc = "
                        aParam(7, 1) = "@sParametro"
                        ' The trimmed text is the parameter value as it stands, typed as Double,
                        ' with no Val step as in the code filters.
                        .Parameters.Add("@sParametro", OleDbType.Double).Value = sParametro.Trim()

                    ElseIf oQue = oQueBuscar.CCOi Then
                        aParam(7, 0) = "Venda.CCoi="
                        aParam(7, 1) = "@sParametro"
                        .Parameters.Add("@sParametro", OleDbType.Integer).Value = Val(sParametro)
                    ElseIf oQue = oQueBuscar.CVEND Then
                        aParam(7, 0) = "Venda.cvend="
                        aParam(7, 1) = "@sParametro"
                        .Parameters.Add("@sParametro", OleDbType.Integer).Value = Val(sParametro)
                    ElseIf oQue = oQueBuscar.NCOI Then
                        aParam(7, 0) = "COI.NCOI Like"
                        aParam(7, 1) = "@sParametro"
                        If likes Then
                            .Parameters.Add("@sParametro", OleDbType.Char).Value = "%" & sParametro.Trim() & "%"
                        Else
                            .Parameters.Add("@sParametro", OleDbType.Char).Value = "" & sParametro.Trim() & "%"
                        End If

                    ElseIf oQue = oQueBuscar.OBS Then
                        aParam(7, 0) = "VENDA.OBS Like"
                        aParam(7, 1) = "@sParametro"
                        If likes Then
                            .Parameters.Add("@sParametro", OleDbType.Char).Value = "%" & sParametro.Trim() & "%"
                        Else
                            .Parameters.Add("@sParametro", OleDbType.Char).Value = "" & sParametro.Trim() & "%"
                        End If

                    ElseIf oQue = oQueBuscar.Veiculo Then
                        ' This slot has two placeholders: @Placa is added first and @sParametro
                        ' second, matching their order in the text. The plate always matches
                        ' anywhere; only the vehicle name follows likes.
                        aParam(7, 0) = "(CLI_VEIC.Placa Like @Placa or CLI_VEIC.NVeic Like"
                        aParam(7, 1) = "@sParametro)"
                        .Parameters.Add("@Placa", OleDbType.Char).Value = "%" & sParametro.Trim() & "%"
                        If likes Then
                            .Parameters.Add("@sParametro", OleDbType.Char).Value = "%" & sParametro.Trim() & "%"
                        Else
                            .Parameters.Add("@sParametro", OleDbType.Char).Value = "" & sParametro.Trim() & "%"
                        End If
                    Else
                        aParam(7, 1) = ""
                    End If

                Else

                    aParam(7, 1) = ""

                End If

                Dim otipo As Integer


                'tipo de documento: fiscal / Não fiscal
                If Tipo <> TipoDoc.Qualquer Then
                    ' Among the declared TipoDoc members, this test passes only for NFe, NFCe and
                    ' NFeNFCe, which get Coi.NFe = 1 unless NFSe is 1.
                    If Tipo <> TipoDoc.NaoFiscal AndAlso Tipo <> TipoDoc.Ambos AndAlso Tipo <> TipoDoc.Pedido AndAlso Tipo <> TipoDoc.PCompra AndAlso Tipo <> TipoDoc.ORCAMENTO _
                        AndAlso Tipo <> TipoDoc.OS AndAlso Tipo <> TipoDoc.PedidoEOS AndAlso Tipo <> TipoDoc.Requisicao AndAlso Tipo <> 12 Then
                        otipo = 1
                        If NFSe <> 1 Then
                            aParam(8, 0) = "Coi.NFe="
                            aParam(8, 1) = "@otipo"
                            .Parameters.Add("@otipo", OleDbType.Integer).Value = otipo
                        Else
                            aParam(8, 1) = ""
                        End If

                    End If
                End If

                ' Ambos leaves slot 8 empty, so fiscal and non-fiscal rows both appear.
                If Tipo = TipoDoc.Ambos Then
                    aParam(8, 1) = ""

                End If
                ' NaoFiscal requires Coi.NFe = 0 unless NFSe is 1.
                If Tipo = TipoDoc.NaoFiscal Then
                    otipo = 0
                    If NFSe <> 1 Then
                        aParam(8, 0) = "Coi.NFe="
                        aParam(8, 1) = "@otipo"
                        .Parameters.Add("@otipo", OleDbType.Integer).Value = otipo
                    Else
                        aParam(8, 1) = ""
                    End If

                End If

                ' NFeNFCe replaces slot 8 with a test of the first two letters of Venda.DOC
                ' against 'NF' or 'NC', with no placeholder.
                If Tipo = TipoDoc.NFeNFCe Then
                    aParam(8, 0) = ""
                    aParam(8, 1) = " (Left(Venda.DOC,2)='NF' or Left(Venda.DOC,2)='NC') "

                End If


                aParam(9, 0) = "StatusNFe Like "
                If StatusNFe.Trim() <> "" Then
                    aParam(9, 1) = "@StatusNFe"
                    .Parameters.Add("@StatusNFe", OleDbType.Char).Value = "%" & StatusNFe.Trim() & "%"
                Else
                    aParam(9, 1) = ""
                End If

                ' NFSe = 9 forces COI.ID = 0 for any Tipo. Otherwise, unless Tipo is Qualquer, the
                ' default NFSe = 0 also gives COI.ID = 0, and any other value is matched as a
                ' parameter. For example, Tipo NFe with NFSe 1 clears slots 0 and 8 and filters
                ' COI.ID = 1.
                If NFSe = 9 Then
                    aParam(10, 0) = ""
                    aParam(10, 1) = " COI.ID =0 "
                Else
                    'tipo de documento: fiscal / Não fiscal
                    If Tipo <> TipoDoc.Qualquer Then
                        If NFSe = 0 Then
                            aParam(10, 0) = ""
                            aParam(10, 1) = " COI.ID =0 "
                        Else
                            aParam(10, 0) = "COI.ID = "
                            aParam(10, 1) = "@NFSe"
                            .Parameters.Add("@NFSe", OleDbType.Integer).Value = NFSe
                        End If
                    End If
                End If

                aParam(11, 0) = "VENDA.CVend = "
                ' A zero or negative code skips its slot, here and in slots 12 and 15.
                If CVend > 0 Then
                    aParam(11, 1) = "@CVend"
                    .Parameters.Add("@CVend", OleDbType.Integer).Value = CVend
                Else
                    aParam(11, 1) = ""
                End If


                aParam(12, 0) = "VENDA.CCoi = "
                If CCoi > 0 Then
                    aParam(12, 1) = "@CCoi"
                    .Parameters.Add("@CCoi", OleDbType.Integer).Value = CCoi
                Else
                    aParam(12, 1) = ""
                End If

                aParam(13, 0) = "COi.Class = "
                If _Class.Trim() <> "" Then
                    aParam(13, 1) = "@_Class"
                    ' Matched exactly, unlike most text filters here, which wrap the value in %.
                    .Parameters.Add("@_Class", OleDbType.Char).Value = _Class.Trim() & ""
                Else
                    aParam(13, 1) = ""
                End If

                aParam(14, 0) = "COI.NCOI Like "
                If NCOi.Trim() <> "" Then
                    aParam(14, 1) = "@NCOI"
                    .Parameters.Add("@NCOI", OleDbType.Char).Value = "%" & NCOi.Trim() & "%"
                Else
                    aParam(14, 1) = ""
                End If

                aParam(15, 0) = "VENDA.CClifor = "
                If Val(CClifor) > 0 Then
                    aParam(15, 1) = "@CClifor"
                    ' The parameter name need not match the placeholder text, because OleDb binds
                    ' by position.
                    .Parameters.Add("@CClifo", OleDbType.Integer).Value = CClifor
                Else
                    aParam(15, 1) = ""
                End If


                ' With only the defaults (Tipo Ambos, Venda, Canceladas.Nao, NFSe 0), slots 1, 3
                ' and 10 are filled, giving "COI.Diverso=false and COI.Transf=false and
                ' COI.Devol=? And STATUS<>'CANCEL' And  COI.ID =0  And ".
                For x As Integer = 0 To 16
                    If aParam(x, 1) <> "" Then
                        xw = xw + 1
                        select_insert = select_insert & aParam(x, 0) & aParam(x, 1) & " And "
                    End If
                Next

                If select_insert.ToString() <> "" Then
                    ' Left drops the last five characters, the trailing " And ", before "WHERE "
                    ' is prefixed; when no slot is filled, no WHERE is added.
                    select_insert = "WHERE " & Left(select_insert, Len(select_insert) - 5)
                End If

                ' The computed Tipo column checks DEVOL, then TRANSF, then DIVERSO, and Status
                ' reports 'CANCELADA' or 'REGULAR'. The INNER JOIN drops sales without a COI row,
                ' while the vendor and vehicle joins are LEFT, so a missing vendor or vehicle
                ' gives null columns. naOrdemde cannot be a parameter, so it is validated before
                ' being pasted into the text.
                Select_Dtb = "Select VENDA.*, iif((VENDA.DocNFe) <>'','55','') as TipoNF, iif((VENDA.DocNFe) <>'', VENDA.DocNFe,'') as CHVNFE, IIf(COI.Devol=True,'DEVOL',IIf(COI.Transf=True,'TRANSF',IIf(COI.Diverso=True,'DIVERSO','NORMAL'))) AS Tipo, iif(COI.TIPO='E','ENTRADA','SAÍDA') as TipoV, " &
                        " iif(VENDA.Status='CANCEL','CANCELADA','REGULAR') as Status, VENDEDOR.NCliFor as NVEND,COI.NCOI,COI.CLass,COI.Tipo,COI.AVista,COI.APrazo FROM ((VENDA INNER JOIN COI ON VENDA.CCoi = COI.CCoi)" &
                        " LEFT JOIN CLIFOR as VENDEDOR ON VENDA.CVend = VENDEDOR.CCliFor) LEFT JOIN CLI_VEIC ON VENDA.CDiv = CLI_VEIC.CVeic " & select_insert & If(naOrdemde = "", " order By VENDA.ID  Desc", " order By " & ValidarOrdenacao(naOrdemde))

                .CommandText = Select_Dtb
            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ' Cleanup runs on success and on failure: first the adapter, then the command, then
            ' Desconectar, so the connection is released after every object that uses it.
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If

            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()
            Desconectar()
        End Try

    End Function

    ''' <summary>
    ''' Accepts a comma-separated list in which each item is one or more dot-joined names, each
    ''' either bracketed or a letter or underscore followed by letters, digits or underscores, with
    ''' an optional ASC or DESC. "VENDA.DEmis DESC, [Nome X]" passes, while "ID)" throws
    ''' ArgumentException. The input is returned unchanged.
    ''' </summary>
    Private Shared Function ValidarOrdenacao(ordem As String) As String
        Dim nome As String = "(\[[^\[\]]+\]|[\p{L}_][\p{L}\p{N}_]*)"
        ' The ^ and $ anchors force the whole trimmed item to match, so any text after a valid
        ' name makes it fail.
        Dim item As String = "^" & nome & "(\." & nome & ")*(\s+(ASC|DESC))?$"
        For Each parte As String In ordem.Split(","c)
            If Not Regex.IsMatch(parte.Trim(), item, RegexOptions.IgnoreCase) Then
                Throw New ArgumentException("Ordenação inválida.", "naOrdemde")
            End If
        Next
        Return ordem
    End Function
End Class


''' <summary>
''' Lists MDFe rows newest first by Código, using the same slot-and-placeholder scheme as the
''' invoice report and the same single-call lifetime for its command field.
''' </summary>
Public Class ObterRelacaoMDFeDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    ''' <summary>
    ''' Each filter is optional: the date range needs both dates, and Doc and Chave match anywhere
    ''' in their columns.
    ''' </summary>
    Public Function ObterRelacaoMDFe(Optional dInicio As Date? = Nothing, Optional dTFim As Date? = Nothing, Optional Doc As String = "", Optional Chave As String = "") As DataTable

        Try
            Dim Select_Dtb As String = ""

            With Command
                Conectar()
                Command.Connection = connection
                .CommandType = CommandType.Text


                ' Four slots, 0 to 3; slot 3 is never assigned, so at most three clauses reach the
                ' WHERE.
                Dim aParam(3, 1)
                Dim xw As Integer = 0
                Dim select_insert As Object = ""

                Dim DsI As String = ""
                Dim DataInicio As Date
                Dim DsF As String = ""
                Dim DataFim As Date

                aParam(0, 0) = "DEmis Between "
                ' Dates become #MM/dd/yyyy# literals with the time dropped, as in
                ' ObterRelacaoFatura, so the only parameters are Doc and then Chave, in slot
                ' order.
                If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                    DataInicio = FormatDateTime(CType(dInicio, Date), DateFormat.ShortDate)
                    DataFim = FormatDateTime(CType(dTFim, Date), DateFormat.ShortDate)
                    aParam(0, 1) = ""
                    DsI = "#" & DataInicio.ToString("MM/dd/yyyy") & "#"
                    DsF = "#" & DataFim.ToString("MM/dd/yyyy") & "#"
                    aParam(0, 1) = DsI & " and " & DsF
                Else
                    aParam(0, 1) = ""
                End If

                aParam(1, 0) = "Doc Like"
                If Doc.Trim() <> "" Then
                    aParam(1, 1) = "@Doc"
                    .Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Doc.Trim() & "%"
                Else
                    aParam(1, 1) = ""
                End If
                aParam(2, 0) = "CHAVEMDFE Like "
                If Chave.Trim() <> "" Then
                    aParam(2, 1) = "@Chave"
                    .Parameters.Add("@Chave", OleDbType.Char).Value = "%" & Chave.Trim() & "%"
                Else
                    aParam(2, 1) = ""
                End If

                For x As Integer = 0 To 3
                    If aParam(x, 1) <> "" Then
                        xw = xw + 1
                        select_insert = select_insert & aParam(x, 0) & aParam(x, 1) & " And "
                    End If
                Next

                ' Same trailing " And " trim as the invoice query.
                If select_insert.ToString() <> "" Then
                    select_insert = "WHERE " & Left(select_insert, Len(select_insert) - 5)
                End If

                Select_Dtb = "Select * FROM  MDFe " & select_insert & " order By Código Desc"

                .CommandText = Select_Dtb
            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ' Same cleanup order: adapter, command, then Desconectar.
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If

            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()
            Desconectar()
        End Try

    End Function
End Class
