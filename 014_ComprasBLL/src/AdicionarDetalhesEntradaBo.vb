Imports Key.Entidades

Public Class AdicionarDetalhesEntradaBo
    Private _Adicionar As DAL.AdicionarDetalhesEntradaDao

    ''' <summary>
    ''' Set before calling. It stays set after the call, for the caller that reads it afterwards.
    ''' </summary>
    Public _Entrada As Entrada

    Public Function AdicionarDetalhesEntrada() As Boolean
        Dim bln As Boolean = False
        Try
            _Adicionar = New DAL.AdicionarDetalhesEntradaDao
            _Adicionar._Entrada = _Entrada
            bln = _Adicionar.AdicionarDetalhesEntrada()
            If Not bln Then Throw New Exception
            Return bln
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            _Adicionar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
