' Wraps VerificarSeoNumeroOrigemEstaUsadoDao with two operations: checking whether a number is
' already used in a given table, and fetching a new random number for a table. Each method creates
' its own DAO in the shared field and clears it in Finally, so neither depends on the other having
' run first. Failures in either are rethrown as ObterFinanceirodoDiaExceptions.
Imports Financeiro.DAL

Public Class VerificarSeoNumeroOrigemEstaUsadoBo

    Dim _NumeroUsado As VerificarSeoNumeroOrigemEstaUsadoDao

    ''' <summary>
    ''' Holds the last number ObterNumeroRandonico obtained; a failed call throws before this is
    ''' returned, so the field keeps its earlier value.
    ''' </summary>
    Dim sNUMERONOVO As String = ""
    Public Function VerificarSeoNumeroOrigemEstaUsado(ByVal strNumero As String, ByVal strTabela As String) As Boolean
        Dim jaTem As Boolean = False
        Try
            _NumeroUsado = New VerificarSeoNumeroOrigemEstaUsadoDao

            ' Both strings go to the DAO unchanged; the method adds no checks on empty or null
            ' input.
            jaTem = _NumeroUsado.VerificarSeoNumeroOrigemEstaUsado(strNumero, strTabela)

        Catch ex As Exception
            Throw New ObterFinanceirodoDiaExceptions(ex.Message)
        Finally
            _NumeroUsado = Nothing
            GC.Collect()
        End Try
        Return jaTem
    End Function
    Public Function ObterNumeroRandonico(ByVal strTabela As String) As String


        Try
            _NumeroUsado = New VerificarSeoNumeroOrigemEstaUsadoDao

            ' The table name goes unchanged to the DAO, which produces the number.
            sNUMERONOVO = _NumeroUsado.ObterNumeroRandonico(strTabela)

        Catch ex As Exception
            Throw New ObterFinanceirodoDiaExceptions(ex.Message)
        Finally
            _NumeroUsado = Nothing
            GC.Collect()
        End Try
        Return sNUMERONOVO
    End Function
End Class
