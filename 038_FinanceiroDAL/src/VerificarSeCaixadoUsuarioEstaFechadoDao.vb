' Checks CX_CAIXA for cash-register movements matching a register, a user, a document and a date
' comparison, and returns a flag for whether the register counts as open. One Access query is
' built from the arguments, with the operator and date written into its text. Its rows are either
' scanned, when opcao is 0, or counted, for any other opcao. Each call recreates the command
' field, opens the connection with Conectar and closes it with Desconectar in Finally on every
' exit path.
Imports Financeiro.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao

Public Class VerificarSeCaixadoUsuarioEstaFechadoDao
    Dim Command As New OleDbCommand
    Public valorAberturaCaixaUsuario As Double = 0
    ''' <summary>
    ''' Receives the trimmed Status of the last row read on the opcao 0 path, and is left unchanged
    ''' when no row is read.
    ''' </summary>
    Public Origem1 As String = ""
    Public Function VerificarSeCaixadoUsuarioEstaFechado(ByVal CCx As Integer, Optional ByVal dtCaixa As String = "", Optional ByVal cUsuario As Integer = 0, Optional DOC As String = "", Optional operador As String = "=", Optional ByVal opcao As Byte = 0) As Boolean
        Dim Caixaberto As Boolean = True
        Try
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection


            Dim B_Sql As String = ""
            Dim dataf As String = ""
            Dim Data As Date

            operador = If(operador, "").Trim
            ' The operator is pasted into the SQL text, so only these six comparison symbols are
            ' accepted. Anything else, including an empty string after trimming, throws before any
            ' query runs.
            If Array.IndexOf(New String() {"=", "<>", "<", "<=", ">", ">="}, operador) < 0 Then
                Throw New ArgumentException("Operador de comparação inválido.", "operador")
            End If

            ' An empty dtCaixa means today. Otherwise CDate parses the text, and text that is not
            ' a date throws here.
            If dtCaixa.Trim = "" Then
                Data = FormatDateTime(Date.Now, DateFormat.ShortDate)
            Else
                Data = FormatDateTime(CDate(dtCaixa), DateFormat.ShortDate)
            End If
            ' Builds an Access date literal in #month/day/year# form, so the query does not depend
            ' on the machine's short-date setting.
            dataf = "#" + Data.ToString("MM/dd/yyyy") + "#"

            If opcao = 0 Then
                If cUsuario > 0 Then
                    B_Sql = "SELECT * FROM CX_CAIXA where (Origem1 <>'FECHAMENTO' and Origem1 <>'ABERTURA') and Desab=false and cUsuario = " & cUsuario & " and DMov " & operador & dataf & " and DOC = ?"
                    Command.Parameters.AddWithValue("@DOC", If(DOC, ""))
                Else
                    B_Sql = "SELECT * FROM CX_CAIXA where Origem1 ='FECHAMENTO' and CCx = " & CCx & " and DMov  " & operador & dataf
                End If
            Else
                If cUsuario > 0 And CCx <= 0 Then
                    B_Sql = "SELECT * FROM CX_CAIXA where TIPO ='CAIXA' and Desab=false and cUsuario = " & cUsuario & " and DMov  " & operador & dataf
                ElseIf cUsuario > 0 And CCx > 0 Then
                    B_Sql = "SELECT * FROM CX_CAIXA where TIPO ='CAIXA' and Desab=false and cUsuario = " & cUsuario & " and CCx =" & CCx & " and DMov  " & operador & dataf
                ElseIf CCx > 0 And cUsuario <= 0 Then
                    B_Sql = "SELECT * FROM CX_CAIXA where TIPO ='CAIXA' and Desab=false and CCx = " & CCx & " and DMov  " & operador & dataf
                End If
            End If


            Command.CommandText = B_Sql
            Dim Reader As OleDbDataReader
            Reader = Command.ExecuteReader()
            ' Caixaberto starts True and this branch only ever sets it to True, so with opcao 0
            ' the result is True whenever no exception occurs. The Catch inside the loop swallows
            ' read or conversion errors for each row.
            If opcao = 0 Then
                While Reader.Read()
                    Try
                        If cUsuario > 0 Then
                            If (String.IsNullOrEmpty(Reader("Status").ToString.Trim)) = False AndAlso CBool(Reader("Desab")) Then
                                Caixaberto = True
                            End If
                        End If
                        Origem1 = Reader("Status").ToString.Trim
                    Catch ex As Exception
                    End Try
                    If cUsuario = 0 Then
                        Caixaberto = True
                    End If
                End While
            Else
                Dim cont As Integer = 0
                While Reader.Read()
                    cont = cont + 1
                End While
                ' Any matching row, for example a count of 1, gives True, and zero rows give
                ' False.
                If cont > 0 Then
                    Caixaberto = True
                Else
                    Caixaberto = False
                End If

            End If

            Reader.Close()
            Command.Dispose()
            Return Caixaberto
        Catch ex As Exception
            ' Callers receive a plain Exception that carries only the original message.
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
End Class
