' Builds and runs a filtered query on the Frete table and returns the matching rows newest first
' by DEmis. Each optional argument fills one row of a two-column fragment array. Whenever a
' placeholder is used, an OleDb parameter is added in the same order. A loop then joins the filled
' rows with And into a WHERE clause. FIM is translated from a caller code into the stored value
' before it is bound, and oLike switches the ORIGEM test between a contains match and an exact
' match.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Public Class ObterRelacaoFretesDao
    Private Dt As DataTable
    Private Command As OleDbCommand = New OleDbCommand
    Private da As OleDbDataAdapter = New OleDbDataAdapter

    ''' <summary>
    ''' The DEMIS argument only picks the date column. Giving it any value, True or False, filters
    ''' the range on DEmis, while leaving it Nothing filters on DCONV. Numeric filters apply only
    ''' when greater than zero.
    ''' </summary>
    Public Function ObterRelacaoFretes(Optional ByVal dInicio As Date? = Nothing,
                              Optional ByVal dTFim As Date? = Nothing,
                              Optional FIM As Integer? = Nothing,
                              Optional ByVal CONH As String = "",
                              Optional ByVal ORIGEM As String = "",
                              Optional ByVal ORIGEM2 As String = "",
                              Optional ByVal NTRANS As String = "",
                              Optional ByVal ENTRADA As String = "",
                              Optional ByVal CTRANS As Integer = 0,
                              Optional ByVal valor As Double = 0,
                              Optional ByVal DEMIS As Boolean? = Nothing,
                              Optional ByVal DCONV As Boolean? = Nothing,
                              Optional ByVal id As Integer = 0,
                              Optional oLike As Boolean = True
                             ) As DataTable
        Try
            Dim Sql As String = ""
            With Command
                Call Conectar()
                ' The connection is assigned after Conectar runs, and Desconectar in Finally pairs
                ' with it whether the query succeeds or fails.
                Command.Connection = connection
                .CommandType = CommandType.Text
                Dim Campos(10, 1) As Object
                Dim n As Integer = 0
                Dim str As Object = ""


                ' The date range needs both ends; with only one date, no date condition is
                ' written.
                If dTFim.HasValue AndAlso dInicio.HasValue Then
                    Dim FInicio As String = ""
                    ' The short-date round trip drops the time part, so the #MM/dd/yyyy# literals
                    ' below compare whole days.
                    Dim nInicio As Date = FormatDateTime(dInicio, 2)
                    Dim FFim As String = ""
                    Dim nFim As Date = FormatDateTime(dTFim, 2)
                    '00
                    If DEMIS.HasValue Then
                        Campos(0, 0) = "DEmis Between "
                    Else
                        Campos(0, 0) = "DCONV Between "
                    End If
                    If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                        Campos(0, 1) = ""
                        FInicio = "#" & nInicio.ToString("MM/dd/yyyy") & "#"
                        FFim = "#" & nFim.ToString("MM/dd/yyyy") & "#"
                        Campos(0, 1) = FInicio & " and " & FFim
                    Else
                        Campos(0, 1) = ""
                    End If

                Else
                    Campos(0, 1) = ""
                End If
                '0
                Campos(1, 0) = "FIM = "
                If FIM.HasValue Then
                    ' Caller codes are mapped before binding: 1 becomes 0, and 2 becomes 1. For
                    ' example, FIM = 2 produces the condition FIM = 1. Any other code jumps to
                    ' Sair and adds no FIM filter.
                    Select Case FIM
                        Case 1
                            FIM = 0
                        Case 2
                            FIM = 1
                        Case Else
                            GoTo sair
                    End Select
                    Campos(1, 1) = "@FIM"
                    .Parameters.Add("@FIM", OleDbType.Integer).Value = FIM
                Else
' This label is reached both when FIM is Nothing and from the GoTo for an unknown code, so either
' case leaves row 1 empty.
Sair:
                    Campos(1, 1) = ""
                End If


                '01
                Campos(2, 0) = "CONH Like "
                If CONH.Trim <> "" Then
                    Campos(2, 1) = "@CONH"
                    .Parameters.Add("@CONH", OleDbType.Char).Value = "%" & CONH.Trim & "%"
                Else
                    Campos(2, 1) = ""
                End If

                ' The operator and the bound value must agree: Like gets the trimmed text wrapped
                ' in %, and the equality test gets the bare trimmed text. For example, SP is sent
                ' as %SP% or as SP.
                If oLike Then
                    Campos(3, 0) = "ORIGEM Like "
                Else
                    Campos(3, 0) = "ORIGEM = "
                End If

                If ORIGEM.Trim <> "" Then
                    Campos(3, 1) = "@ORIGEM"
                    If oLike Then
                        .Parameters.Add("@ORIGEM", OleDbType.Char).Value = "%" & ORIGEM.Trim() & "%"
                    Else
                        .Parameters.Add("@ORIGEM", OleDbType.Char).Value = ORIGEM.Trim()
                    End If
                Else
                    Campos(3, 1) = ""
                End If
                '02
                Campos(4, 0) = "id ="
                ' A zero or negative id means no id filter; a positive id is bound as an Integer.
                If id > 0 Then
                    Campos(4, 1) = "@id"
                    .Parameters.Add("@id", OleDbType.Integer).Value = id
                Else
                    Campos(4, 1) = ""
                End If


                '02
                Campos(5, 0) = "ORIGEM2 Like "
                If ORIGEM2.Trim <> "" Then
                    Campos(5, 1) = "@ORIGEM2"
                    .Parameters.Add("@ORIGEM2", OleDbType.Char).Value = "%" & ORIGEM2.Trim & "%"
                Else
                    Campos(5, 1) = ""
                End If

                '03
                Campos(6, 0) = "NTRANS Like "
                If NTRANS.Trim <> "" Then
                    Campos(6, 1) = "@NTRANS"
                    .Parameters.Add("@NTRANS", OleDbType.Char).Value = "%" & NTRANS.Trim & "%"
                Else
                    Campos(6, 1) = ""
                End If

                '04
                Campos(7, 0) = "ENTRADA ="
                If ENTRADA.Trim <> "" Then
                    Campos(7, 1) = "@ENTRADA"
                    .Parameters.Add("@ENTRADA", OleDbType.Char).Value = "%" & ENTRADA.Trim & "%"
                Else
                    Campos(7, 1) = ""
                End If
                '05
                Campos(8, 0) = "CTrans ="
                If CTRANS > 0 Then
                    Campos(8, 1) = "@CTrans"
                    .Parameters.Add("@CTrans", OleDbType.Integer).Value = CTRANS
                Else
                    Campos(8, 1) = ""
                End If
                '06
                Campos(9, 0) = "Valor ="
                If valor > 0 Then
                    Campos(9, 1) = "@Valor"
                    .Parameters.Add("@Valor", OleDbType.Double).Value = valor
                Else
                    Campos(9, 1) = ""
                End If
                ' Parameters were added in the same row order as the loop writes the placeholders,
                ' which OleDb's positional binding depends on. Only rows with a non-empty second
                ' column are appended, each followed by " And ".
                For i As Integer = 0 To 10
                    If Campos(i, 1) <> "" Then
                        n = n + 1
                        str = str & Campos(i, 0) & Campos(i, 1) & " And "
                    End If
                Next i
                ' Len(str) - 5 strips the trailing five-character " And " before WHERE is put in
                ' front.
                If str.ToString <> "" Then
                    str = "WHERE " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(str, Len(str) - 5)
                End If
                Sql = "Select * from Frete  " & str & " order By DEmis Desc"
                .CommandText = Sql
            End With
            ' Fill runs the finished command and loads every returned row into the new DataTable.
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' Callers get a plain Exception carrying only the original message.
            Throw New Exception(ex.Message)
        Finally
            ' Finally runs after Return too, so disposal and Desconectar happen on every exit
            ' path.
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
