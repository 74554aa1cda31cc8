' Builds and runs a filtered query for purchase entries and returns the rows newest first by
' Entrada.ID. It joins Entrada with Clifor and COI so each row also carries fields such as
' NClifor, IE, CGC, NCOI, Tipo and Devol. Each optional argument fills one row of a fragment array
' and, when it uses a placeholder, adds an OleDb parameter in that same row order. A loop then
' joins the filled rows with And into the WHERE clause. The oQueBuscar value chooses which column
' the free-text sParametro searches. The connection is handled through Conectar and Desconectar
' from the imported Conexao module.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Public Class ObterRelacaoComprasDao
    Private Dt As DataTable
    Private Command As OleDbCommand = New OleDbCommand
    Private da As OleDbDataAdapter = New OleDbDataAdapter

    ''' <summary>
    ''' Chooses the target for sParametro: NCLifor searches Clifor.NClifor, and Doc searches
    ''' Entrada.Doc using only the digits taken from the text.
    ''' </summary>
    Enum oQueBuscar
        NCLifor
        Doc
    End Enum

    ''' <summary>
    ''' Numeric arguments filter only when greater than zero, and text arguments only when
    ''' non-blank. Two arguments can constrain the same column: sParametro with oQue set to Doc and
    ''' _doc both test Entrada.Doc, and both conditions are then required through And.
    ''' </summary>
    Public Function ObterRelacaoCompras(Optional ByVal dInicio As Date? = Nothing,
                          Optional ByVal dTFim As Date? = Nothing,
                          Optional ByVal oQue As oQueBuscar = oQueBuscar.NCLifor,
                          Optional ByVal sParametro As String = "",
                          Optional ByVal CClifor As Integer = 0,
                          Optional ByVal likes As Boolean = True,
                          Optional ByVal _serie As Integer = 0,
                          Optional ByVal _doc As String = "",
                          Optional ByVal _valor As Double = 0,
                          Optional ByVal _Chave As String = "",
                          Optional ByVal _responsavel As String = "",
                          Optional ByVal _origem As String = "",
                          Optional ByVal _id As Integer = 0,
                          Optional ByVal nomeFornecedor As String = "",
                          Optional ByVal nomeOP As String = "",
                          Optional ByVal porOndeas As String = "DEmis",
                          Optional ByVal TipoNF As String = ""
                         ) As DataTable
        Try
            Dim Sql As String = ""
            With Command
                Call Conectar()
                Command.Connection = connection
                .CommandType = CommandType.Text
                ' Parameters are bound by position, so every Parameters.Add below must stay in the
                ' same row order as the placeholders that the loop writes into the SQL.
                Dim Campos(14, 1) As Object
                Dim n As Integer = 0
                Dim str As Object = ""

                If dTFim.HasValue AndAlso dInicio.HasValue Then
                    Dim FInicio As String = ""
                    Dim nInicio As Date = FormatDateTime(dInicio, 2)
                    Dim FFim As String = ""
                    Dim nFim As Date = FormatDateTime(dTFim, 2)
                    '01
                    If porOndeas.Trim = "DEmis" Then
                        Campos(0, 0) = "DEmis Between "
                    Else
                        Campos(0, 0) = "DMov Between "
                    End If

                    If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                        Campos(0, 1) = ""
                        ' The dates go into the SQL text as #MM/dd/yyyy# literals, so the date row
                        ' takes no parameter slot.
                        FInicio = "#" & nInicio.ToString("MM/dd/yyyy") & "#"
                        FFim = "#" & nFim.ToString("MM/dd/yyyy") & "#"
                        Campos(0, 1) = FInicio & " and " & FFim
                    Else
                        Campos(0, 1) = ""
                        Campos(1, 1) = ""
                    End If
                Else
                    Campos(0, 1) = ""
                    Campos(1, 1) = ""
                End If

                '02
                If sParametro.Trim <> "" Then
                    If oQue = oQueBuscar.NCLifor Then
                        Campos(2, 0) = "Clifor.NClifor Like"
                        Campos(2, 1) = "@sParametro"
                        .Parameters.Add("@sParametro", OleDbType.Char).Value = "%" & sParametro.Trim & "%"
                    ElseIf oQue = oQueBuscar.Doc Then
                        Campos(2, 0) = "Entrada.Doc Like"
                        Campos(2, 1) = "@sParametro"
                        ' With likes, the extracted digits may appear anywhere in Entrada.Doc.
                        ' Without it, they must start the value; for example, digits 123 become
                        ' 123%, which accepts 1234 but not 0123.
                        If likes Then
                            .Parameters.Add("@sParametro", OleDbType.Char).Value = "%" & PegaNUmerodeumaString(sParametro.Trim) & "%"
                        Else
                            .Parameters.Add("@sParametro", OleDbType.Char).Value = PegaNUmerodeumaString((sParametro.Trim)) & "%"
                        End If
                    Else
                        Campos(2, 1) = ""
                    End If
                Else
                    Campos(2, 1) = ""
                End If

                '03
                Campos(3, 0) = "Entrada.CClifor ="
                ' Val turns the argument into a number, so zero or a negative code adds no
                ' supplier filter.
                If Val(CClifor) > 0 Then
                    Campos(3, 1) = "@CClifor"
                    .Parameters.Add("@CClifor", OleDbType.Integer).Value = CClifor
                Else
                    Campos(3, 1) = ""
                End If

                Campos(4, 0) = "Entrada.Serie ="
                If Val(_serie) > 0 Then
                    Campos(4, 1) = "@serie"
                    ' Entrada.Serie is compared as text, so the integer is sent in its string
                    ' form; for example, 1 is bound as "1".
                    .Parameters.Add("@serie", OleDbType.Char).Value = _serie.ToString
                Else
                    Campos(4, 1) = ""
                End If


                ' With likes, only a leading % is added, so the document must end with _doc; for
                ' example, 45 matches 12345. Without likes, the match is exact. In both branches,
                ' Val must read a positive number from _doc, so a blank or non-numeric value adds
                ' no filter.
                If likes Then
                    Campos(5, 0) = "Entrada.Doc like "
                    If Val(_doc) > 0 Then
                        Campos(5, 1) = "@doc"
                        .Parameters.Add("@doc", OleDbType.Char).Value = "%" & _doc.ToString
                    Else
                        Campos(5, 1) = ""
                    End If
                Else
                    Campos(5, 0) = "Entrada.Doc = "
                    If Val(_doc) > 0 Then
                        Campos(5, 1) = "@doc"
                        .Parameters.Add("@doc", OleDbType.Char).Value = _doc.ToString
                    Else
                        Campos(5, 1) = ""
                    End If
                End If


                Campos(6, 0) = "Entrada.Origem like "
                If Trim(_origem) <> "" Then
                    Campos(6, 1) = "@Origem"
                    ' Origem and NResp are matched anywhere in the column. Unlike sParametro, the
                    ' text is sent without trimming, so surrounding spaces become part of the
                    ' pattern.
                    .Parameters.Add("@Origem", OleDbType.Char).Value = "%" & _origem.ToString & "%"
                Else
                    Campos(6, 1) = ""
                End If

                Campos(7, 0) = "Entrada.NResp like "
                If Trim(_responsavel) <> "" Then
                    Campos(7, 1) = "@NResp"
                    .Parameters.Add("@NResp", OleDbType.Char).Value = "%" & _responsavel.ToString & "%"
                Else
                    Campos(7, 1) = ""
                End If

                Campos(8, 0) = "Entrada.CHVNFE like "
                ' Val reads only the leading digits, so a key whose text does not begin with a
                ' positive number adds no filter.
                If Val(_Chave) > 0 Then
                    Campos(8, 1) = "@CHVNFE"
                    .Parameters.Add("@CHVNFE", OleDbType.Char).Value = "%" & _Chave.ToString & "%"
                Else
                    Campos(8, 1) = ""
                End If

                Campos(9, 0) = "Entrada.VDoc ="
                If Val(_valor) > 0 Then
                    Campos(9, 1) = "@VDoc"
                    ' The value is bound as a Double and compared for equality, so it must match
                    ' the stored VDoc exactly.
                    .Parameters.Add("@VDoc", OleDbType.Double).Value = _valor
                Else
                    Campos(9, 1) = ""
                End If

                Campos(10, 0) = "Entrada.ID ="
                If Val(_id) > 0 Then
                    Campos(10, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value = _id
                Else
                    Campos(10, 1) = ""
                End If

                Campos(11, 0) = "cLIFOR.NCLIFOR like "
                If nomeFornecedor.Trim <> "" Then
                    Campos(11, 1) = "@nomeFornecedor"
                    .Parameters.Add("@nomeFornecedor", OleDbType.Char).Value = "%" & nomeFornecedor.ToString & "%"
                Else
                    Campos(11, 1) = ""
                End If
                ' A numeric nomeOP is treated as a code and compared with Coi.CCoi as an integer.
                ' Anything else, including a blank that IsNumeric rejects, goes to a Like on
                ' Coi.NCOI, which filters only when the text is non-blank.
                If Not IsNumeric(nomeOP) Then
                    Campos(12, 0) = "Coi.NCOI like "
                    If nomeOP.Trim <> "" Then
                        Campos(12, 1) = "@nomeOP"
                        .Parameters.Add("@nomeOP", OleDbType.Char).Value = "%" & nomeOP.ToString & "%"
                    Else
                        Campos(12, 1) = ""
                    End If
                Else
                    Campos(12, 0) = "Coi.CCoi = "
                    If nomeOP.Trim <> "" Then
                        Campos(12, 1) = "@nomeOP"
                        .Parameters.Add("@nomeOP", OleDbType.Integer).Value = nomeOP
                    Else
                        Campos(12, 1) = ""
                    End If
                End If


                Campos(13, 0) = "Entrada.TipoNF = "
                If TipoNF.Trim <> "" Then
                    Campos(13, 1) = "@TipoNF"
                    .Parameters.Add("@TipoNF", OleDbType.Char).Value = TipoNF.ToString
                Else
                    Campos(13, 1) = ""
                End If


                ' Only rows with a non-empty second column are appended, each ending in " And ".
                ' Len(str) - 5 then removes the last five-character " And " before WHERE is
                ' prefixed.
                For i As Integer = 0 To 14
                    If Campos(i, 1) <> "" Then
                        n = n + 1
                        str = str & Campos(i, 0) & Campos(i, 1) & " And "
                    End If
                Next i
                If str.ToString <> "" Then
                    str = "WHERE " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(str, Len(str) - 5)
                End If
                ' The parentheses around the first join are needed because Access SQL requires
                ' nested parentheses when more than two tables are chained with INNER JOIN.
                Sql = "Select Entrada.*,COI.Tipo,COI.AVISTA,COI.APRAZO, COI.NCOI as Operacao, CLifor.NClifor as Fornecedor,COI.NCOI,COI.Devol, Clifor.IE, Clifor.NClifor as NClifor ,Clifor.CGC " &
                " FROM (Entrada INNER JOIN Clifor ON Entrada.CClifor = Clifor.CClifor)    INNER JOIN COI ON Entrada.CCOi = COI.CCOI " & str & " order By Entrada.ID desc"
                .CommandText = Sql
            End With
            ' Fill runs the finished command and loads every returned row into a new DataTable,
            ' which is also kept in the Dt field.
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)

            Return Dt
        Catch ex As Exception
            ' Only the message of the original error is passed on, wrapped in a plain Exception.
            Throw New Exception(ex.Message)
        Finally
            ' Finally runs after Return as well as after a failure, so the adapter and command are
            ' disposed and Desconectar is called on every exit.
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
            Call Desconectar()
        End Try
    End Function
End Class
