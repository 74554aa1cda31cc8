' Forwards a row id and its optional fields to a new AlterarTaloesDao, turning a False result or
' any error into JuntarClientesExceptions.
Imports System.Data.SqlClient

Imports Cadastro.DAL

Public Class AlterarTaloesBo
    Dim _Alterar As AlterarTaloesDao
    ''' <summary>
    ''' Omitted Integer options arrive as 0 and strings as empty, while DTUso, usada and desab stay
    ''' Nothing, so only those three let the DAO tell an omitted value from a given one.
    ''' </summary>
    Function AlterarTTaloes(id As Integer, Optional NBloco As Integer = Nothing, Optional CBanco As Integer = Nothing, Optional Folha As Integer = Nothing, Optional CDestino As Integer = Nothing, Optional ObsUso As String = "", Optional DTUso As DateTime? = Nothing, Optional usada As Boolean? = Nothing, Optional DocOrigem As String = "", Optional desab As Boolean? = Nothing, Optional CopiadaFolha As String = "") As Boolean
        Dim bln As Boolean = False
        Try
            _Alterar = New AlterarTaloesDao()
            bln = _Alterar.AlterarTTaloes(id, NBloco, CBanco, Folha, CDestino, ObsUso, DTUso, usada, DocOrigem, desab, CopiadaFolha)

            If bln = False Then Throw New JuntarClientesExceptions
            Return bln
        Catch ex As Exception
            Throw New JuntarClientesExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
