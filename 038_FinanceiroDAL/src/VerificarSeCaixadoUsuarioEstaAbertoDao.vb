' Checks whether a cash register has an opening record (Origem1 'ABERTURA') in CX_CAIXA for a
' given day and reports its opening balance through public fields. The method picks one of three
' queries depending on which of the register and user codes are positive. It reads each matching
' row and returns True when it finds a row with a readable SaldoAbertura.
Imports System.Data.OleDb
Public Class VerificarSeCaixadoUsuarioEstaAbertoDao
    Dim Command As New OleDbCommand
    ''' <summary>
    ''' Set by VerificarSeCaixadoUsuarioEstaAberto from the last matching row with a readable
    ''' balance; neither field is reset at the start of a call.
    ''' </summary>
    Public valorAberturaCaixaUsuario As Double = 0.0
    Public Origem1 As String = ""
    Public Function VerificarSeCaixadoUsuarioEstaAberto(ByVal CCx As Integer, Optional ByVal dtCaixa As String = "", Optional ByVal cUsuario As Integer = 0) As Boolean
        Dim caixadoUsuarioEstaAberto As Boolean = False
        Try
            Command = New OleDbCommand
            Loguin.DAL.Conexao.Conectar()
            Command.Connection = Loguin.DAL.Conexao.connection
            Dim Sql As String = ""
            Dim DataFiltro As String = ""
            Dim Data As Date = Nothing
            ' A blank dtCaixa means today; otherwise it is parsed with CDate and its time part is
            ' dropped.
            If dtCaixa.Trim = "" Then
                Data = FormatDateTime(Date.Now, DateFormat.ShortDate)
            Else
                Data = FormatDateTime(CDate(dtCaixa), DateFormat.ShortDate)
            End If

            DataFiltro = "#" & Data.ToString("MM/dd/yyyy") & "#"
            ' A user code of zero or less filters by register alone; a positive user with a
            ' register of zero or less filters by user alone; when both are positive, both filters
            ' apply.
            If Val(cUsuario) <= 0 Then
                Sql = "SELECT * FROM CX_CAIXA where Origem1 ='ABERTURA' and CCx = " & CCx & " and DMov = " & DataFiltro
            Else
                If Val(CCx) <= 0 Then
                    Sql = "SELECT * FROM CX_CAIXA where Origem1 ='ABERTURA' and CUsuario = " & cUsuario & " and DMov = " & DataFiltro
                Else
                    If Val(CCx) > 0 AndAlso Val(cUsuario) > 0 Then
                        Sql = "SELECT * FROM CX_CAIXA where Origem1 ='ABERTURA' and CCx = " & CCx & " and CUsuario = " & cUsuario & " and DMov = " & DataFiltro
                    End If
                End If
            End If
            Command.CommandText = Sql
            Dim dr As OleDbDataReader = Command.ExecuteReader()
            Do While dr.Read
                Dim SaldoAbertura As Double?
                SaldoAbertura = Nothing
                ' A Null SaldoAbertura makes CDbl throw, which leaves the value Nothing, so that
                ' row does not count as open and Origem1 keeps its previous value.
                Try
                    SaldoAbertura = CDbl(dr("SaldoAbertura"))
                    Origem1 = dr("Origem1").ToString.Trim
                Catch ex As Exception
                End Try
                If SaldoAbertura IsNot Nothing Then
                    caixadoUsuarioEstaAberto = True
                    valorAberturaCaixaUsuario = SaldoAbertura.Value
                End If
            Loop
            dr.Close()
            Command.Dispose()
            Return caixadoUsuarioEstaAberto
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
