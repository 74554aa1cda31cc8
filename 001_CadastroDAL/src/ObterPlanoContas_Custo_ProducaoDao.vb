' Reads the CONTAS_CUSTOS_DE_PRODUCAO table into DataTables. ObterPlanoContas_Custo_Producao
' filters by account code, name and the four Nivel columns, and orders the rows by those levels.
' ObterPlanoContas_Custo_Producao_Bases runs a fixed query with no arguments. Both methods build
' on the Command and da fields and store their result in Dt. In Finally, each disposes the adapter
' and the command, sets them to Nothing and calls Desconectar.
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterPlanoContas_Custo_ProducaoDao
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter


    ''' <summary>
    ''' All filters are optional, and a blank one adds no condition. Nivel values are compared
    ''' exactly after trimming, and NConta is matched as a contained substring.
    ''' </summary>
    Public Function ObterPlanoContas_Custo_Producao(Optional ByVal CConta As String = "",
                                                    Optional ByVal Nivel1 As String = "",
                                                    Optional ByVal Nivel2 As String = "",
                                                    Optional ByVal Nivel3 As String = "",
                                                    Optional ByVal Nivel4 As String = "",
                                                    Optional ByVal NConta As String = ""
                                                   ) As DataTable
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
                If CConta.Length > 5 Then
                    ' The length test runs on the untrimmed CConta. A code longer than five
                    ' characters, such as "1.01.001", must match exactly; a code of five
                    ' characters or fewer uses the Like branch.
                    Matriz(0, 0) = "CConta="
                    If CConta.Trim <> "" Then
                        Matriz(0, 1) = "@CConta"
                        .Parameters.Add("@CConta", OleDbType.Char).Value = CConta.Trim
                    Else
                        Matriz(0, 1) = ""
                    End If
                Else
                    ' A short code is treated as a prefix; "1.01" is bound as "1.01%", so every
                    ' account beneath it is returned.
                    Matriz(0, 0) = "CConta Like "
                    If CConta.Trim <> "" Then
                        Matriz(0, 1) = "@CConta"
                        .Parameters.Add("@CConta", OleDbType.Char).Value = CConta.Trim & "%"
                    Else
                        Matriz(0, 1) = ""
                    End If
                End If

                ' An NConta of " frete " is bound as "%frete%".
                Matriz(1, 0) = "NConta Like "
                If NConta.Trim <> "" Then
                    Matriz(1, 1) = "@NConta"
                    .Parameters.Add("@NConta", OleDbType.Char).Value = "%" & NConta.Trim & "%"
                Else
                    Matriz(1, 1) = ""
                End If


                Matriz(2, 0) = "Nivel1="
                If Nivel1.Trim <> "" Then
                    Matriz(2, 1) = "@Nivel1"
                    .Parameters.Add("@Nivel1", OleDbType.Char).Value = Nivel1.Trim
                Else
                    Matriz(2, 1) = ""
                End If

                Matriz(3, 0) = "Nivel2="
                If Nivel2.Trim <> "" Then
                    Matriz(3, 1) = "@Nivel2"
                    .Parameters.Add("@Nivel2", OleDbType.Char).Value = Nivel2.Trim
                Else
                    Matriz(3, 1) = ""
                End If

                Matriz(4, 0) = "Nivel3="
                If Nivel3.Trim <> "" Then
                    Matriz(4, 1) = "@Nivel3"
                    .Parameters.Add("@Nivel3", OleDbType.Char).Value = Nivel3.Trim
                Else
                    Matriz(4, 1) = ""
                End If

                Matriz(5, 0) = "Nivel4="
                If Nivel4.Trim <> "" Then
                    Matriz(5, 1) = "@Nivel4"
                    .Parameters.Add("@Nivel4", OleDbType.Char).Value = Nivel4.Trim
                Else
                    Matriz(5, 1) = ""
                End If

                ' Filled rows keep the order in which their parameters were added, which OleDb
                ' needs because it binds by position; row 6 is never filled. CConta "1" with
                ' Nivel2 "3" gives "WHERE CConta Like @CConta AND Nivel2=@Nivel2".
                For C = 0 To 6
                    If Matriz(C, 1) <> "" Then
                        Quant = Quant + 1
                        ConD = ConD & Matriz(C, 0) & Matriz(C, 1) & " AND "
                    End If
                Next

                If ConD.ToString <> "" Then
                    ConD = "WHERE " & Left(ConD, Len(ConD) - 5)
                End If

                ' Ordering by the four levels keeps each group of accounts together and in level
                ' order.
                Str = "Select * From CONTAS_CUSTOS_DE_PRODUCAO " & " " & ConD & " order By Nivel1,Nivel2,Nivel3,Nivel4"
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
            ' The adapter is disposed before the command it uses.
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
    ''' <summary>
    ''' Returns only the accounts whose Nivel3 is not '0' and whose Nivel4 is '0', ordered as the
    ''' database returns them because the query has no ORDER BY.
    ''' </summary>
    Public Function ObterPlanoContas_Custo_Producao_Bases() As DataTable
        Try

            Dim Str As String = ""

            With Command   '  Montagem da consulta

                ' Conexão.
                Conectar()
                Command.Connection = connection

                ' Tipo de comando.
                .CommandType = CommandType.Text

                ' The conditions are fixed literals, so no parameters are added.
                Str = "Select * From CONTAS_CUSTOS_DE_PRODUCAO  " & " " & " where Nivel3 <> '0' and Nivel4 ='0'"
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
