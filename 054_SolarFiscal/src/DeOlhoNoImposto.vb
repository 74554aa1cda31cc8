' Loads the tax table for one state from a CSV file into a DataTable. The path is _pathApp plus
' "\FISCAL\Tabelas\" plus "TabelaIBPTax" and the state code, so UF "SP" reads TabelaIBPTaxSP.csv
' in that folder. _pathApp must be set before the call.
Imports System.IO
Imports Extencoes_Solar.Solar.Extencao

Public Class DeOlhoNoImposto
    Public _pathApp As String
    ''' <summary>
    ''' Keeps the most recently loaded table on the instance.
    ''' </summary>
    Dim dtDOI As DataTable
    Private Const prefixo As String = "TabelaIBPTax"

    ''' <summary>
    ''' Obtem um datatable do De Olho no imposto para estado especifico
    ''' </summary>
    ''' <param name="UF">Ecolher o estado que fará a consulta</param>
    ''' <returns></returns>
    Public Function ObterDeOlhoNoImposto(ByVal UF As String) As DataTable
        Try
            Dim pathTabelaDOI As String = Me._pathApp & "\FISCAL\Tabelas\"
            ' The folder is created when it is missing, so a first run reports a missing file
            ' rather than a missing directory.
            If Not Directory.Exists(pathTabelaDOI) Then Directory.CreateDirectory(pathTabelaDOI)
            If Not File.Exists(pathTabelaDOI & prefixo & UF & ".csv") Then
                Throw New DeOlhoNoImpostoExceptions("O Arquivo : " & pathTabelaDOI & prefixo & UF & ".csv" & "Não foi encontrado " & vbCrLf &
                                                               "Informe o problema ao Suporte.")
            End If

            dtDOI = ExtencaoSolar.LerArquivo_CVS(pathTabelaDOI, prefixo & UF & ".csv")
            If dtDOI Is Nothing Then Throw New DeOlhoNoImpostoExceptions
            Return dtDOI
        Catch ex As DeOlhoNoImpostoExceptions
            ' The exceptions raised above pass through unchanged, with their message.
            Throw
        Catch ex As Exception
            ' Any other failure, and a Nothing result at 101, surface as a
            ' DeOlhoNoImpostoExceptions with no message and no inner exception.
            Throw New DeOlhoNoImpostoExceptions
        Finally
            GC.Collect()
        End Try
    End Function

End Class
