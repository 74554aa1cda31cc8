' Loads city data through ObterRelacaoCidadesDao and either fills a text box's autocomplete list
' or returns a table. ObterRelacaoCidades and ObterRelacaoEstados both read the first table of the
' returned DataSet, taking the NCid or NUF column respectively. Each replaces the box's
' AutoCompleteCustomSource with a newly built collection. ObterCidade returns the rows for one
' municipality code. Errors are raised as ObterRelacaoCidadesExceptions, and _dset keeps the last
' DataSet loaded.
Imports Cadastro.DAL
Imports System.Data.SqlClient
Imports Key.Entidades

Public Class ObterRelacaoCidadesBo

    Private _dset As DataSet = Nothing
    Private _DadosCidades As ObterRelacaoCidadesDao

    Public Sub ObterRelacaoCidades(ByVal txt As Solar.Core.SolarTextBox_, Optional ByVal Estado As String = "")

        _dset = Nothing
        Try
            _DadosCidades = New ObterRelacaoCidadesDao
            _dset = _DadosCidades.ObterRelacaoCidades(Estado)

            'Preenchendo o auto complete...
            Dim autoComplete As New AutoCompleteStringCollection
            Dim k As Integer

            ' Adds one entry per row, in row order; an empty table leaves the text box with an
            ' empty autocomplete list.
            For k = 0 To _dset.Tables(0).Rows.Count() - 1
                autoComplete.Add(_dset.Tables(0).Rows(k).Item("NCid").ToString())
            Next

            Dim auto2 As AutoCompleteStringCollection = New AutoCompleteStringCollection

            txt.AutoCompleteCustomSource = autoComplete


            If _dset Is Nothing Then
                Throw New ObterRelacaoCidadesExceptions
            End If

        Catch ex As Exception
            Throw New ObterRelacaoCidadesExceptions(ex.Message)
        Finally
            _DadosCidades = Nothing
            GC.Collect()
        End Try

    End Sub

    Public Function ObterCidade(ByVal CodigoMunicipio As String) As DataTable
        Dim dt As New DataTable

        Try
            _DadosCidades = New ObterRelacaoCidadesDao
            dt = _DadosCidades.ObterCidade(CodigoMunicipio)

            If dt Is Nothing Then
                Throw New ObterRelacaoCidadesExceptions
            End If

            Return dt
        Catch ex As Exception
            Throw New ObterRelacaoCidadesExceptions(ex.Message)
        Finally
            _DadosCidades = Nothing
            GC.Collect()
        End Try

    End Function

    Public Sub ObterRelacaoEstados(ByVal txt As Solar.Core.SolarTextBox_)

        _dset = Nothing
        Try
            _DadosCidades = New ObterRelacaoCidadesDao
            ' Calls the city query with an empty state and reads NUF from each row it returns. The
            ' entries are added one per row, with no grouping here.
            _dset = _DadosCidades.ObterRelacaoCidades("")

            'Preenchendo o auto complete...
            Dim autoComplete As New AutoCompleteStringCollection
            Dim k As Integer

            For k = 0 To _dset.Tables(0).Rows.Count() - 1
                autoComplete.Add(_dset.Tables(0).Rows(k).Item("NUF").ToString())
            Next

            Dim auto2 As AutoCompleteStringCollection = New AutoCompleteStringCollection

            txt.AutoCompleteCustomSource = autoComplete


            If _dset Is Nothing Then
                Throw New ObterRelacaoCidadesExceptions
            End If

        Catch ex As Exception
            Throw New ObterRelacaoCidadesExceptions(ex.Message)
        Finally
            _DadosCidades = Nothing
            GC.Collect()
        End Try

    End Sub
End Class
