' Registers a new request. The last control value from ObterUltimoSolicitDao is incremented and
' formatted into a "CO" code, which is passed with the caller's data to AdicionarSolicitDao. The
' new value stays in _UltimoControle for the caller to read.
Imports Vendas.DAL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Public Class AdicionarSolicitBo
    Private _novaSolicit As AdicionarSolicitDao

    Private _ultimoSolicit As ObterUltimoSolicitDao


    Public _UltimoControle As String

    Public Function AdicionarSolicit(ByVal Cusuario As Integer, ByVal NUsuario As String, ByVal Senha As String, ByVal TipoRecado As String, ByVal Recado As String, ByVal Obs As String, ByVal Doc As String, ByVal status As Boolean, ByVal NMaq As String) As Boolean
        Try
            _ultimoSolicit = New ObterUltimoSolicitDao
            _UltimoControle = _ultimoSolicit.ObterUltimoSolicit()
            ' String plus Integer is numeric here: a last value of "41" yields "42", which is sent
            ' as "CO" & ZeroFill("42", 6). A non-numeric value fails the conversion and ends as
            ' AdicionarSolicitExceptions.
            Dim nUltimo As String = _UltimoControle + 1
            _UltimoControle = nUltimo

            _novaSolicit = New AdicionarSolicitDao
            Dim Retorno As Boolean = _novaSolicit.AdicionarSolicit("CO" & ZeroFill(nUltimo.ToString(), 6), Cusuario, NUsuario, Senha, TipoRecado, Recado, Obs, Doc, status, NMaq)

            If Not Retorno Then
                Throw New AdicionarSolicitExceptions
            Else
                Return Retorno
            End If

        Catch ex As Exception
            Throw New AdicionarSolicitExceptions(ex.Message)
        Finally
            _novaSolicit = Nothing
            GC.Collect()

        End Try
    End Function
End Class
