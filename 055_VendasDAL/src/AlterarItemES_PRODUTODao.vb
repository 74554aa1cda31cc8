' Updates one ES_PRODUTO row, matched by an ID and the item's Doc, and writes only the columns
' whose values are set on the _ES_PRODUTO entity. The caller assigns _ES_PRODUTO and then calls
' AlterarItemES_PRODUTO once. The method opens the connection held by Conexao and starts a
' transaction. It records each filled column as a "Column=" fragment plus a "?" marker in a
' two-column array, adding a positional parameter in the same step. The array is then joined into
' the SET list, and the statement runs inside the transaction. It commits or rolls back, and the
' Finally block releases the command, the transaction and the connection.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Each instance holds one entity and one command. The Finally block sets Command to Nothing, so an
''' instance can carry out one update, and each further update needs a new instance.
''' </summary>
Public Class AlterarItemES_PRODUTODao

    ''' <summary>
    ''' Created at the start of AlterarItemES_PRODUTO and set back to Nothing in its Finally block,
    ''' so it is only non-Nothing while a call is running.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Must be assigned before the update runs. Its string properties are read with Trim, so every
    ''' string property used must be non-Nothing. Its nullable properties may be unset, and unset
    ''' ones are left out of the SET list.
    ''' </summary>
    Public _ES_PRODUTO As Key.Entidades.ES_PRODUTO
    ''' <summary>
    ''' Created along with the instance and disposed at the end of the first update call.
    ''' </summary>
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Returns True when the update commits. Any failure is rethrown as a new Exception, so the
    ''' method never returns False. ID is written into the SQL text as a number, while Doc is
    ''' matched through a parameter.
    ''' </summary>
    Public Function AlterarItemES_PRODUTO(ByVal ID As Integer) As Boolean

        Dim _flag As Boolean = False
        Try
            Conexao.Conectar()
            ' The command is enlisted in this ReadCommitted transaction further down, and Commit
            ' or Rollback then decides whether the change is kept.
            _transacao = Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text

                Dim _Select As String = ""
                ' Rows 0 to 62. Column 0 holds the "Column=" fragment. Column 1 holds "?" when the
                ' value is sent and "" when it is left out. Rows that no block assigns stay
                ' Nothing, which VB's late-bound comparison treats as equal to "" in the join
                ' loop, so those rows add no column.
                Dim _values(,) As Object = New Object(62, 1) {}
                Dim i As Integer = 0
                ' Typed as Object, so the += in the join loop concatenates strings through late
                ' binding, and Left and Right accept it directly.
                Dim _text As Object = ""
                Dim _teste As Object = ""

                ' Every block below follows one pattern: set the column fragment, and only if the
                ' value is present add the "?" marker and append a parameter. OleDb binds "?"
                ' parameters by position, so parameters must be added in the same row order in
                ' which the loop later emits the markers. Inserting a block out of order would
                ' bind values to the wrong columns.
                _values(0, 0) = "Doc="
                ' A blank or whitespace-only Doc is left out of the SET list. A non-blank Doc is
                ' trimmed and cut to 50 characters by Left before it is sent.
                If _ES_PRODUTO.Doc.Trim <> "" Then
                    _values(0, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.Doc.Trim, 50))
                Else
                    _values(0, 1) = ""
                End If

                _values(1, 0) = "Tipo="
                ' The test trims Tipo, but the value sent is the first character of the untrimmed
                ' string. A Tipo of " A" therefore sends a space.
                If _ES_PRODUTO.Tipo.Trim <> "" Then
                    _values(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.Tipo, 1))
                Else
                    _values(1, 1) = ""
                End If

                _values(2, 0) = "CCOI="
                ' Nullable fields are sent only when HasValue is true. An unset value leaves that
                ' column as it is in the row, rather than writing NULL to it.
                If _ES_PRODUTO.CCOI.HasValue Then
                    _values(2, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.CCOI)
                Else
                    _values(2, 1) = ""
                End If


                _values(3, 0) = "DEmis="
                ' IsDate is used here instead of HasValue. A DEmis that VB cannot read as a date,
                ' including an unset one, is left out.
                If IsDate(_ES_PRODUTO.DEmis) Then
                    _values(3, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.DEmis)
                Else
                    _values(3, 1) = ""
                End If

                _values(4, 0) = "CCliFor="
                If _ES_PRODUTO.CCliFor.HasValue Then
                    _values(4, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.CCliFor)
                Else
                    _values(4, 1) = ""
                End If

                _values(5, 0) = "CProd="
                If _ES_PRODUTO.CProd.HasValue Then
                    _values(5, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.CProd)
                Else
                    _values(5, 1) = ""
                End If

                _values(6, 0) = "NProd="
                If _ES_PRODUTO.NProd.Trim <> "" Then
                    _values(6, 1) = "?"
                    ' NProd is trimmed and cut to 50 characters, the same as Doc.
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.NProd.Trim, 50))
                Else
                    _values(6, 1) = ""
                End If


                _values(7, 0) = "Ref="
                If _ES_PRODUTO.Ref.Trim <> "" Then
                    _values(7, 1) = "?"
                    ' Ref, like Obs further down, is trimmed but not shortened, so its full
                    ' trimmed length is sent.
                    .Parameters.AddWithValue("?", _ES_PRODUTO.Ref.Trim)
                Else
                    _values(7, 1) = ""
                End If

                _values(8, 0) = "Un="
                If _ES_PRODUTO.Un.Trim <> "" Then
                    _values(8, 1) = "?"
                    ' Un is trimmed and then cut to 2 characters, so "UNID" is sent as "UN".
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.Un.Trim, 2))
                Else
                    _values(8, 1) = ""
                End If


                _values(9, 0) = "QEmb="
                If _ES_PRODUTO.QEmb.HasValue Then
                    _values(9, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.QEmb)
                Else
                    _values(9, 1) = ""
                End If

                _values(10, 0) = "Quant="
                If _ES_PRODUTO.Quant.HasValue Then
                    _values(10, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.Quant)
                Else
                    _values(10, 1) = ""
                End If

                _values(11, 0) = "EFisico="
                If _ES_PRODUTO.EFisico.HasValue Then
                    _values(11, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.EFisico)
                Else
                    _values(11, 1) = ""
                End If

                _values(12, 0) = "EFiscal="
                If _ES_PRODUTO.EFiscal.HasValue Then
                    _values(12, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.EFiscal)
                Else
                    _values(12, 1) = ""
                End If

                _values(13, 0) = "SFisico="
                If _ES_PRODUTO.SFisico.HasValue Then
                    _values(13, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.SFisico)
                Else
                    _values(13, 1) = ""
                End If

                ' The numbering goes from 13 to 15. Row 14 is never assigned and stays Nothing, so
                ' it contributes no column.
                _values(15, 0) = "EFisicoP="
                If _ES_PRODUTO.EFisicoP.HasValue Then
                    _values(15, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.EFisicoP)
                Else
                    _values(15, 1) = ""
                End If

                _values(16, 0) = "EFiscalP="
                If _ES_PRODUTO.EFiscalP.HasValue Then
                    _values(16, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.EFiscalP)
                Else
                    _values(16, 1) = ""
                End If

                _values(17, 0) = "SFisicoP="
                If _ES_PRODUTO.SFisicoP.HasValue Then
                    _values(17, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.SFisicoP)
                Else
                    _values(17, 1) = ""
                End If

                _values(18, 0) = "SFiscalP="
                If _ES_PRODUTO.SFiscalP.HasValue Then
                    _values(18, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.SFiscalP)
                Else
                    _values(18, 1) = ""
                End If

                _values(19, 0) = "CUn="
                If _ES_PRODUTO.CUn.HasValue Then
                    _values(19, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.CUn)
                Else
                    _values(19, 1) = ""
                End If

                _values(20, 0) = "VUn1="
                If _ES_PRODUTO.VUn1.HasValue Then
                    _values(20, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VUn1)
                Else
                    _values(20, 1) = ""
                End If

                _values(21, 0) = "VUn2="
                If _ES_PRODUTO.VUn2.HasValue Then
                    _values(21, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VUn2)
                Else
                    _values(21, 1) = ""
                End If

                _values(22, 0) = "VTot="
                If _ES_PRODUTO.VTot.HasValue Then
                    _values(22, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VTot)
                Else
                    _values(22, 1) = ""
                End If

                _values(23, 0) = "ADesc="
                If _ES_PRODUTO.ADesc.HasValue Then
                    _values(23, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.ADesc)
                Else
                    _values(23, 1) = ""
                End If

                _values(24, 0) = "CST="
                If _ES_PRODUTO.CST.Trim <> "" Then
                    _values(24, 1) = "?"
                    ' CST is limited to 3 characters and CCFOP below to 4. Longer input is cut,
                    ' not rejected.
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.CST.Trim, 3))
                Else
                    _values(24, 1) = ""
                End If

                _values(25, 0) = "CCFOP="
                If _ES_PRODUTO.CCFOP.Trim <> "" Then
                    _values(25, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.CCFOP.Trim, 4))
                Else
                    _values(25, 1) = ""
                End If

                _values(26, 0) = "AIPI="
                If _ES_PRODUTO.AIPI.HasValue Then
                    _values(26, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.AIPI)
                Else
                    _values(26, 1) = ""
                End If

                _values(27, 0) = "AICMS="
                If _ES_PRODUTO.AICMS.HasValue Then
                    _values(27, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.AICMS)
                Else
                    _values(27, 1) = ""
                End If

                _values(28, 0) = "VICMS="
                If _ES_PRODUTO.VICMS.HasValue Then
                    _values(28, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VICMS)
                Else
                    _values(28, 1) = ""
                End If

                _values(29, 0) = "CLote="
                If _ES_PRODUTO.CLote.HasValue Then
                    _values(29, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.CLote)
                Else
                    _values(29, 1) = ""
                End If

                _values(30, 0) = "CGra="
                If _ES_PRODUTO.CGra.HasValue Then
                    _values(30, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.CGra)
                Else
                    _values(30, 1) = ""
                End If

                _values(31, 0) = "CFunc="
                If _ES_PRODUTO.CFunc.HasValue Then
                    _values(31, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.CFunc)
                Else
                    _values(31, 1) = ""
                End If

                _values(32, 0) = "chkEdit="
                If _ES_PRODUTO.chkEdit.HasValue Then
                    _values(32, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.chkEdit)
                Else
                    _values(32, 1) = ""
                End If


                _values(33, 0) = "Larg="
                If _ES_PRODUTO.Larg.HasValue Then
                    _values(33, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.Larg)
                Else
                    _values(33, 1) = ""
                End If

                ' Comp is written in brackets, so the database receives it as a delimited
                ' identifier.
                _values(34, 0) = "[Comp]="
                If _ES_PRODUTO.Comp.HasValue Then
                    _values(34, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.Comp)
                Else
                    _values(34, 1) = ""
                End If

                _values(35, 0) = "Retirado="
                If _ES_PRODUTO.Retirado.HasValue Then
                    _values(35, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.Retirado)
                Else
                    _values(35, 1) = ""
                End If
                _values(36, 0) = "Saldo="
                If _ES_PRODUTO.Saldo.HasValue Then
                    _values(36, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.Saldo)
                Else
                    _values(36, 1) = ""
                End If

                _values(37, 0) = "Obs="
                If _ES_PRODUTO.Obs.Trim <> "" Then
                    _values(37, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.Obs.Trim)
                Else
                    _values(37, 1) = ""
                End If


                _values(38, 0) = "CSerie="
                If _ES_PRODUTO.CSerie.HasValue Then
                    _values(38, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.CSerie)
                Else
                    _values(38, 1) = ""
                End If

                _values(39, 0) = "Espe="
                If _ES_PRODUTO.Espe.HasValue Then
                    _values(39, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.Espe)
                Else
                    _values(39, 1) = ""
                End If

                _values(40, 0) = "Origem1="
                If _ES_PRODUTO.Origem1.Trim <> "" Then
                    _values(40, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.Origem1.Trim, 50))
                Else
                    _values(40, 1) = ""
                End If

                _values(41, 0) = "Status="
                If _ES_PRODUTO.Status.Trim <> "" Then
                    _values(41, 1) = "?"
                    ' Status is cut to 15 characters, while Origem1 and Origem keep up to 50.
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.Status.Trim, 15))
                Else
                    _values(41, 1) = ""
                End If

                _values(42, 0) = "Origem="
                If _ES_PRODUTO.Origem.Trim <> "" Then
                    _values(42, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.Origem.Trim, 50))
                Else
                    _values(42, 1) = ""
                End If

                _values(43, 0) = "VunAv="
                If _ES_PRODUTO.VunAv.HasValue Then
                    _values(43, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VunAv)
                Else
                    _values(43, 1) = ""
                End If

                _values(44, 0) = "VunAp="
                If _ES_PRODUTO.VunAp.HasValue Then
                    _values(44, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VunAp)
                Else
                    _values(44, 1) = ""
                End If

                _values(45, 0) = "Desab="
                If _ES_PRODUTO.Desab.HasValue Then
                    _values(45, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.Desab)
                Else
                    _values(45, 1) = ""
                End If

                _values(46, 0) = "BCICMS="
                If _ES_PRODUTO.BCICMS.HasValue Then
                    _values(46, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.BCICMS)
                Else
                    _values(46, 1) = ""
                End If

                _values(47, 0) = "PBCICMS="
                If _ES_PRODUTO.PBCICMS.HasValue Then
                    _values(47, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.PBCICMS)
                Else
                    _values(47, 1) = ""
                End If

                _values(48, 0) = "VIPI="
                If _ES_PRODUTO.VIPI.HasValue Then
                    _values(48, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VIPI)
                Else
                    _values(48, 1) = ""
                End If

                _values(49, 0) = "BCIPI="
                If _ES_PRODUTO.BCIPI.HasValue Then
                    _values(49, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.BCIPI)
                Else
                    _values(49, 1) = ""
                End If

                _values(50, 0) = "BCICMSST="
                If _ES_PRODUTO.BCICMSST.HasValue Then
                    _values(50, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.BCICMSST)
                Else
                    _values(50, 1) = ""
                End If

                _values(51, 0) = "AICMSST="
                If _ES_PRODUTO.AICMSST.HasValue Then
                    _values(51, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.AICMSST)
                Else
                    _values(51, 1) = ""
                End If

                _values(52, 0) = "VICMSST="
                If _ES_PRODUTO.VICMSST.HasValue Then
                    _values(52, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VICMSST)
                Else
                    _values(52, 1) = ""
                End If

                _values(53, 0) = "VOUTRO="
                If _ES_PRODUTO.VOUTRO.HasValue Then
                    _values(53, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VOUTRO)
                Else
                    _values(53, 1) = ""
                End If

                _values(54, 0) = "VFRETE="
                If _ES_PRODUTO.VFRETE.HasValue Then
                    _values(54, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VFRETE)
                Else
                    _values(54, 1) = ""
                End If

                _values(55, 0) = "VSEGURO="
                If _ES_PRODUTO.VSEGURO.HasValue Then
                    _values(55, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VSEGURO)
                Else
                    _values(55, 1) = ""
                End If

                _values(56, 0) = "MI="
                If _ES_PRODUTO.MI.HasValue Then
                    _values(56, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.MI)
                Else
                    _values(56, 1) = ""
                End If

                _values(57, 0) = "QTRIB="
                If _ES_PRODUTO.QTRIB.HasValue Then
                    _values(57, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.QTRIB)
                Else
                    _values(57, 1) = ""
                End If

                _values(58, 0) = "VUNTRIB="
                If _ES_PRODUTO.VUNTRIB.HasValue Then
                    _values(58, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VUNTRIB)
                Else
                    _values(58, 1) = ""
                End If

                _values(59, 0) = "CSTPIS="
                If _ES_PRODUTO.CSTPIS.Trim <> "" Then
                    _values(59, 1) = "?"
                    ' CSTPIS, and CSTCOFINS below, are each cut to 2 characters after trimming.
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.CSTPIS.Trim, 2))
                Else
                    _values(59, 1) = ""
                End If

                _values(60, 0) = "CSTCOFINS="
                If _ES_PRODUTO.CSTCOFINS.Trim <> "" Then
                    _values(60, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.CSTCOFINS.Trim, 2))
                Else
                    _values(60, 1) = ""
                End If

                ' Row 61 is the last row assigned. Row 62 stays Nothing and is skipped by the join
                ' loop.
                _values(61, 0) = "PRBCICMS="
                If _ES_PRODUTO.PRBCICMS.HasValue Then
                    _values(61, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.PRBCICMS)
                Else
                    _values(61, 1) = ""
                End If

                ' Walks the rows in ascending index order, the same order in which the parameters
                ' were added, so each marker stays aligned with its value. Example: with only Doc
                ' and Quant set, _text becomes "Doc=?,Quant=?,".
                For i = 0 To _values.GetUpperBound(0)
                    If _values(i, 1) <> "" Then
                        _text += _values(i, 0) & _values(i, 1) & ","
                    End If
                Next

                ' Index of the last character, used by Left to keep everything before it.
                Dim _posicao As Integer = _text.ToString.Length - 1
                Dim _marcador As String = Right(_text, 1)
                ' Drops the single trailing comma, turning "Doc=?,Quant=?," into "Doc=?,Quant=?".
                ' If no column qualified, _text is empty and is left unchanged.
                If _marcador = "," Then

                    _text = Left(_text, _posicao)

                End If


                ' The WHERE clause adds one more "?" after all the SET markers, so its Doc
                ' parameter must be appended last. Continuing the example with ID 7, the text is
                ' "UPDATE ES_PRODUTO Set Doc=?,Quant=? Where ID= 7 and DOC=?" with parameters Doc,
                ' Quant, Doc.
                _Select = "UPDATE ES_PRODUTO Set " & _text & " Where ID= " & ID & " and DOC=?"
                ' The match uses Doc trimmed but not cut to 50 characters, unlike the Doc value in
                ' the SET list.
                .Parameters.AddWithValue("?", _ES_PRODUTO.Doc.ToString.Trim)
                .CommandText = _Select
                ' The connection has an open transaction, so the command must be attached to it
                ' before it executes.
                .Transaction = _transacao
                ' The number of affected rows is not checked. A call that matches no row still
                ' commits and returns True.
                .ExecuteNonQuery()
                ' Empties the collection, so no parameter carries over from this statement.
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _flag = True
            Return _flag
        Catch ex As Exception
            ' Rolling back leaves the row unchanged after a failed statement. The new Exception
            ' keeps the original message but not its type or stack trace.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Runs after either Commit or Rollback. It disposes the transaction and clears the
            ' field.
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' Command is disposed and set to Nothing here, which is why an instance cannot run a
            ' second update.
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            ' Closes the connection opened by Conexao.Conectar at the start, on success and on
            ' failure alike.
            Conexao.Desconectar()
        End Try
    End Function
End Class
