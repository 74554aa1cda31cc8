' Searches the COI table of internal operations and returns the matching rows as a DataTable
' ordered by CCOI. ObterOperacoesInternas builds optional conditions from its arguments and two
' enums. It then always adds desab=false, so only enabled rows are returned, and can replace the
' selected column list with strQuery. The adapter and command are disposed and Desconectar is
' called in Finally.
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterOperacoesInternasDao
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter

    Public Enum Apenas
        NFe
        Todos
        NaoFiscal
    End Enum

    ''' <summary>
    ''' Picks the ID filter: Sim keeps rows with ID = 1, Nao keeps rows with ID = 0, and TantoFaz
    ''' adds no condition.
    ''' </summary>
    Public Enum MostrarNFSe
        Sim
        Nao
        TantoFaz
    End Enum


    Public Function ObterOperacoesInternas(Optional ByVal ccoi As String = "",
                                           Optional ByVal ncoi As String = "",
                                           Optional ByVal _class As String = "",
                                           Optional ByVal tipo As String = "",
                                           Optional ByVal NFe_ As Apenas = Apenas.Todos,
                                           Optional ByVal strQuery As String = "",
                                           Optional ByVal _NFSe As MostrarNFSe = MostrarNFSe.TantoFaz) As DataTable

        Dim NFSe_ As Boolean = False

        Try

            Dim Str As String = ""

            With Command   '  Montagem da consulta

                ' Conexão.
                Conectar()
                Command.Connection = connection

                ' Tipo de comando.
                .CommandType = CommandType.Text

                Dim Matriz(0 To 6, 0 To 1)
                Dim Quant As Integer = 0
                Dim ConD As Object = ""

                ' Montando consulta.
                Matriz(0, 0) = "ncoi Like"
                If ncoi.Trim <> "" Then
                    Matriz(0, 1) = "@ncoi"
                    ' Blank text filters are skipped; the others are wrapped in % for a contains
                    ' match, using the text exactly as passed.
                    .Parameters.Add("@ncoi", OleDbType.Char).Value = "%" & ncoi & "%"
                Else
                    Matriz(0, 1) = ""
                End If

                Matriz(1, 0) = "class Like"
                If _class.Trim <> "" Then
                    Matriz(1, 1) = "@class"
                    .Parameters.Add("@class", OleDbType.Char).Value = "%" & _class & "%"
                Else
                    Matriz(1, 1) = ""
                End If

                Matriz(2, 0) = "ccoi ="
                ' Val reads the leading number of ccoi, so "12" filters on CCOI 12, while "" or
                ' "abc" gives 0 and adds no filter.
                If Val(ccoi) > 0 Then
                    Matriz(2, 1) = "@ccoi"
                    .Parameters.Add("@ccoi", OleDbType.Integer).Value = ccoi
                Else
                    Matriz(2, 1) = ""
                End If

                Matriz(3, 0) = "tipo Like"
                If tipo.Trim <> "" Then
                    Matriz(3, 1) = "@tipo"
                    .Parameters.Add("@tipo", OleDbType.Char).Value = "%" & tipo & "%"
                Else
                    Matriz(3, 1) = ""
                End If


                ' These literal values are written directly into the SQL and add no parameter, so
                ' the positional order of the parameters above is unchanged.
                If NFe_ = Apenas.NFe Then
                    Matriz(4, 0) = "NFE ="
                    Matriz(4, 1) = "1"
                ElseIf NFe_ = Apenas.NaoFiscal Then
                    Matriz(4, 0) = "NFE ="
                    Matriz(4, 1) = "0"
                Else
                    Matriz(4, 1) = ""
                End If

                If _NFSe = MostrarNFSe.Nao Then
                    Matriz(5, 0) = "ID ="
                    Matriz(5, 1) = "0"
                ElseIf _NFSe = MostrarNFSe.Sim Then
                    Matriz(5, 0) = "ID ="
                    Matriz(5, 1) = "1"
                Else
                    Matriz(5, 1) = ""
                End If

                ' With ncoi "venda" and NFe_ = NFe this gives "WHERE ncoi Like@ncoi AND NFE =1".
                For C = 0 To 6
                    If Matriz(C, 1) <> "" Then
                        Quant = Quant + 1
                        ConD = ConD & Matriz(C, 0) & Matriz(C, 1) & " AND "
                    End If
                Next

                If ConD.ToString <> "" Then
                    ConD = "WHERE " & Left(ConD, Len(ConD) - 5)
                End If

                ' The desab condition is appended with " where " when there is no other filter and
                ' with " and " otherwise; with no arguments the query is "Select * from COI  where
                ' desab=false order By COI.CCOI".
                If strQuery.Trim = "" Then
                    Str = "Select * from COI " & ConD & IIf(ConD.Trim = "", " where ", " and ") & " desab=false order By COI.CCOI"
                Else
                    ' When strQuery is not blank, its text becomes the column list of the SELECT
                    ' in place of *.
                    Str = "Select " + strQuery + " from COI " & ConD & IIf(ConD.Trim = "", " where ", " and ") & " desab=false order By COI.CCOI"
                End If

                .CommandText = Str

            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            ' tratamento do erro levantado'
            Throw New Exception(ex.Message)
        Finally
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            ' liberando a memória do Garbage Collector
            GC.Collect()

            Desconectar()
        End Try


    End Function

End Class
