' Inserts one row into the ENTRADA table from the values on a Entrada object, inside a
' ReadCommitted transaction on the shared Conexao connection. The single method walks the entity's
' properties in a fixed order, filling a two-column array with each column name and either a "?"
' marker or an empty string. Each time it writes a marker it adds one positional OleDb parameter.
' It then joins the marked names and markers into the column and VALUES lists and runs the INSERT.
' _Entrada must be set before the call; the command is disposed in Finally, so each instance
' serves one call.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL

''' <summary>
''' Holds the entity to save, the transaction and the command for one insert into ENTRADA;
''' AdicionarDetalhesEntrada is its only operation.
''' </summary>
Public Class AdicionarDetalhesEntradaDao

#Region "Objetos"

    ''' <summary>
    ''' Started in AdicionarDetalhesEntrada, then committed or rolled back, and always disposed and
    ''' reset to Nothing in Finally.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    ''' <summary>
    ''' Must be assigned by the caller before AdicionarDetalhesEntrada runs, since every column
    ''' value is read from it.
    ''' </summary>
    Public _Entrada As Entrada
    ''' <summary>
    ''' Created with the instance and disposed and set to Nothing in Finally, so a later call on the
    ''' same instance finds no command to configure.
    ''' </summary>
    Dim Command As New OleDbCommand

#End Region

#Region "Metodos"

    ''' <summary>
    ''' Returns True once the row is committed; on any failure it rolls back and throws, so it never
    ''' returns False.
    ''' </summary>
    Public Function AdicionarDetalhesEntrada() As Boolean
        Try

            Conexao.Conectar()
            ' ReadCommitted isolation; the command is enlisted in this transaction before it
            ' executes, because OleDb will not run a command without it while the connection has a
            ' pending transaction.
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text

                Dim _insert As String = ""
                ' Sixty rows of two slots: slot 0 holds the column name and slot 1 holds "?" when
                ' the column is sent or "" when it is left out.
                Dim _prm As Object(,) = New Object(59, 1) {}
                ' T1 gathers the column list and T2 the matching marker list; both start as empty
                ' strings and grow by concatenation.
                Dim i As Integer = 0, T1 As Object = "", T2 As Object = ""
                ' Row 0 gets no name and an empty marker, so the join loops skip it.
                _prm(0, 1) = ""
                _prm(1, 0) = "DEmis"
                ' A DEmis value that IsDate cannot read as a date is left out, and the column
                ' keeps whatever the database supplies by default.
                If IsDate(_Entrada.DEmis) Then
                    _prm(1, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.DEmis)
                Else
                    _prm(1, 1) = ""
                End If
                _prm(2, 0) = "CCliFor"
                ' Numeric codes are sent only when greater than zero; zero or a negative value
                ' leaves the column out of the INSERT.
                If _Entrada.CCliFor > 0 Then
                    _prm(2, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.CCliFor)
                Else
                    _prm(2, 1) = ""
                End If
                _prm(3, 0) = "DMov"
                ' Nullable values are sent only when they have a value, so Nothing leaves the
                ' column out instead of writing an explicit null.
                If _Entrada.DMov IsNot Nothing Then
                    _prm(3, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.DMov)
                Else
                    _prm(3, 1) = ""
                End If
                _prm(4, 0) = "CCOI"
                If _Entrada.CCOI > 0 Then
                    _prm(4, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.CCOI)
                Else
                    _prm(4, 1) = ""
                End If
                _prm(5, 0) = "CCusto"
                If _Entrada.CCusto > 0 Then
                    _prm(5, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.CCusto)
                Else
                    _prm(5, 1) = ""
                End If
                _prm(6, 0) = "CTrans"
                If _Entrada.CTrans > 0 Then
                    _prm(6, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.CTrans)
                Else
                    _prm(6, 1) = ""
                End If
                _prm(7, 0) = "CFOP"
                ' Text properties are checked with Trim, so each must be a string rather than
                ' Nothing; an all-blank value leaves the column out. CFOP is cut to 4 characters
                ' without being trimmed first.
                If _Entrada.CFOP.Trim <> "" Then
                    _prm(7, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.CFOP, 4))
                Else
                    _prm(7, 1) = ""
                End If
                _prm(8, 0) = "Serie"
                If _Entrada.Serie.Trim <> "" Then
                    _prm(8, 1) = "?"
                    ' Val reads the leading number from the text: "12A" becomes 12, and text with
                    ' no leading digits becomes 0, which is still sent because the test only
                    ' checks for blank text.
                    Command.Parameters.AddWithValue("?", Val(_Entrada.Serie))
                Else
                    _prm(8, 1) = ""
                End If
                _prm(9, 0) = "NResp"
                If _Entrada.NResp.Trim <> "" Then
                    _prm(9, 1) = "?"
                    ' Trimmed text is cut with Left to the column width, 30 characters here; the
                    ' other text columns follow the same pattern with their own widths.
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.NResp.Trim, 30))
                Else
                    _prm(9, 1) = ""
                End If
                _prm(10, 0) = "Doc"
                If _Entrada.Doc.Trim <> "" Then
                    _prm(10, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.Doc.Trim, 15))
                Else
                    _prm(10, 1) = ""
                End If
                _prm(11, 0) = "VDoc"
                If _Entrada.VDoc IsNot Nothing Then
                    _prm(11, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.VDoc)
                Else
                    _prm(11, 1) = ""
                End If
                _prm(12, 0) = "VProd"
                If _Entrada.VProd IsNot Nothing Then
                    _prm(12, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.VProd)
                Else
                    _prm(12, 1) = ""
                End If
                _prm(13, 0) = "BICMS"
                If _Entrada.BICMS IsNot Nothing Then
                    _prm(13, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.BICMS)
                Else
                    _prm(13, 1) = ""
                End If
                _prm(14, 0) = "AICMS"
                If _Entrada.AICMS IsNot Nothing Then
                    _prm(14, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.AICMS)
                Else
                    _prm(14, 1) = ""
                End If
                _prm(15, 0) = "VICMS"
                If _Entrada.VICMS IsNot Nothing Then
                    _prm(15, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.VICMS)
                Else
                    _prm(15, 1) = ""
                End If
                _prm(16, 0) = "ADesc"
                If _Entrada.ADesc IsNot Nothing Then
                    _prm(16, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.ADesc)
                Else
                    _prm(16, 1) = ""
                End If
                _prm(17, 0) = "AIPI"
                If _Entrada.AIPI IsNot Nothing Then
                    _prm(17, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.AIPI)
                Else
                    _prm(17, 1) = ""
                End If
                _prm(18, 0) = "VIPI"
                If _Entrada.VIPI IsNot Nothing Then
                    _prm(18, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.VIPI)
                Else
                    _prm(18, 1) = ""
                End If
                _prm(19, 0) = "AFrete"
                If _Entrada.AFrete IsNot Nothing Then
                    _prm(19, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.AFrete)
                Else
                    _prm(19, 1) = ""
                End If
                _prm(20, 0) = "OBS"
                If _Entrada.OBS.Trim <> "" Then
                    _prm(20, 1) = "?"
                    ' OBS is trimmed but not shortened, unlike most other text columns.
                    Command.Parameters.AddWithValue("?", _Entrada.OBS.Trim)
                Else
                    _prm(20, 1) = ""
                End If
                _prm(21, 0) = "VFrete"
                If _Entrada.VFrete IsNot Nothing Then
                    _prm(21, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.VFrete)
                Else
                    _prm(21, 1) = ""
                End If
                ' Desab, FIM, Conferido, Quitou and contas are sent unconditionally, so the column
                ' list always has at least these five entries and is never empty.
                _prm(22, 0) = "Desab"
                _prm(22, 1) = "?"
                Command.Parameters.AddWithValue("?", _Entrada.Desab)
                _prm(23, 0) = "FIM"
                _prm(23, 1) = "?"
                Command.Parameters.AddWithValue("?", _Entrada.Fim)
                _prm(24, 0) = "VOutro"
                If _Entrada.VOutro IsNot Nothing Then
                    _prm(24, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.VOutro)
                Else
                    _prm(24, 1) = ""
                End If
                _prm(25, 0) = "AOutro"
                If _Entrada.AOutro IsNot Nothing Then
                    _prm(25, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.AOutro)
                Else
                    _prm(25, 1) = ""
                End If
                _prm(26, 0) = "BStrib"
                If _Entrada.BStrib IsNot Nothing Then
                    _prm(26, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.BStrib)
                Else
                    _prm(26, 1) = ""
                End If
                _prm(27, 0) = "VStrib"
                If _Entrada.VStrib IsNot Nothing Then
                    _prm(27, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.VStrib)
                Else
                    _prm(27, 1) = ""
                End If
                _prm(28, 0) = "VDesc"
                If _Entrada.VDesc IsNot Nothing Then
                    _prm(28, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.VDesc)
                Else
                    _prm(28, 1) = ""
                End If
                _prm(29, 0) = "FDoc"
                If _Entrada.FDoc.Trim <> "" Then
                    _prm(29, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.FDoc.Trim, 15))
                Else
                    _prm(29, 1) = ""
                End If
                _prm(30, 0) = "FDEmis"
                If _Entrada.FDEmis IsNot Nothing Then
                    _prm(30, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.FDEmis)
                Else
                    _prm(30, 1) = ""
                End If
                _prm(31, 0) = "FDVenc"
                If _Entrada.FDVenc IsNot Nothing Then
                    _prm(31, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.FDVenc)
                Else
                    _prm(31, 1) = ""
                End If
                _prm(32, 0) = "FVDoc"
                If _Entrada.FVDoc IsNot Nothing Then
                    _prm(32, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.FVDoc)
                Else
                    _prm(32, 1) = ""
                End If
                _prm(33, 0) = "FTipo"
                If _Entrada.FTipo.Trim <> "" Then
                    _prm(33, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.FTipo.Trim, 10))
                Else
                    _prm(33, 1) = ""
                End If
                _prm(34, 0) = "FForma"
                If _Entrada.FForma.Trim <> "" Then
                    _prm(34, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.FForma.Trim, 10))
                Else
                    _prm(34, 1) = ""
                End If
                _prm(35, 0) = "Placa"
                If _Entrada.Placa.Trim <> "" Then
                    _prm(35, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.Placa.Trim, 7))
                Else
                    _prm(35, 1) = ""
                End If
                ' Row 36 gets no name and an empty marker, so it is skipped like row 0.
                _prm(36, 1) = ""

                _prm(37, 0) = "Conferido"
                _prm(37, 1) = "?"
                Command.Parameters.AddWithValue("?", _Entrada.Conferido)
                _prm(38, 0) = "Quitou"
                _prm(38, 1) = "?"
                Command.Parameters.AddWithValue("?", _Entrada.Quitou)
                _prm(39, 0) = "contas"
                _prm(39, 1) = "?"
                Command.Parameters.AddWithValue("?", _Entrada.Contas)
                _prm(40, 0) = "Origem"
                If _Entrada.Origem.Trim <> "" Then
                    _prm(40, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.Origem.Trim, 15))
                Else
                    _prm(40, 1) = ""
                End If
                _prm(41, 0) = "TPgto"
                If _Entrada.TPgto.Trim <> "" Then
                    _prm(41, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.TPgto.Trim, 2))
                Else
                    _prm(41, 1) = ""
                End If
                _prm(42, 0) = "Status"
                If _Entrada.Status.Trim <> "" Then
                    _prm(42, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.Status.Trim, 15))
                Else
                    _prm(42, 1) = ""
                End If
                _prm(43, 0) = "ORIGEM1"
                If _Entrada.ORIGEM1.Trim <> "" Then
                    _prm(43, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.ORIGEM1.Trim, 30))
                Else
                    _prm(43, 1) = ""
                End If
                _prm(44, 0) = "Plano"
                If _Entrada.Plano.Trim <> "" Then
                    _prm(44, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.Plano.Trim, 100))
                Else
                    _prm(44, 1) = ""
                End If
                _prm(45, 0) = "DAR"
                If _Entrada.DAR.Trim <> "" Then
                    _prm(45, 1) = "?"
                    ' DAR is trimmed but, like OBS, sent at full length.
                    Command.Parameters.AddWithValue("?", _Entrada.DAR.Trim)
                Else
                    _prm(45, 1) = ""
                End If
                _prm(46, 0) = "BCDar"
                ' These decimal amounts are sent only when above zero; a zero amount leaves the
                ' column out.
                If _Entrada.BCDar > 0.0 Then
                    _prm(46, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.BCDar)
                Else
                    _prm(46, 1) = ""
                End If
                _prm(47, 0) = "VDar"
                If _Entrada.VDar > 0.0 Then
                    _prm(47, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.VDar)
                Else
                    _prm(47, 1) = ""
                End If
                _prm(48, 0) = "TDarOrig"
                If _Entrada.TDarOrig > 0.0 Then
                    _prm(48, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.TDarOrig)
                Else
                    _prm(48, 1) = ""
                End If
                _prm(49, 0) = "TipoNF"
                If _Entrada.TipoNF.Trim <> "" Then
                    _prm(49, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.TipoNF.Trim, 3))
                Else
                    _prm(49, 1) = ""
                End If
                _prm(50, 0) = "CHVNFE"
                If _Entrada.CHVNFE.Trim <> "" Then
                    _prm(50, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.CHVNFE.Trim, 50))
                Else
                    _prm(50, 1) = ""
                End If
                _prm(51, 0) = "CCFOPP"
                If _Entrada.CCFOPP.Trim <> "" Then
                    _prm(51, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.CCFOPP.Trim, 4))
                Else
                    _prm(51, 1) = ""
                End If
                _prm(52, 0) = "CSTTP"
                If _Entrada.CSTTP.Trim <> "" Then
                    _prm(52, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.CSTTP.Trim, 3))
                Else
                    _prm(52, 1) = ""
                End If
                _prm(53, 0) = "COD_DA"
                If _Entrada.COD_DA.Trim <> "" Then
                    _prm(53, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.COD_DA.Trim, 10))
                Else
                    _prm(53, 1) = ""
                End If
                _prm(54, 0) = "UF_DA"
                If _Entrada.UF_DA.Trim <> "" Then
                    _prm(54, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.UF_DA.Trim, 2))
                Else
                    _prm(54, 1) = ""
                End If
                _prm(55, 0) = "NUM_DA"
                If _Entrada.NUM_DA.Trim <> "" Then
                    _prm(55, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.NUM_DA.Trim, 200))
                Else
                    _prm(55, 1) = ""
                End If
                _prm(56, 0) = "COD_AUT"
                If _Entrada.COD_AUT.Trim <> "" Then
                    _prm(56, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Entrada.COD_AUT.Trim, 20))
                Else
                    _prm(56, 1) = ""
                End If
                _prm(57, 0) = "DT_VCTO"
                If _Entrada.DT_VCTO IsNot Nothing Then
                    _prm(57, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.DT_VCTO)
                Else
                    _prm(57, 1) = ""
                End If
                _prm(58, 0) = "DT_PGTO"
                If _Entrada.DT_PGTO IsNot Nothing Then
                    _prm(58, 1) = "?"
                    Command.Parameters.AddWithValue("?", _Entrada.DT_PGTO)
                Else
                    _prm(58, 1) = ""
                End If



                ' Indices are visited in ascending order, the same order in which the parameters
                ' were added, so the Nth name in T1 lines up with the Nth positional "?" and the
                ' Nth parameter; a new column must add its parameter in that same index order.
                For i = 0 To 59
                    ' Row 59 is never filled, and rows 0 and 36 hold "", so only rows whose marker
                    ' is "?" are joined.
                    If _prm(i, 1) <> "" Then
                        T1 = T1 & _prm(i, 0) & ","
                    End If

                Next i
                Dim x As Integer
                ' x is one less than the length, so Left keeps everything but the trailing comma:
                ' "DEmis,Desab," has length 12, x is 11, and T1 becomes "DEmis,Desab".
                x = T1.ToString.Length - 1
                If ExtencaoSolar.Right(T1, 1) = "," Then
                    T1 = ExtencaoSolar.Left(T1, x)
                End If
                ' Second pass over the same rows with the same test, so T2 holds exactly one "?"
                ' per name in T1.
                For i = 0 To 59
                    If _prm(i, 1) <> "" Then
                        T2 = T2 & _prm(i, 1) & ","
                    End If
                Next i
                ' Same comma trim as for T1: "?,?," has length 4, x is 3, and T2 becomes "?,?".
                x = T2.ToString.Length - 1
                If ExtencaoSolar.Right(T2, 1) = "," Then
                    T2 = ExtencaoSolar.Left(T2, x)
                End If
                ' With only the five always-sent columns the text becomes INSERT INTO ENTRADA
                ' (Desab,FIM,Conferido,Quitou,contas) VALUES (?,?,?,?,?), bound to five parameters
                ' in that order.
                _insert = "INSERT  INTO  ENTRADA  (" & T1 & ")" & " VALUES (" & T2 & ")"

                .CommandText = _insert
                ' Enlists the command in the transaction started above, so the insert is part of
                ' the commit or rollback that follows.
                .Transaction = _transacao
                .ExecuteNonQuery()
                ' Clears the parameter list once the insert has run.
                .Parameters.Clear()
            End With

            ' The row becomes visible to other connections only after this commit.
            _transacao.Commit()
            _retvalor = True


            Return True
        Catch ex As Exception
            ' Undoes the insert and any partial work when parameter building, execution or commit
            ' fails.
            _transacao.Rollback()

            ' Callers get a plain Exception carrying only the original message, not the original
            ' exception type.
            Throw New Exception(ex.Message)
        Finally
            ' Runs on success and on failure; disposing and clearing the field leaves no
            ' transaction attached to the instance.
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' Cancels and disposes the command and sets the field to Nothing, which is why the
            ' instance cannot be reused for another insert.
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' Forces a garbage collection before the shared connection is closed.
            GC.Collect()
            ' Closes the shared Conexao connection on every path.
            Conexao.Desconectar()

        End Try

    End Function


#End Region

End Class
