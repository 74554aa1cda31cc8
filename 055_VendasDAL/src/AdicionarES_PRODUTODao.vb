' Inserts one ES_PRODUTO row built from the public _ES_PRODUTO entity, binding only the fields
' that hold a value. Each field fills one row of a name/marker table and, in the same step, adds
' an OleDb positional parameter. Two loops then join the marked rows into the column list and the
' VALUES list, so the parameter order follows the row order. The insert runs in a transaction on
' the connection opened by Conectar. If the failure text contains "muito pequeno", the NProd
' column is changed to Memo and the method reruns from its label, with cleanup deferred to that
' rerun.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports GENERIC.BLL
Imports Loguin.DAL

''' <summary>
''' Set the public _ES_PRODUTO field before calling AdicionarES_PRODUTO; the method reads every
''' value from it.
''' </summary>
Public Class AdicionarES_PRODUTODao

    ''' <summary>
    ''' Transaction for the current attempt. It is rolled back on any failure and disposed in
    ''' Finally only when no retry is pending.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False


    ''' <summary>
    ''' Most string members are trimmed without a Nothing check, so they must hold strings, even
    ''' empty ones, before the call.
    ''' </summary>
    Public _ES_PRODUTO As ES_PRODUTO

    ''' <summary>
    ''' Created once per instance and disposed and set to Nothing in Finally, so one instance serves
    ''' one completed insert.
    ''' </summary>
    Dim Command As OleDbCommand = New OleDbCommand
    ''' <summary>
    ''' Retry flag. It is set True after NProd is altered, which makes Finally skip cleanup and
    ''' sends control back to Inicio; the rerun clears it while binding NProd.
    ''' </summary>
    Dim deuerroaff As Boolean = False

    ''' <summary>
    ''' Returns True after commit. Every failure path either reruns or throws, so False is never
    ''' returned.
    ''' </summary>
    Public Function AdicionarES_PRODUTO() As Boolean
' Target of the GoTo in Catch. A rerun repeats Conectar, opens a new transaction and rebuilds the
' name/marker table.
Inicio:
        Dim erro As Boolean = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
            End With


            'pacela


            Dim sql As String = ""
            ' The table has 65 rows (indices 0 to 64) and 2 columns: column 0 holds the column
            ' name, column 1 holds "?" when a parameter was added or "" when the field is left
            ' out. Row 64 is never assigned; its Nothing compares equal to "" in the loops, so it
            ' is skipped.
            Dim intCampos(64, 1)

            Dim icamposquery As Integer = 0
            Dim campos = ""
            Dim valores = ""

            ' Rule for every field: the marker becomes "?" exactly when a parameter is added,
            ' because OleDb binds "?" by position and the loops emit markers in row order.
            ' Example: a Doc of " AB " binds "AB" as the first parameter.
            intCampos(0, 0) = "Doc"
            If _ES_PRODUTO.Doc.Trim <> "" Then
                intCampos(0, 1) = "?"
                ' Trimmed, then cut to 50 characters by Left.
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.Doc.Trim, 50))
            Else
                intCampos(0, 1) = ""
            End If


            intCampos(1, 0) = "Tipo"
            If _ES_PRODUTO.Tipo.Trim <> "" Then
                intCampos(1, 1) = "?"
                ' Tipo is cut to one character before trimming, so a value like " X" binds a
                ' single space.
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.Tipo, 1))
            Else
                intCampos(1, 1) = ""
            End If

            intCampos(2, 0) = "CCOI"
            ' A nullable member is included only when HasValue is True; Nothing leaves the column
            ' out of the INSERT.
            If _ES_PRODUTO.CCOI.HasValue Then
                intCampos(2, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CCOI)
            Else
                intCampos(2, 1) = ""
            End If

            intCampos(3, 0) = "DEmis"
            ' IsDate decides inclusion here instead of HasValue, so only a value that IsDate
            ' accepts is bound.
            If IsDate(_ES_PRODUTO.DEmis) Then
                intCampos(3, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.DEmis)
            Else
                intCampos(3, 1) = ""
            End If


            intCampos(4, 0) = "CCliFor"
            If _ES_PRODUTO.CCliFor.HasValue Then
                intCampos(4, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CCliFor)
            Else
                intCampos(4, 1) = ""
            End If

            intCampos(5, 0) = "CProd"
            If _ES_PRODUTO.CProd.HasValue Then
                intCampos(5, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CProd)
            Else
                intCampos(5, 1) = ""
            End If
            '----- BLOCO ALTERADO--------- 20/03/2020
            If deuerroaff = False Then
                intCampos(6, 0) = "NProd"
                If _ES_PRODUTO.NProd.Trim <> "" Then
                    intCampos(6, 1) = "?"
                    Command.Parameters.AddWithValue("?", _ES_PRODUTO.NProd.Trim)
                Else
                    intCampos(6, 1) = ""
                End If
            Else
                ' Clearing the flag here means a failure in the rerun goes through full cleanup,
                ' unless the alter path sets the flag again.
                deuerroaff = False
                intCampos(6, 0) = "NProd"
                If _ES_PRODUTO.NProd.Trim <> "" Then
                    intCampos(6, 1) = "?"
                    Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.NProd.Trim, 50))
                Else
                    intCampos(6, 1) = ""
                End If
            End If
            '----------------FIM------------------------------
            intCampos(7, 0) = "Ref"
            ' Ref is tested only for Nothing, so an empty or blank Ref is still bound, as "".
            If _ES_PRODUTO.Ref IsNot Nothing Then
                intCampos(7, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Ref.Trim)
            Else
                intCampos(7, 1) = ""
            End If


            intCampos(8, 0) = "Un"
            If _ES_PRODUTO.Un.Trim <> "" Then
                intCampos(8, 1) = "?"
                ' Trimmed, then cut to 2 characters.
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.Un.Trim, 2))
            Else
                intCampos(8, 1) = ""
            End If

            intCampos(9, 0) = "QEmb"
            If _ES_PRODUTO.QEmb.HasValue Then
                intCampos(9, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.QEmb)
            Else
                intCampos(9, 1) = ""
            End If

            intCampos(10, 0) = "Quant"
            If _ES_PRODUTO.Quant.HasValue Then
                intCampos(10, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Quant)
            Else
                intCampos(10, 1) = ""
            End If

            intCampos(11, 0) = "EFisico"
            If _ES_PRODUTO.EFisico.HasValue Then
                intCampos(11, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.EFisico)
            Else
                intCampos(11, 1) = ""
            End If

            intCampos(12, 0) = "EFiscal"
            If _ES_PRODUTO.EFiscal.HasValue Then
                intCampos(12, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.EFiscal)
            Else
                intCampos(12, 1) = ""
            End If
            'SFisicoP = SFiscalP = SFisico = SFiscal


            intCampos(13, 0) = "SFisico"
            If _ES_PRODUTO.SFisico.HasValue Then
                intCampos(13, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.SFisico)
            Else
                intCampos(13, 1) = ""
            End If

            ' Row 14 has no column name and an empty marker, so both loops skip it and no
            ' parameter is added; of this group only SFisico and the three P columns are bound.
            intCampos(14, 1) = ""

            intCampos(15, 0) = "EFisicoP"
            If _ES_PRODUTO.EFisicoP.HasValue Then
                intCampos(15, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.EFisicoP)
            Else
                intCampos(15, 1) = ""
            End If

            intCampos(16, 0) = "EFiscalP"
            If _ES_PRODUTO.EFiscalP.HasValue Then
                intCampos(16, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.EFiscalP)
            Else
                intCampos(16, 1) = ""
            End If

            intCampos(17, 0) = "SFisicoP"
            If _ES_PRODUTO.SFisicoP.HasValue Then
                intCampos(17, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.SFisicoP)
            Else
                intCampos(17, 1) = ""
            End If

            intCampos(18, 0) = "SFiscalP"
            If _ES_PRODUTO.SFiscalP.HasValue Then
                intCampos(18, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.SFiscalP)
            Else
                intCampos(18, 1) = ""
            End If
            'fim SFisicoP = SFiscalP = SFisico = SFiscal

            intCampos(19, 0) = "CUn"
            If _ES_PRODUTO.CUn.HasValue Then
                intCampos(19, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CUn)
            Else
                intCampos(19, 1) = ""
            End If

            intCampos(20, 0) = "VUn1"
            If _ES_PRODUTO.VUn1.HasValue Then
                intCampos(20, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VUn1)
            Else
                intCampos(20, 1) = ""
            End If

            intCampos(21, 0) = "VUn2"
            If _ES_PRODUTO.VUn2.HasValue Then
                intCampos(21, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VUn2)
            Else
                intCampos(21, 1) = ""
            End If

            intCampos(22, 0) = "VTot"
            If _ES_PRODUTO.VTot.HasValue Then
                intCampos(22, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VTot)
            Else
                intCampos(22, 1) = ""
            End If

            intCampos(23, 0) = "ADesc"
            If _ES_PRODUTO.ADesc.HasValue Then
                intCampos(23, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.ADesc)
            Else
                intCampos(23, 1) = ""
            End If

            intCampos(24, 0) = "CST"
            If _ES_PRODUTO.CST.Trim <> "" Then
                intCampos(24, 1) = "?"
                ' Trimmed, then cut to 3 characters.
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.CST.Trim, 3))
            Else
                intCampos(24, 1) = ""
            End If

            intCampos(25, 0) = "CCFOP"
            If _ES_PRODUTO.CCFOP.Trim <> "" Then
                ' This marker has a leading space. It is still non-empty, so the column is
                ' included and the space simply appears inside the VALUES list.
                intCampos(25, 1) = " ?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.CCFOP.Trim, 4))
            Else
                intCampos(25, 1) = ""
            End If

            intCampos(26, 0) = "AIPI"
            If _ES_PRODUTO.AIPI.HasValue Then
                intCampos(26, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.AIPI)
            Else
                intCampos(26, 1) = ""
            End If

            intCampos(27, 0) = "AICMS"
            If _ES_PRODUTO.AICMS.HasValue Then
                intCampos(27, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.AICMS)
            Else
                intCampos(27, 1) = ""
            End If

            intCampos(28, 0) = "VICMS"
            If _ES_PRODUTO.VICMS.HasValue Then
                intCampos(28, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VICMS)
            Else
                intCampos(28, 1) = ""
            End If

            'FIM
            intCampos(29, 0) = "CLote"
            If _ES_PRODUTO.CLote.HasValue Then
                intCampos(29, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CLote)
            Else
                intCampos(29, 1) = ""
            End If


            intCampos(30, 0) = "CGra"
            If _ES_PRODUTO.CGra.HasValue Then
                intCampos(30, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CGra)
            Else
                intCampos(30, 1) = ""
            End If

            intCampos(31, 0) = "CFunc"
            If _ES_PRODUTO.CFunc.HasValue Then
                intCampos(31, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CFunc)
            Else
                intCampos(31, 1) = ""
            End If

            intCampos(32, 0) = "chkEdit"
            If _ES_PRODUTO.chkEdit.HasValue Then
                intCampos(32, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.chkEdit)
            Else
                intCampos(32, 1) = ""
            End If

            intCampos(33, 0) = "Larg"
            If _ES_PRODUTO.Larg.HasValue Then
                intCampos(33, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Larg)
            Else
                intCampos(33, 1) = ""
            End If

            ' The brackets quote the identifier, and the column list uses the bracketed form as
            ' written.
            intCampos(34, 0) = "[Comp]"
            If _ES_PRODUTO.Comp.HasValue Then
                intCampos(34, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Comp)
            Else
                intCampos(34, 1) = ""
            End If

            intCampos(35, 0) = "Retirado"
            If _ES_PRODUTO.Retirado.HasValue Then
                intCampos(35, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Retirado)
            Else
                intCampos(35, 1) = ""
            End If

            intCampos(36, 0) = "Saldo"
            If _ES_PRODUTO.Saldo.HasValue Then
                intCampos(36, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Saldo)
            Else
                intCampos(36, 1) = ""
            End If

            intCampos(37, 0) = "Obs"
            If _ES_PRODUTO.Obs.Trim <> "" Then
                intCampos(37, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.Obs.Trim)
            Else
                intCampos(37, 1) = ""
            End If

            intCampos(38, 0) = "CSerie"
            If _ES_PRODUTO.CSerie.HasValue Then
                intCampos(38, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.CSerie)
            Else
                intCampos(38, 1) = ""
            End If

            intCampos(39, 0) = "Espe"
            ' Espe is always bound, with no value check, so the column and VALUES lists are never
            ' empty.
            intCampos(39, 1) = "?"
            Command.Parameters.AddWithValue("?", _ES_PRODUTO.Espe)

            intCampos(40, 0) = "Origem1"
            If _ES_PRODUTO.Origem1.Trim <> "" Then
                intCampos(40, 1) = "?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.Origem1.Trim, 50))
            Else
                intCampos(40, 1) = ""
            End If

            intCampos(41, 0) = "Status"
            If _ES_PRODUTO.Status.Trim <> "" Then
                intCampos(41, 1) = "?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.Status.Trim, 15))
            Else
                intCampos(41, 1) = ""
            End If

            intCampos(42, 0) = "Origem"
            If _ES_PRODUTO.Origem.Trim <> "" Then
                intCampos(42, 1) = "?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.Origem.Trim, 50))
            Else
                intCampos(42, 1) = ""
            End If

            intCampos(43, 0) = "VunAv"
            If _ES_PRODUTO.VunAv.HasValue Then
                intCampos(43, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VunAv)
            Else
                intCampos(43, 1) = ""
            End If

            intCampos(44, 0) = "VunAp"
            If _ES_PRODUTO.VunAp.HasValue Then
                intCampos(44, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VunAp)
            Else
                intCampos(44, 1) = ""
            End If

            intCampos(45, 0) = "Desab"
            ' Desab is likewise always bound, whatever its value.
            intCampos(45, 1) = "?"
            Command.Parameters.AddWithValue("?", _ES_PRODUTO.Desab)

            intCampos(46, 0) = "BCICMS"
            If _ES_PRODUTO.BCICMS.HasValue Then
                intCampos(46, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.BCICMS)
            Else
                intCampos(46, 1) = ""
            End If

            intCampos(47, 0) = "PBCICMS"
            If _ES_PRODUTO.PBCICMS.HasValue Then
                intCampos(47, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.PBCICMS)
            Else
                intCampos(47, 1) = ""
            End If

            intCampos(48, 0) = "VIPI"
            If _ES_PRODUTO.VIPI.HasValue Then
                intCampos(48, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VIPI)
            Else
                intCampos(48, 1) = ""
            End If

            intCampos(49, 0) = "BCIPI"
            If _ES_PRODUTO.BCIPI.HasValue Then
                intCampos(49, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.BCIPI)
            Else
                intCampos(49, 1) = ""
            End If

            intCampos(50, 0) = "BCICMSST"
            If _ES_PRODUTO.BCICMSST.HasValue Then
                intCampos(50, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.BCICMSST)
            Else
                intCampos(50, 1) = ""
            End If


            intCampos(51, 0) = "AICMSST"
            If _ES_PRODUTO.AICMSST.HasValue Then
                intCampos(51, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.AICMSST)
            Else
                intCampos(51, 1) = ""
            End If

            intCampos(52, 0) = "VICMSST"
            If _ES_PRODUTO.VICMSST.HasValue Then
                intCampos(52, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VICMSST)
            Else
                intCampos(52, 1) = ""
            End If

            intCampos(53, 0) = "VOUTRO"
            If _ES_PRODUTO.VOUTRO.HasValue Then
                intCampos(53, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VOUTRO)
            Else
                intCampos(53, 1) = ""
            End If

            intCampos(54, 0) = "VFRETE"
            If _ES_PRODUTO.VFRETE.HasValue Then
                intCampos(54, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VFRETE)
            Else
                intCampos(54, 1) = ""
            End If
            intCampos(55, 0) = "VSEGURO"
            If _ES_PRODUTO.VSEGURO.HasValue Then
                intCampos(55, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VSEGURO)
            Else
                intCampos(55, 1) = ""
            End If

            intCampos(56, 0) = "MI"
            If _ES_PRODUTO.MI.HasValue Then
                intCampos(56, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.MI)
            Else
                intCampos(56, 1) = ""
            End If

            intCampos(57, 0) = "QTRIB"
            If _ES_PRODUTO.QTRIB.HasValue Then
                intCampos(57, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.QTRIB)
            Else
                intCampos(57, 1) = ""
            End If

            intCampos(58, 0) = "VUNTRIB"
            If _ES_PRODUTO.VUNTRIB.HasValue Then
                intCampos(58, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VUNTRIB)
            Else
                intCampos(58, 1) = ""
            End If

            intCampos(59, 0) = "CSTPIS"
            If _ES_PRODUTO.CSTPIS.Trim <> "" Then
                intCampos(59, 1) = "?"
                ' Trimmed, then cut to 2 characters; CSTCOFINS below follows the same rule.
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.CSTPIS.Trim, 2))
            Else
                intCampos(59, 1) = ""
            End If

            intCampos(60, 0) = "CSTCOFINS"
            If _ES_PRODUTO.CSTCOFINS.Trim <> "" Then
                intCampos(60, 1) = "?"
                Command.Parameters.AddWithValue("?", Left(_ES_PRODUTO.CSTCOFINS.Trim, 2))
            Else
                intCampos(60, 1) = ""
            End If

            intCampos(61, 0) = "PRBCICMS"
            If _ES_PRODUTO.PRBCICMS.HasValue Then
                intCampos(61, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.PRBCICMS)
            Else
                intCampos(61, 1) = ""
            End If

            intCampos(62, 0) = "VFRETE2"
            ' VFRETE2 is compared with zero instead of HasValue, so a zero or negative freight
            ' leaves the column out.
            If _ES_PRODUTO.VFRETE2 > 0 Then
                intCampos(62, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VFRETE2)
            Else
                intCampos(62, 1) = ""
            End If

            intCampos(63, 0) = "VICMSST2"
            If _ES_PRODUTO.VICMSST2.HasValue Then
                intCampos(63, 1) = "?"
                Command.Parameters.AddWithValue("?", _ES_PRODUTO.VICMSST2)
            Else
                intCampos(63, 1) = ""
            End If

            ' Joins the names of rows whose marker is non-empty. Example: if only Doc, Espe and
            ' Desab are marked, campos is "Doc,Espe,Desab," before trimming.
            For i As Integer = 0 To 64
                If intCampos(i, 1) <> "" Then
                    campos = campos & intCampos(i, 0) & ","

                End If
            Next
            ' Length minus one is the length without the trailing comma. Left keeps that prefix,
            ' giving "Doc,Espe,Desab".
            icamposquery = campos.ToString.Length - 1
            If Right(campos, 1) = "," Then
                campos = Left(campos, icamposquery)
            End If


            ' Walks the rows in the same order with the same test, so the markers line up with the
            ' names and with the parameter order; the same example gives "?,?,?".
            For i As Integer = 0 To 64
                If intCampos(i, 1) <> "" Then
                    valores = valores & intCampos(i, 1) & ","

                End If
            Next
            icamposquery = valores.ToString.Length - 1
            If Right(valores, 1) = "," Then
                valores = Left(valores, icamposquery)
            End If
            'FIM

            sql = "INSERT  INTO  ES_PRODUTO " & " (" & campos & ")" & " VALUES (" & valores & ")"

            Command.CommandText = sql
            ' The command must be enlisted in the open transaction, because OleDb will not execute
            ' a command without it while the connection has a pending transaction.
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            ' Clears the bound values once the statement has run.
            Command.Parameters.Clear()

            _transacao.Commit()
            _retvalor = True
            erro = True
            Return erro
        Catch ex As Exception
            ' Rolls back first, before choosing between retry and rethrow, so the failed insert
            ' leaves no partial change.
            _transacao.Rollback()
            ' This test matches on the exception text, so the retry path depends on the provider
            ' reporting that phrase.
            If ex.ToString.Contains("muito pequeno") Then

                Dim AlterarTabelaBo As AlterarTabelaBo = New AlterarTabelaBo
                Try
                    AlterarTabelaBo = New AlterarTabelaBo
                    ' Changes the NPROD column to the Memo type, then flags a retry.
                    Dim sqlalter As String = "ALTER TABLE ES_PRODUTO ALTER COLUMN NPROD Memo "
                    AlterarTabelaBo.AlterarTabela(sqlalter, False, "", "")
                    deuerroaff = True
                Catch ex3 As AlterarTabelaExceptions
                    AlterarTabelaBo = Nothing
                    GC.Collect()
                End Try

            End If
            If deuerroaff = True Then
                ' Jumps back to Inicio. Leaving the Catch runs Finally, which skips cleanup
                ' because the flag is True, so the Finally of the rerun does the disposal.
                GoTo Inicio
            Else
                ' Rethrows only the message; the original exception type, inner exception and
                ' stack trace are not kept.
                Throw New System.Exception(ex.Message)
            End If


        Finally
            ' Cleanup is skipped while a retry is pending, so the rerun can reuse the connection
            ' and Command.
            If deuerroaff = False Then
                If Not _transacao Is Nothing Then
                    _transacao.Dispose()
                    _transacao = Nothing
                End If

                If Not Command Is Nothing Then
                    Command.Cancel()
                    Command.Dispose()
                    Command = Nothing
                End If
                GC.Collect()
                ' Closes the connection opened by Conectar. This runs last, after the transaction
                ' and command are released.
                Desconectar()
            End If

        End Try

    End Function


End Class
