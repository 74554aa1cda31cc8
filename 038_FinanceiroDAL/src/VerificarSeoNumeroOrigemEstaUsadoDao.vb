' Works with the origin numbers stored in the CX_PAGAS, CX_RECEBIDAS, ARECEBER, APAGAR, CX_CAIXA
' and CX_CCOFRE tables. One method tells whether a given number already appears in a table's
' origin column. The other builds a new prefixed number that is not yet present there. Both choose
' the table and column by comparing the trimmed table name with fixed names, query through the
' connection opened by Conectar and close it with Desconectar in Finally. The generator reads all
' existing origin values once, then builds time-based candidates in a loop until one is absent
' from those rows.
Imports Financeiro.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao

Public Class VerificarSeoNumeroOrigemEstaUsadoDao
    ''' <summary>
    ''' Typed Object, so calls such as Parameters.AddWithValue and ExecuteReader are bound at run
    ''' time rather than checked at compile time.
    ''' </summary>
    Dim Command As Object = New OleDbCommand
    Dim Dt As DataTable
    ''' <summary>
    ''' Overwritten by every candidate built in ObterNumeroRandonico. After a successful return it
    ''' holds the number that was returned.
    ''' </summary>
    Dim sNUMERONOVO As String = ""
    Dim da As OleDbDataAdapter = Nothing

    Public Function VerificarSeoNumeroOrigemEstaUsado(ByVal strNumero As String, ByVal strTabela As String) As Boolean
        Dim usado As Boolean = False
        Try
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection

            ' CX_PAGAS and CX_RECEBIDAS are matched on Origem2 and the other tables on Origem1. An
            ' unrecognized name, including CX_CCOFRE, leaves B_Sql empty, so ExecuteReader throws
            ' and the Catch rethrows the error.
            Dim B_Sql As String = ""
            If strTabela.Trim = "CX_PAGAS" Then
                B_Sql = "SELECT Origem2 FROM CX_PAGAS where Origem2 = ?"

            ElseIf strTabela.Trim = "CX_RECEBIDAS" Then
                B_Sql = "SELECT Origem2 FROM CX_RECEBIDAS where Origem2 = ?"

            ElseIf strTabela.Trim = "ARECEBER" Then
                B_Sql = "SELECT Origem1 FROM ARECEBER where Origem1 = ?"

            ElseIf strTabela.Trim = "APAGAR" Then
                B_Sql = "SELECT Origem1 FROM APAGAR where Origem1 = ?"

            ElseIf strTabela.Trim = "CX_CAIXA" Then
                B_Sql = "SELECT Origem1 FROM CX_CAIXA where Origem1 = ?"

            End If

            Command.CommandText = B_Sql
            ' OleDb binds the ? placeholder by position, so the parameter name is not matched
            ' against the SQL. A Nothing number is sent as an empty string.
            Command.Parameters.AddWithValue("@Numero", If(strNumero, ""))
            Dim Reader = Command.ExecuteReader()
            ' Any returned row sets usado, so one match and many matches both give True.
            While Reader.Read()
                usado = True
            End While
            Reader.Close()
            Command.Dispose()
            Return usado
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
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
    ''' Returns the table's prefix (PG, RB, AR, AP, CX or CO) followed by the code from
    ''' Gerar_Codigo_Randonico. It retries until the result is not among the origin values read at
    ''' the start of the call, so rows added after that read are not considered. An unrecognized
    ''' table name leaves B_Sql empty, which makes Fill throw, and the error is rethrown.
    ''' </summary>
    Public Function ObterNumeroRandonico(strTabela As String) As String
        Dim Encontrado As Boolean = False
        Try
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim B_Sql As String = ""
            Dim Letra As String = ""
            If strTabela.Trim = "CX_PAGAS" Then
                B_Sql = "SELECT Origem2 FROM CX_PAGAS"
                Letra = "PG"
            ElseIf strTabela.Trim = "CX_RECEBIDAS" Then
                B_Sql = "SELECT Origem2 FROM CX_RECEBIDAS"
                Letra = "RB"
            ElseIf strTabela.Trim = "ARECEBER" Then
                B_Sql = "SELECT Origem1 FROM ARECEBER"
                Letra = "AR"
            ElseIf strTabela.Trim = "APAGAR" Then
                B_Sql = "SELECT Origem1 FROM APAGAR"
                Letra = "AP"
            ElseIf strTabela.Trim = "CX_CAIXA" Then
                B_Sql = "SELECT Origem1 FROM CX_CAIXA"
                Letra = "CX"
            ElseIf strTabela.Trim = "CX_CCOFRE" Then
                B_Sql = "SELECT Origem1 FROM CX_CCOFRE"
                Letra = "CO"
            End If

            Command.CommandText = B_Sql
            ' Fill copies every row into Dt. The command and adapter can therefore be disposed
            ' before the loop, while dv keeps filtering the in-memory data.
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Command.Dispose()
            da.Dispose()
            Dim dv As DataView = New DataView(Dt)
            Dim DataFinal As String
            Dim segundos As String
            Dim Data_FinalHH As String
            If strTabela.Trim = "CX_PAGAS" Then
                ' The loop has no attempt limit. It ends only by returning a number absent from dv
                ' or by an exception.
                Do
                    ' Seed digits are taken from the current date-and-time text. Val turns
                    ' non-numeric text into 0, so an empty X adds no days.
                    Dim X = ExtencaoSolar.Right(PegaNUmerodeumaString(FormatDateTime(Date.Now, DateFormat.GeneralDate).ToString), 3)
                    DataFinal = PegaNUmerodeumaString(FormatDateTime(DateAdd("d", Val(X), Date.Now), DateFormat.LongTime))
                    ' The digits from the long-time text are multiplied by the numeric value of
                    ' embaralha_numeros(7). The trimmed product then becomes a seconds offset that
                    ' the next line adds to Date.Now.
                    DataFinal = ExtencaoSolar.Right((CDbl(DataFinal) * Val(embaralha_numeros(7))).ToString, 4)
                    Data_FinalHH = FormatDateTime(DateAdd("s", Val(DataFinal), Date.Now), DateFormat.GeneralDate)
                    Data_FinalHH = PegaNUmerodeumaString(Data_FinalHH)
                    ' Gerar_Codigo_Randonico receives the digits of that shifted date and time,
                    ' and its result becomes the suffix after the PG prefix.
                    segundos = Gerar_Codigo_Randonico(Data_FinalHH)
                    sNUMERONOVO = Letra + segundos

                    ' With no * or % wildcard, Like compares the whole value. Count is therefore 0
                    ' only when no loaded Origem2 equals the candidate exactly.
                    dv.RowFilter = "Origem2 Like '" + sNUMERONOVO + "'"
                    If dv.Count = 0 Then
                        Return sNUMERONOVO
                    Else
                        ' Waiting one second moves Date.Now forward, so the next pass derives
                        ' different digits instead of rebuilding the same candidate.
                        Threading.Thread.Sleep(1000)
                    End If
                Loop

            End If
            '-----------------------------------------------------------------
            If strTabela.Trim = "CX_RECEBIDAS" Then
                ' Same generation as the CX_PAGAS loop, with the RB prefix and checked against
                ' Origem2.
                Do
                    Dim X = ExtencaoSolar.Right(PegaNUmerodeumaString(FormatDateTime(Date.Now, DateFormat.GeneralDate).ToString), 3)
                    DataFinal = PegaNUmerodeumaString(FormatDateTime(DateAdd("d", Val(X), Date.Now), DateFormat.LongTime))
                    DataFinal = ExtencaoSolar.Right((CDbl(DataFinal) * Val(embaralha_numeros(7))).ToString, 4)
                    Data_FinalHH = FormatDateTime(DateAdd("s", Val(DataFinal), Date.Now), DateFormat.GeneralDate)
                    Data_FinalHH = PegaNUmerodeumaString(Data_FinalHH)
                    segundos = Gerar_Codigo_Randonico(Data_FinalHH)
                    sNUMERONOVO = Letra + segundos

                    dv.RowFilter = "Origem2 Like '" + sNUMERONOVO + "'"
                    If dv.Count = 0 Then
                        Return sNUMERONOVO
                    Else
                        Threading.Thread.Sleep(1000)
                    End If
                Loop
            End If
            '--------------------------------------------------------------------
            If strTabela.Trim = "ARECEBER" Then
                ' Same generation, with the AR prefix and filtered on Origem1.
                Do
                    Dim X = ExtencaoSolar.Right(PegaNUmerodeumaString(FormatDateTime(Date.Now, DateFormat.GeneralDate).ToString), 3)
                    DataFinal = PegaNUmerodeumaString(FormatDateTime(DateAdd("d", Val(X), Date.Now), DateFormat.LongTime))
                    DataFinal = ExtencaoSolar.Right((CDbl(DataFinal) * Val(embaralha_numeros(7))).ToString, 4)
                    Data_FinalHH = FormatDateTime(DateAdd("s", Val(DataFinal), Date.Now), DateFormat.GeneralDate)
                    Data_FinalHH = PegaNUmerodeumaString(Data_FinalHH)
                    segundos = Gerar_Codigo_Randonico(Data_FinalHH)
                    sNUMERONOVO = Letra + segundos

                    dv.RowFilter = "Origem1 Like '" + sNUMERONOVO + "'"
                    If dv.Count = 0 Then
                        Return sNUMERONOVO
                    Else
                        Threading.Thread.Sleep(1000)
                    End If
                Loop
            End If
            '--------------------------------------------------------------
            If strTabela.Trim = "APAGAR" Then
                ' Same generation, with the AP prefix and filtered on Origem1.
                Do
                    Dim X = ExtencaoSolar.Right(PegaNUmerodeumaString(FormatDateTime(Date.Now, DateFormat.GeneralDate).ToString), 3)
                    DataFinal = PegaNUmerodeumaString(FormatDateTime(DateAdd("d", Val(X), Date.Now), DateFormat.LongTime))
                    DataFinal = ExtencaoSolar.Right((CDbl(DataFinal) * Val(embaralha_numeros(7))).ToString, 4)
                    Data_FinalHH = FormatDateTime(DateAdd("s", Val(DataFinal), Date.Now), DateFormat.GeneralDate)
                    Data_FinalHH = PegaNUmerodeumaString(Data_FinalHH)
                    segundos = Gerar_Codigo_Randonico(Data_FinalHH)
                    sNUMERONOVO = Letra + segundos

                    dv.RowFilter = "Origem1 Like '" + sNUMERONOVO + "'"
                    If dv.Count = 0 Then
                        Return sNUMERONOVO
                    Else
                        Threading.Thread.Sleep(1000)
                    End If
                Loop
            End If
            '--------------------------------------------------------------
            If strTabela.Trim = "CX_CAIXA" Then
                ' Same generation, with the CX prefix and filtered on Origem1.
                Do
                    Dim X = ExtencaoSolar.Right(PegaNUmerodeumaString(FormatDateTime(Date.Now, DateFormat.GeneralDate).ToString), 3)
                    DataFinal = PegaNUmerodeumaString(FormatDateTime(DateAdd("d", Val(X), Date.Now), DateFormat.LongTime))
                    DataFinal = ExtencaoSolar.Right((CDbl(DataFinal) * Val(embaralha_numeros(7))).ToString, 4)
                    Data_FinalHH = FormatDateTime(DateAdd("s", Val(DataFinal), Date.Now), DateFormat.GeneralDate)
                    Data_FinalHH = PegaNUmerodeumaString(Data_FinalHH)
                    segundos = Gerar_Codigo_Randonico(Data_FinalHH)
                    sNUMERONOVO = Letra + segundos

                    dv.RowFilter = "Origem1 Like '" + sNUMERONOVO + "'"
                    If dv.Count = 0 Then
                        Return sNUMERONOVO
                    Else
                        Threading.Thread.Sleep(1000)
                    End If
                Loop
            End If
            '-------------------------------------------------------------
            If strTabela.Trim = "CX_CCOFRE" Then
                ' Same generation, with the CO prefix on CX_CCOFRE.Origem1. This table has a
                ' generator branch but no branch in VerificarSeoNumeroOrigemEstaUsado.
                Do
                    Dim X = ExtencaoSolar.Right(PegaNUmerodeumaString(FormatDateTime(Date.Now, DateFormat.GeneralDate).ToString), 3)
                    DataFinal = PegaNUmerodeumaString(FormatDateTime(DateAdd("d", Val(X), Date.Now), DateFormat.LongTime))
                    DataFinal = ExtencaoSolar.Right((CDbl(DataFinal) * Val(embaralha_numeros(7))).ToString, 4)
                    Data_FinalHH = FormatDateTime(DateAdd("s", Val(DataFinal), Date.Now), DateFormat.GeneralDate)
                    Data_FinalHH = PegaNUmerodeumaString(Data_FinalHH)
                    segundos = Gerar_Codigo_Randonico(Data_FinalHH)
                    sNUMERONOVO = Letra + segundos

                    dv.RowFilter = "Origem1 Like '" + sNUMERONOVO + "'"
                    If dv.Count = 0 Then
                        Return sNUMERONOVO
                    Else
                        Threading.Thread.Sleep(1000)
                    End If
                Loop
            End If
            '---------------------------------------------------------------
        Catch ex As Exception
            ' Any failure, such as the empty query for an unknown table, reaches the caller as a
            ' plain Exception with the original message.
            Throw New Exception(ex.Message)
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            ' Closing the connection here does not affect the returned number, because candidates
            ' are checked against Dt and not against the database.
            Desconectar()
        End Try
    End Function

End Class
