' Updates one row of the ES_PRODUTO table, found by its Doc value, from the properties of an
' ES_PRODUTO object assigned to the public field before the call. AlterarES_PRODUTO walks the
' properties in a fixed order. For each one that holds a value, it records a "Column=?" pair and
' adds the value as a positional OleDb parameter, so the placeholders and the parameter list stay
' in the same order. The pairs are joined into the SET list, the Doc key is appended as the last
' parameter, and the statement runs inside a read-committed transaction begun on the connection
' made available by Conectar. On success the transaction commits; on an error it rolls back; and
' in both cases the transaction and command are disposed and Desconectar is called.
Imports Loguin.DAL
Imports Key.Entidades
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao


''' <summary>
''' Holds the row to write, plus the command and transaction used for one update; the command is
''' created with the instance and disposed at the end of AlterarES_PRODUTO.
''' </summary>
Public Class AlterarES_PRODUTODao

    ''' <summary>
    ''' Set by AlterarES_PRODUTO to the transaction begun on the connection and reset to Nothing in
    ''' its Finally block, so it holds a value only while an update is running.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Source of every column value and of the Doc key in the WHERE clause, and must be assigned
    ''' before the update. Its string properties Doc, NProd, Un, CST, CCFOP, Obs, Origem1, Status,
    ''' Origem, CSTPIS and CSTCOFINS must not be Nothing, because each is trimmed without a check
    ''' and the resulting exception rolls the update back.
    ''' </summary>
    Public _ES_PRODUTO As ES_PRODUTO
    ''' <summary>
    ''' Collects the positional parameters as the columns are visited; the order of its Parameters
    ''' collection must match the order of the ? marks in the SQL text.
    ''' </summary>
    Private Command As New OleDbCommand


    ''' <summary>
    ''' Returns True when the UPDATE has run and committed; it never returns False, because every
    ''' failure is rethrown from the Catch block after a rollback.
    ''' </summary>
    Public Function AlterarES_PRODUTO() As Boolean
        Dim controle As Boolean = False
        Dim complemento As String
        Dim Tabela As String
        Dim Sql As String = ""

        ' Row i holds a column prefix such as "Doc=" in column 0. Column 1 holds "?" when a
        ' parameter was added for that row, or "" when the column is left out. Bounds 64 and 1
        ' give rows 0 to 64 and columns 0 to 1.
        Dim arrayCampos(64, 1)
        Dim i As Integer = 0
        Dim Campos As Object = ""
        Dim val As Object = ""
        Try
            ' Must run before BeginTransaction, which is called on the connection that Conectar
            ' makes available.
            Call Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            With Command
                .Connection = connection
                .CommandType = CommandType.Text

            End With

            arrayCampos(0, 0) = "Doc="
            ' Each block from here to VICMSST2 follows one pattern: the ? mark is stored only when
            ' a parameter is added, which keeps the Nth ? in the SET list bound to the Nth
            ' parameter. A blank or all-space Doc is left out of the SET list.
            If _ES_PRODUTO.Doc.Trim <> "" Then
                arrayCampos(0, 1) = "?"
                ' Doc is trimmed and cut to its first 50 characters here, while the WHERE value
                ' further down is only trimmed, so a longer Doc keeps its full text for matching.
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.Doc.Trim, 50))
            Else
                arrayCampos(0, 1) = ""
            End If
            arrayCampos(1, 0) = "Tipo="
            ' Tipo is checked only for Nothing, so an empty string still adds a parameter and
            ' writes an empty value; Left keeps at most one character.
            If _ES_PRODUTO.Tipo IsNot Nothing Then
                arrayCampos(1, 1) = "?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.Tipo, 1))
            Else
                arrayCampos(1, 1) = ""
            End If
            arrayCampos(2, 0) = "CCOI="
            ' Nullable numeric fields are written only when HasValue is True, so a property
            ' without a value leaves the stored column unchanged instead of clearing it.
            If (_ES_PRODUTO.CCOI.HasValue) Then
                arrayCampos(2, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CCOI)
            Else
                arrayCampos(2, 1) = ""
            End If
            arrayCampos(3, 0) = "DEmis="
            ' IsDate is True for a Date value or a string that parses as a date; Nothing fails it
            ' and leaves DEmis out.
            If (IsDate(_ES_PRODUTO.DEmis)) Then
                arrayCampos(3, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.DEmis)
            Else
                arrayCampos(3, 1) = ""
            End If
            arrayCampos(4, 0) = "CCliFor="
            If (_ES_PRODUTO.CCliFor.HasValue) Then
                arrayCampos(4, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CCliFor)
            Else
                arrayCampos(4, 1) = ""
            End If
            arrayCampos(5, 0) = "CProd="
            If (_ES_PRODUTO.CProd.HasValue) Then
                arrayCampos(5, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CProd)
            Else
                arrayCampos(5, 1) = ""
            End If
            arrayCampos(6, 0) = "NProd="
            If _ES_PRODUTO.NProd.Trim <> "" Then
                arrayCampos(6, 1) = "?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.NProd.Trim, 50))
            Else
                arrayCampos(6, 1) = ""
            End If
            arrayCampos(7, 0) = "Ref="
            ' Like Tipo, Ref is tested only for Nothing, so an all-space Ref is written as an
            ' empty string; it is trimmed but not shortened.
            If _ES_PRODUTO.Ref IsNot Nothing Then
                arrayCampos(7, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Ref.Trim)
            Else
                arrayCampos(7, 1) = ""
            End If
            arrayCampos(8, 0) = "Un="
            If _ES_PRODUTO.Un.Trim <> "" Then
                arrayCampos(8, 1) = "?"
                ' The Left lengths on string fields cap what is sent to each column: 2 here, 3 for
                ' CST, 4 for CCFOP, 15 for Status and 50 for Doc, NProd, Origem1 and Origem. Obs
                ' is sent whole after trimming.
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.Un.Trim, 2))
            Else
                arrayCampos(8, 1) = ""
            End If
            arrayCampos(9, 0) = "QEmb="
            If (_ES_PRODUTO.QEmb.HasValue) Then
                arrayCampos(9, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.QEmb)
            Else
                arrayCampos(9, 1) = ""
            End If
            arrayCampos(10, 0) = "Quant="
            If (_ES_PRODUTO.Quant.HasValue) Then
                arrayCampos(10, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Quant)
            Else
                arrayCampos(10, 1) = ""
            End If
            arrayCampos(11, 0) = "EFisico="
            If (_ES_PRODUTO.EFisico.HasValue) Then
                arrayCampos(11, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.EFisico)
            Else
                arrayCampos(11, 1) = ""
            End If
            arrayCampos(12, 0) = "EFiscal="
            If (_ES_PRODUTO.EFiscal.HasValue) Then
                arrayCampos(12, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.EFiscal)
            Else
                arrayCampos(12, 1) = ""
            End If
            arrayCampos(13, 0) = "SFisico="
            If (_ES_PRODUTO.SFisico.HasValue) Then
                arrayCampos(13, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.SFisico)
            Else
                arrayCampos(13, 1) = ""
            End If
            arrayCampos(14, 1) = ""
            arrayCampos(15, 0) = "EFisicoP="
            If (_ES_PRODUTO.EFisicoP.HasValue) Then
                arrayCampos(15, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.EFisicoP)
            Else
                arrayCampos(15, 1) = ""
            End If
            arrayCampos(16, 0) = "EFiscalP="
            If (_ES_PRODUTO.EFiscalP.HasValue) Then
                arrayCampos(16, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.EFiscalP)
            Else
                arrayCampos(16, 1) = ""
            End If
            arrayCampos(17, 0) = "SFisicoP="
            If (_ES_PRODUTO.SFisicoP.HasValue) Then
                arrayCampos(17, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.SFisicoP)
            Else
                arrayCampos(17, 1) = ""
            End If
            arrayCampos(18, 0) = "SFiscalP="
            If (_ES_PRODUTO.SFiscalP.HasValue) Then
                arrayCampos(18, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.SFiscalP)
            Else
                arrayCampos(18, 1) = ""
            End If
            arrayCampos(19, 0) = "CUn="
            If (_ES_PRODUTO.CUn.HasValue) Then
                arrayCampos(19, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CUn)
            Else
                arrayCampos(19, 1) = ""
            End If
            arrayCampos(20, 0) = "VUn1="
            If (_ES_PRODUTO.VUn1.HasValue) Then
                arrayCampos(20, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VUn1)
            Else
                arrayCampos(20, 1) = ""
            End If
            arrayCampos(21, 0) = "VUn2="
            If (_ES_PRODUTO.VUn2.HasValue) Then
                arrayCampos(21, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VUn2)
            Else
                arrayCampos(21, 1) = ""
            End If
            arrayCampos(22, 0) = "VTot="
            If (_ES_PRODUTO.VTot.HasValue) Then
                arrayCampos(22, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VTot)
            Else
                arrayCampos(22, 1) = ""
            End If
            arrayCampos(23, 0) = "ADesc="
            If (_ES_PRODUTO.ADesc.HasValue) Then
                arrayCampos(23, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.ADesc)
            Else
                arrayCampos(23, 1) = ""
            End If
            arrayCampos(24, 0) = "CST="
            If _ES_PRODUTO.CST.Trim <> "" Then
                arrayCampos(24, 1) = "?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.CST.Trim, 3))
            Else
                arrayCampos(24, 1) = ""
            End If
            arrayCampos(25, 0) = "CCFOP="
            If _ES_PRODUTO.CCFOP.Trim <> "" Then
                arrayCampos(25, 1) = "?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.CCFOP.Trim, 4))
            Else
                arrayCampos(25, 1) = ""
            End If
            arrayCampos(26, 0) = "AIPI="
            If (_ES_PRODUTO.AIPI.HasValue) Then
                arrayCampos(26, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.AIPI)
            Else
                arrayCampos(26, 1) = ""
            End If
            arrayCampos(27, 0) = "AICMS="
            If (_ES_PRODUTO.AICMS.HasValue) Then
                arrayCampos(27, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.AICMS)
            Else
                arrayCampos(27, 1) = ""
            End If
            arrayCampos(28, 0) = "VICMS="
            If (_ES_PRODUTO.VICMS.HasValue) Then
                arrayCampos(28, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VICMS)
            Else
                arrayCampos(28, 1) = ""
            End If
            arrayCampos(29, 0) = "CLote="
            If (_ES_PRODUTO.CLote.HasValue) Then
                arrayCampos(29, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CLote)
            Else
                arrayCampos(29, 1) = ""
            End If
            arrayCampos(30, 0) = "CGra="
            If (_ES_PRODUTO.CGra.HasValue) Then
                arrayCampos(30, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CGra)
            Else
                arrayCampos(30, 1) = ""
            End If
            arrayCampos(31, 0) = "CFunc="
            If (_ES_PRODUTO.CFunc.HasValue) Then
                arrayCampos(31, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CFunc)
            Else
                arrayCampos(31, 1) = ""
            End If
            arrayCampos(32, 0) = "chkEdit="
            If (_ES_PRODUTO.chkEdit.HasValue) Then
                arrayCampos(32, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.chkEdit)
            Else
                arrayCampos(32, 1) = ""
            End If
            arrayCampos(33, 0) = "Larg="
            If (_ES_PRODUTO.Larg.HasValue) Then
                arrayCampos(33, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Larg)
            Else
                arrayCampos(33, 1) = ""
            End If
            ' The brackets quote the Comp column name in the SQL text; otherwise this block
            ' follows the same pattern.
            arrayCampos(34, 0) = "[Comp]="
            If (_ES_PRODUTO.Comp.HasValue) Then
                arrayCampos(34, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Comp)
            Else
                arrayCampos(34, 1) = ""
            End If
            arrayCampos(35, 0) = "Retirado="
            If (_ES_PRODUTO.Retirado.HasValue) Then
                arrayCampos(35, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Retirado)
            Else
                arrayCampos(35, 1) = ""
            End If
            arrayCampos(36, 0) = "Saldo="
            If (_ES_PRODUTO.Saldo.HasValue) Then
                arrayCampos(36, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Saldo)
            Else
                arrayCampos(36, 1) = ""
            End If
            arrayCampos(37, 0) = "Obs="
            If _ES_PRODUTO.Obs.Trim <> "" Then
                arrayCampos(37, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Obs.Trim)
            Else
                arrayCampos(37, 1) = ""
            End If
            arrayCampos(38, 0) = "CSerie="
            If (_ES_PRODUTO.CSerie.HasValue) Then
                arrayCampos(38, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CSerie)
            Else
                arrayCampos(38, 1) = ""
            End If
            ' Espe is added with no condition, so its column is written on every call with
            ' whatever value the property holds.
            arrayCampos(39, 0) = "Espe="
            arrayCampos(39, 1) = "?"
            Command.Parameters.AddWithValue("?", _ES_PRODUTO.Espe)
            arrayCampos(40, 0) = "Origem1="
            If _ES_PRODUTO.Origem1.Trim <> "" Then
                arrayCampos(40, 1) = "?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.Origem1.Trim, 50))
            Else
                arrayCampos(40, 1) = ""
            End If
            arrayCampos(41, 0) = "Status="
            If _ES_PRODUTO.Status.Trim <> "" Then
                arrayCampos(41, 1) = "?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.Status.Trim, 15))
            Else
                arrayCampos(41, 1) = ""
            End If
            arrayCampos(42, 0) = "Origem="
            If _ES_PRODUTO.Origem.Trim <> "" Then
                arrayCampos(42, 1) = "?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.Origem.Trim, 50))
            Else
                arrayCampos(42, 1) = ""
            End If
            arrayCampos(43, 0) = "VunAv="
            If (_ES_PRODUTO.VunAv.HasValue) Then
                arrayCampos(43, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VunAv)
            Else
                arrayCampos(43, 1) = ""
            End If
            arrayCampos(44, 0) = "VunAp="
            If (_ES_PRODUTO.VunAp.HasValue) Then
                arrayCampos(44, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VunAp)
            Else
                arrayCampos(44, 1) = ""
            End If
            ' Desab is also added with no condition; together with Espe, this means the SET list
            ' always has at least two entries and is never empty.
            arrayCampos(45, 0) = "Desab="
            arrayCampos(45, 1) = "?"
            Command.Parameters.AddWithValue("?", _ES_PRODUTO.Desab)
            arrayCampos(46, 0) = "BCICMS="
            If (_ES_PRODUTO.BCICMS.HasValue) Then
                arrayCampos(46, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.BCICMS)
            Else
                arrayCampos(46, 1) = ""
            End If
            arrayCampos(47, 0) = "PBCICMS="
            If (_ES_PRODUTO.PBCICMS.HasValue) Then
                arrayCampos(47, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.PBCICMS)
            Else
                arrayCampos(47, 1) = ""
            End If
            arrayCampos(48, 0) = "VIPI="
            If (_ES_PRODUTO.VIPI.HasValue) Then
                arrayCampos(48, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VIPI)
            Else
                arrayCampos(48, 1) = ""
            End If
            arrayCampos(49, 0) = "BCIPI="
            If (_ES_PRODUTO.BCIPI.HasValue) Then
                arrayCampos(49, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.BCIPI)
            Else
                arrayCampos(49, 1) = ""
            End If
            arrayCampos(50, 0) = "BCICMSST="
            If (_ES_PRODUTO.BCICMSST.HasValue) Then
                arrayCampos(50, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.BCICMSST)
            Else
                arrayCampos(50, 1) = ""
            End If
            arrayCampos(51, 0) = "AICMSST="
            If (_ES_PRODUTO.AICMSST.HasValue) Then
                arrayCampos(51, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.AICMSST)
            Else
                arrayCampos(51, 1) = ""
            End If
            arrayCampos(52, 0) = "VICMSST="
            If (_ES_PRODUTO.VICMSST.HasValue) Then
                arrayCampos(52, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VICMSST)
            Else
                arrayCampos(52, 1) = ""
            End If
            arrayCampos(53, 0) = "VOUTRO="
            If (_ES_PRODUTO.VOUTRO.HasValue) Then
                arrayCampos(53, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VOUTRO)
            Else
                arrayCampos(53, 1) = ""
            End If
            arrayCampos(54, 0) = "VFRETE="
            If (_ES_PRODUTO.VFRETE.HasValue) Then
                arrayCampos(54, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VFRETE)
            Else
                arrayCampos(54, 1) = ""
            End If
            arrayCampos(55, 0) = "VSEGURO="
            If (_ES_PRODUTO.VSEGURO.HasValue) Then
                arrayCampos(55, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VSEGURO)
            Else
                arrayCampos(55, 1) = ""
            End If
            arrayCampos(56, 0) = "MI="
            If (_ES_PRODUTO.MI.HasValue) Then
                arrayCampos(56, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.MI)
            Else
                arrayCampos(56, 1) = ""
            End If
            arrayCampos(57, 0) = "QTRIB="
            If (_ES_PRODUTO.QTRIB.HasValue) Then
                arrayCampos(57, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.QTRIB)
            Else
                arrayCampos(57, 1) = ""
            End If
            arrayCampos(58, 0) = "VUNTRIB="
            If (_ES_PRODUTO.VUNTRIB.HasValue) Then
                arrayCampos(58, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VUNTRIB)
            Else
                arrayCampos(58, 1) = ""
            End If
            arrayCampos(59, 0) = "CSTPIS="
            If _ES_PRODUTO.CSTPIS.Trim <> "" Then
                arrayCampos(59, 1) = "?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.CSTPIS.Trim, 2))
            Else
                arrayCampos(59, 1) = ""
            End If
            arrayCampos(60, 0) = "CSTCOFINS="
            If _ES_PRODUTO.CSTCOFINS.Trim <> "" Then
                arrayCampos(60, 1) = "?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.CSTCOFINS.Trim, 2))
            Else
                arrayCampos(60, 1) = ""
            End If
            arrayCampos(61, 0) = "PRBCICMS="
            If (_ES_PRODUTO.PRBCICMS.HasValue) Then
                arrayCampos(61, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.PRBCICMS)
            Else
                arrayCampos(61, 1) = ""
            End If
            arrayCampos(62, 0) = "VFRETE2="
            If (_ES_PRODUTO.VFRETE2.HasValue) Then
                arrayCampos(62, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VFRETE2)
            Else
                arrayCampos(62, 1) = ""
            End If
            arrayCampos(63, 0) = "VICMSST2="
            If (_ES_PRODUTO.VICMSST2.HasValue) Then
                arrayCampos(63, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VICMSST2)
            Else
                arrayCampos(63, 1) = ""
            End If
            ' Scans rows 0 to 64 and appends "Column=?," for each row whose column 1 is "?". Rows
            ' holding "" or never assigned, such as row 64, compare equal to "" and are skipped.
            ' The pairs therefore follow the row index, just as the parameters did.
            For i = 0 To 64
                If (arrayCampos(i, 1) <> "") Then
                    Campos = Campos & arrayCampos(i, 0) & arrayCampos(i, 1) & ","
                End If
            Next
            ' Example: if Doc and CCOI are the only conditional fields with values, Campos is
            ' "Doc=?,CCOI=?,Espe=?,Desab=?," (28 characters), comprimen is 27, and Left drops the
            ' final comma.
            Dim comprimen As Integer = Campos.ToString().Length - 1
            If Right(Campos, 1) = "," Then
                Campos = Left(Campos, comprimen)

            End If
            ' With that example, the text becomes "UPDATE ES_PRODUTO Set
            ' Doc=?,CCOI=?,Espe=?,Desab=? Where DOC=?", bound in turn to Doc, CCOI, Espe, Desab
            ' and then the key.
            Sql = "UPDATE ES_PRODUTO Set " & Campos & " Where DOC=?"
            ' Added after all SET parameters because the WHERE ? is the last mark in the text. It
            ' uses the trimmed Doc, so a Doc of " A1 " matches rows whose DOC is "A1".
            Command.Parameters.AddWithValue("?", _ES_PRODUTO.Doc.ToString().Trim())

            With Command
                .CommandText = Sql
                ' OleDb requires a command on a connection with a pending local transaction to be
                ' given that transaction before it executes.
                .Transaction = _transacao
                ' The affected-row count is not checked, so a Doc that matches no row still
                ' commits and returns True.
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' The commit comes before Return, and the Finally block then runs before the value
            ' reaches the caller, disposing an already finished transaction.
            _transacao.Commit()
            controle = True
            Return controle
        Catch ex As Exception
            ' Undoes the update made within this transaction. The caller then receives a new
            ' Exception that carries only the original message, not the original exception type.
            _transacao.Rollback()
            Throw New Exception(ex.Message)

        Finally
            ' Runs after both the commit path and the rethrow; clearing the field leaves no
            ' disposed transaction referenced by the instance.
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' The instance's command is cancelled, disposed and set to Nothing here, so it is
            ' released when the update ends, whether it succeeded or failed.
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' Forces a garbage collection before Desconectar, which is called last on both the
            ' success and the failure path.
            GC.Collect()
            Desconectar()
        End Try
    End Function

End Class
