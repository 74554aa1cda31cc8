' Copies the entity from _ST into a new AlterarSituacaoTributariaDao and runs its update; a False
' result or any error becomes AlterarSituacaoTributariaExceptions carrying the message. _ST must
' be set before the call, and the DAO reference is dropped afterwards.
Imports System.Data.SqlClient


Imports Key.Entidades
Imports Cadastro.DAL

Public Class AlterarSituacaoTributariaBo
    Dim _AlterarSituacaoTributaria As AlterarSituacaoTributariaDao
    Public _ST As Key.Entidades.ST
    Function AlterarSituacaoTributaria() As Boolean
        Try
            _AlterarSituacaoTributaria = New AlterarSituacaoTributariaDao()
            _AlterarSituacaoTributaria._ST = _ST
            Dim bln = _AlterarSituacaoTributaria.AlterarSituacaoTributaria()

            If bln = False Then Throw New AlterarSituacaoTributariaExceptions()
            Return bln
        Catch ex As Exception
            Throw New AlterarSituacaoTributariaExceptions(ex.Message)
        Finally
            _AlterarSituacaoTributaria = Nothing
            GC.Collect()
        End Try
    End Function
End Class
