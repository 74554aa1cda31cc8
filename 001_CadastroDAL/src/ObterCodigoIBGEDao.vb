' Looks up an IBGE city record in CLI_IBGE by state and city name and returns it as a CLI_IBGE
' object, or Nothing when no row matches. The filters are built as text with ? placeholders, and
' their values go into the command's parameters in the same order.
Imports System.Data.OleDb
Imports Key.Entidades
Public Class ObterCodigoIBGEDao
    Dim Command = New OleDbCommand()
    Public Function ObterCodigoIBGE(Optional ByVal NUF As String = "", Optional ByVal NCid As String = "", Optional ByVal operador As String = "") As CLI_IBGE
        Try
            Loguin.DAL.Conexao.Conectar()
            Command.Connection = Loguin.DAL.Conexao.connection
            Dim strSQL As String = ""
            Dim arrCampos(1, 1)
            Dim Contador As Integer = 0
            Dim Filtro As Object = ""
            arrCampos(0, 0) = "NUF Like "
            ' NUF is bound as given, with no wildcard, so it matches like an equality unless the
            ' caller adds % itself.
            If NUF.Trim <> "" Then
                arrCampos(0, 1) = "?"
                Command.Parameters.AddWithValue("?", NUF.ToString)
            Else
                arrCampos(0, 1) = ""
            End If
            ' A non-empty operador turns the city filter into a prefix match by appending %;
            ' otherwise NCid is bound as given.
            If operador <> "" Then
                arrCampos(1, 0) = "NCID Like "
                If NCid.Trim <> "" Then
                    arrCampos(1, 1) = "?"
                    Command.Parameters.AddWithValue("?", NCid.ToString & "%")
                Else
                    arrCampos(1, 1) = ""
                End If
            Else
                arrCampos(1, 0) = "NCID Like "
                If NCid.Trim <> "" Then
                    arrCampos(1, 1) = "?"
                    Command.Parameters.AddWithValue("?", NCid.ToString)
                Else
                    arrCampos(1, 1) = ""
                End If
            End If
            Dim l As Integer
            For l = 0 To 1
                If arrCampos(l, 1) <> "" Then
                    Contador = Contador + 1
                    Filtro = Filtro & arrCampos(l, 0) & arrCampos(l, 1) & " AND "
                End If
            Next
            If Filtro.ToString <> "" Then
                ' Left drops the trailing " AND ". For example, NUF SP, NCid Cam and a set
                ' operador give WHERE NUF Like ? AND NCID Like ?, bound to SP and Cam%.
                Filtro = "WHERE " & Left(Filtro, Len(Filtro) - 5)
            End If
            strSQL = "Select * from CLI_IBGE " & Filtro & " order by NCid asc"
            Command.CommandText = strSQL
            Dim dr = Command.ExecuteReader
            Dim Lista_CLI_IBGE As CLI_IBGE = Nothing
            ' Each row overwrites the object, so with several matches the last one in NCid order
            ' is returned.
            While dr.Read
                Lista_CLI_IBGE = New CLI_IBGE
                Lista_CLI_IBGE.CCid = dr("CCid").ToString
                Lista_CLI_IBGE.CUF = dr("CUF").ToString
                Lista_CLI_IBGE.NCid = dr("NCid").ToString
                Lista_CLI_IBGE.NUF = dr("NUF").ToString
            End While
            dr.Close()
            Return Lista_CLI_IBGE
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function
End Class
