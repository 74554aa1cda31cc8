' Queries the Bco table by NBco, NCorrentista, CBco, Agencia, NConta, the Homol flag and CCor. It
' can also load the returned NBco values into a text box's autocomplete list. A slot array pairs
' each condition with its placeholder, and the non-empty slots are joined with AND into the WHERE
' clause. OleDb parameters are added in the same slot order because the provider binds them by
' position. The adapter, command and connection are released in Finally whether the fill succeeds
' or fails.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Loguin.DAL

Public Class ObterRelacaobancosDao

    Private Dt As DataTable
    Private Command As New OleDbCommand
    Dim da As OleDbDataAdapter = Nothing
    Public Function ObterRelacaobancos(Optional ByVal CBco As Integer = 0, Optional ByVal NBco As String = "", _
                                    Optional ByVal NCorrentista As String = "", Optional ByVal Agencia As String = "", _
                                     Optional ByVal NConta As String = "", Optional ByVal Homologado As Boolean? = Nothing, _
                                     Optional ByVal CCOnta As Integer = 0, Optional ByVal txt As Solar.Core.SolarTextBox_ = Nothing) As DataTable
        Try

            Dim sSQL As String = ""
            With Command

                Conectar()
                Command.Connection = connection

                .CommandType = CommandType.Text

                ' Rows 0 to 6 are used; unset placeholders, row 7 included, compare equal to an
                ' empty string and are skipped.
                Dim sParam(7, 1)
                Dim contador As Integer = 0
                Dim Strr As Object = ""
                sParam(0, 0) = "NBco Like "
                If NBco.Trim <> "" Then
                    sParam(0, 1) = "@NBco"
                    ' Text filters wrap the value in % so that it matches anywhere in the column.
                    .Parameters.Add("@NBco", OleDbType.Char).Value = "%" & NBco.Trim & "%"
                Else
                    sParam(0, 1) = ""
                End If

                sParam(1, 0) = "NCorrentista Like "
                If NCorrentista.Trim <> "" Then
                    sParam(1, 1) = "@NCorrentista"
                    .Parameters.Add("@NCorrentista", OleDbType.Char).Value = "%" & NCorrentista.Trim & "%"
                Else
                    sParam(1, 1) = ""
                End If

                sParam(2, 0) = "CBco= "
                ' Codes of zero or less leave the filter off; the same rule applies to CCOnta
                ' below.
                If Val(CBco) > 0 Then
                    sParam(2, 1) = "@CBco"
                    .Parameters.Add("@CBco", OleDbType.Char).Value = CBco
                Else
                    sParam(2, 1) = ""
                End If

                sParam(3, 0) = "Agencia Like "
                If Agencia.Trim <> "" Then
                    sParam(3, 1) = "@Agencia"
                    .Parameters.Add("@Agencia", OleDbType.Char).Value = "%" & Agencia.Trim & "%"
                Else
                    sParam(4, 1) = ""
                End If

                sParam(4, 0) = "NConta Like "
                If NConta.Trim <> "" Then
                    sParam(4, 1) = "@NConta"
                    .Parameters.Add("@NConta", OleDbType.Char).Value = "%" & NConta.Trim & "%"
                Else
                    sParam(4, 1) = ""
                End If


                ' Homologado filters whenever it has a value, so passing False selects the rows
                ' whose Homol is false.
                If Not Homologado Is Nothing Then
                    sParam(5, 0) = "Homol = "
                    sParam(5, 1) = "@Homologado"
                    .Parameters.Add("@Homologado", OleDbType.Boolean).Value = Homologado
                Else
                    sParam(5, 1) = ""
                End If

                sParam(6, 0) = "CCor= "
                If Val(CCOnta) > 0 Then
                    sParam(6, 1) = "@CCor"
                    .Parameters.Add("@CCor", OleDbType.Integer).Value = CCOnta
                Else
                    sParam(6, 1) = ""
                End If

                ' Example: NBco "bra" and CCOnta 3 build "NBco Like @NBco And CCor= @CCor And ",
                ' and removing the last five characters gives "WHERE NBco Like @NBco And CCor=
                ' @CCor".
                For i = 0 To 7
                    If sParam(i, 1) <> "" Then
                        contador = contador + 1
                        Strr = Strr & sParam(i, 0) & sParam(i, 1) & " And "
                    End If
                Next

                If Strr.ToString <> "" Then
                    Strr = "WHERE " & Left(Strr, Len(Strr) - 5)
                End If

                sSQL = "Select  *  FROM  Bco  " & Strr


                .CommandText = sSQL

            End With
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            ' When a text box is passed, each returned NBco becomes part of its autocomplete
            ' source in row order, and the list replaces the one it had before.
            If Not txt Is Nothing Then
                Dim AutoComplTextbox As New AutoCompleteStringCollection
                For i As Integer = 0 To Dt.Rows.Count - 1
                    AutoComplTextbox.Add(Dt.Rows(i)("NBco").ToString)
                Next
                Dim ObrigacoesCollection As New AutoCompleteStringCollection
                txt.AutoCompleteCustomSource = AutoComplTextbox
            End If
            Return Dt
        Catch ex As Exception

            ' Only the message is carried into the new exception.
            Throw New Exception(ex.Message)

        Finally

            ' This cleanup runs on both success and failure, and the connection is closed last.
            If (Not da Is Nothing) Then
                da.Dispose()
                da = Nothing
            End If

            If (Not Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()
            Desconectar()
        End Try
    End Function
End Class
