' Reads rows of the Modelos_DRE table into a DataTable. It can restrict them to one ID_Padrao and
' orders them by ID_Padrao, ID_Matriz and ID. The method builds the WHERE clause in the same way
' as the other lookups and fills the table through a data adapter. It disposes the command and
' calls Desconectar in Finally.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar

Public Class ObterModelo_PadraoDReDao
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter

    Public Function ObterModelo_PadraoDRe(Optional ByVal ID_Padrao As Integer = 0) As DataTable

        ' Guarda valores nessa matriz.
        Dim Lista As New List(Of String)

        Try

            Dim Str As String = ""


            With Command   '  Montagem da consulta

                ' Conexão.
                Conectar()
                Command.Connection = connection

                ' Tipo de comando.
                .CommandType = CommandType.Text

                Dim Matriz(0 To 1, 0 To 1)
                Dim Quant As Integer = 0
                Dim ConD As Object = ""


                ' Montando consulta.
                Matriz(0, 0) = "ID_Padrao="
                ' An ID_Padrao of zero or less returns the rows of every pattern; 4 gives "WHERE
                ' ID_Padrao=@ID_Padrao".
                If ID_Padrao > 0 Then
                    Matriz(0, 1) = "@ID_Padrao"
                    .Parameters.Add("@ID_Padrao", OleDbType.Integer).Value = ID_Padrao
                Else
                    Matriz(0, 1) = ""
                End If


                For C = 0 To 1
                    If Matriz(C, 1) <> "" Then
                        Quant = Quant + 1
                        ConD = ConD & Matriz(C, 0) & Matriz(C, 1) & " AND "
                    End If
                Next

                If ConD.ToString <> "" Then
                    ' Removes the trailing " AND " that the loop adds after the single possible
                    ' condition.
                    ConD = "WHERE " + Solar.Extencao.ExtencaoSolar.Left(ConD, Len(ConD) - 5)
                End If

                ' The three-column sort keeps the rows of each pattern and matrix grouped together
                ' and in ID order.
                Str = "Select * From Modelos_DRE " & ConD & " order by ID_Padrao,ID_Matriz,ID ASC"
                .CommandText = Str

            End With
            ' The result is kept in the Dt field as well as being returned.
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            ' tratamento do erro levantado'
            Throw New Exception(ex.Message)
        Finally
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
