' Reads a single maximum from Bco through a data reader: either the highest seqLocal for one bank
' or the highest bank code overall.
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL
Public Class ObtemUltimoBoletoBancoSelecionadoDao
    Dim Command = New OleDbCommand
    Dim Dt As DataTable

    ''' <summary>
    ''' With IDBanco False it returns Max(seqLocal) over rows whose CBco equals the argument. With
    ''' True it returns Max(CBCo) over all of Bco. The maximum itself is returned, not the next
    ''' number.
    ''' </summary>
    Public Function ObtemUltimoBoletoBancoSelecionado(Optional ByVal CBco As Integer = 0, Optional ByVal IDBanco As Boolean = False) As Integer
        Try
            Dim ultimonumero As Integer = 0
            Command = New OleDbCommand

            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sql As String = ""
            If IDBanco = False Then
                sql = "SELECT Max(seqLocal) AS MaxUltimoBoleto FROM Bco where CBco=" & Val(CBco)
            Else
                sql = "SELECT Max(CBCo) AS MaxUltimoBoleto FROM Bco "
            End If
            Command.CommandText = sql
            Dim dr As Object
            dr = Command.ExecuteReader

            Do While dr.Read()
                Try
                    ultimonumero = CInt(dr.Item("MaxUltimoBoleto").ToString)
                    ' A maximum of 0 becomes 1. A value CInt cannot convert also becomes 1 through
                    ' the Catch, such as the empty text of a null Max when no row matches. A
                    ' maximum of 41 returns 41.
                    If ultimonumero = 0 Then
                        ultimonumero = 1
                    End If
                Catch ex As Exception
                    ultimonumero = 1
                End Try
            Loop
            dr.Close()
            Command.Dispose()

            Return ultimonumero
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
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
