' Looks up rows in a table named by the caller that match a document, a counterpart code, an
' amount, a due date and an origin, and returns every column of the matches. The WHERE text is
' built with the same aClausula pattern: each used filter adds a column test, and all except the
' due date also add a positional parameter. Which columns hold the counterpart and the origin
' depends on the table name, compared trimmed and in upper case.
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL
Public Class ChecarSejaFoiGeradoFinanceiroDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As OleDbDataAdapter = Nothing
    ''' <summary>
    ''' Tabela is concatenated into the SQL as the table name. Doc and Origem are skipped when
    ''' blank, and CCLifor and Valor are skipped unless above zero.
    ''' </summary>
    Public Function ChecarSejaFoiGeradoFinanceiro(ByVal Tabela As String, Optional ByVal Doc As String = "",
                                                  Optional ByVal CCLifor As Integer = 0,
                                                  Optional ByVal Valor As Double = 0, Optional ByVal DVenc As Date = Nothing, Optional ByVal Origem As String = "", Optional ByVal mDC As String = "") As DataTable
        Try
            Dim strSql As String = ""
            Dim ValorCondicao As String
            Dim DVencCondicao As String
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim aClausula(,) As Object = New Object(5, 1) {}
                Dim iLimite As Integer = 0
                Dim sLimite As Object = ""

                ' No % is added to Doc, so this Like compares against the whole trimmed Doc.
                aClausula(0, 0) = "Doc Like "
                If Doc.Trim <> "" Then
                    aClausula(0, 1) = "@Doc" 'Consult
                    Dim oParamCod As OleDbParameter = .Parameters.Add("@Doc", OleDbType.Char)
                    oParamCod.Value = CStr(Doc.Trim)
                Else
                    aClausula(0, 1) = ""
                End If

                If Val(CCLifor) > 0 Then
                    ' For CX_BANCO the code is matched as CDestino when mDC is "D", and as COrigem
                    ' for any other mDC, including empty. Every other table uses CClifor.
                    If Tabela.Trim.ToUpper = "CX_BANCO" Then
                        If mDC.Trim = "D" Then
                            ValorCondicao = " CDestino= " & CStr(CCLifor)
                            aClausula(1, 0) = "CDestino= "
                            aClausula(1, 1) = "@CDestino"
                            Dim oParam1 As OleDbParameter = .Parameters.Add("@CDestino", OleDbType.Integer)
                            oParam1.Value = CInt(CCLifor)
                        Else
                            ValorCondicao = " COrigem= " & CStr(CCLifor)
                            aClausula(1, 0) = "COrigem= "
                            aClausula(1, 1) = "@COrigem"
                            Dim oParam2 As OleDbParameter = .Parameters.Add("@COrigem", OleDbType.Integer)
                            oParam2.Value = CInt(CCLifor)
                        End If
                    Else
                        ValorCondicao = " CClifor= " & CStr(CCLifor)
                        aClausula(1, 0) = "CClifor= "
                        aClausula(1, 1) = "@CCLifor"
                        Dim oParam As OleDbParameter = .Parameters.Add("@CCLifor", OleDbType.Integer)
                        oParam.Value = CInt(CCLifor)
                    End If

                Else
                    aClausula(1, 1) = ""
                End If


                aClausula(2, 0) = "Valor = "
                If Valor > 0 Then
                    DVencCondicao = " Valor = " & CStr(Valor)
                    aClausula(2, 1) = "@Valor"
                    Dim oParam As OleDbParameter = .Parameters.Add("@Valor", OleDbType.Double)
                    oParam.Value = CDbl(Valor)
                Else
                    aClausula(2, 1) = ""
                End If


                ' A DVenc left at Date's default value skips the filter. Otherwise the day is
                ' inlined as a month-first # literal, which adds no parameter and leaves the
                ' parameter positions unchanged.
                If DVenc <> Nothing Then
                    aClausula(3, 0) = "DVenc = "
                    Dim sData1 As String = ""
                    Dim Data1 As Date = FormatDateTime(DVenc, DateFormat.ShortDate)
                    sData1 = "#" & Data1.ToString("MM/dd/yyyy") & "#"
                    aClausula(3, 1) = sData1
                Else
                    aClausula(3, 1) = ""
                End If
                ' Origem is tested against Origem1 for APAGAR, CX_PAGAS, CX_CHEQUE and
                ' CX_RECEBIDAS, and against Origem for CX_BANCO and CX_CAIXA.
                If Tabela.Trim.ToUpper = "APAGAR" Or
                     Tabela.Trim.ToUpper = "CX_PAGAS" Or
                   Tabela.Trim.ToUpper = "CX_CHEQUE" Or
                   Tabela.Trim.ToUpper = "APAGAR" Or
                   Tabela.Trim.ToUpper = "CX_RECEBIDAS" Then
                    aClausula(4, 0) = "Origem1 Like "
                ElseIf Tabela.Trim.ToUpper = "CX_BANCO" Or Tabela.Trim.ToUpper = "CX_CAIXA" Then
                    aClausula(4, 0) = "Origem Like "
                End If


                If Origem.Trim <> "" Then
                    aClausula(4, 1) = "@Origem" 'Consult
                    Dim oParamCod As OleDbParameter = .Parameters.Add("@Origem", OleDbType.Char)
                    oParamCod.Value = CStr(Origem.Trim)
                Else
                    aClausula(4, 1) = ""
                End If

                ' Indexes 0 to 4 follow the order in which the parameters were added (Doc,
                ' counterpart, Valor, Origem), which OLE DB needs because it binds by position.
                ' Row 5 is never set and is skipped.
                For i = 0 To 5
                    If aClausula(i, 1) <> "" Then
                        iLimite += 1
                        sLimite = sLimite & aClausula(i, 0) & aClausula(i, 1) & " And "
                    End If
                Next

                If sLimite.ToString <> "" Then
                    sLimite = "WHERE " & Left(sLimite, Len(sLimite) - 5)
                End If
                ' For example, Tabela CX_BANCO with CCLifor 7, mDC "D" and Valor 100 produces
                ' "Select *  FROM CX_BANCO WHERE CDestino= @CDestino And Valor = @Valor".
                strSql = "Select *  FROM " & Tabela & " " & sLimite
                .CommandText = (strSql)
            End With
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not da Is Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            System.GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
End Class
