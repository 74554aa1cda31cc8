' Fronts ObterUltimoDocDao for document numbering. It reads the last number, lists documents,
' checks or creates control tables, seeds number ranges, and removes or re-flags numbers. Each
' method builds a new DAO and forwards its arguments. ObterUltimoDoc rejects non-positive results,
' and DefinirNumeroSequencia can override the DAO's answer; the other methods return the DAO's
' result as is. DefinirNumeroSequencia and UltimoNumeradorDisponivel also copy the DAO's ultimoDoc
' into the public ultimoDoc field, which callers read after those calls.
Imports Vendas.DAL
Public Class ObterUltimoDocBo
    Private _ObterUltimoDoc As ObterUltimoDocDao
    ''' <summary>
    ''' Holds the value from the last ObterUltimoDoc or UltimoNumeradorDisponivel call. The initial
    ''' 1 is always overwritten before anything is returned.
    ''' </summary>
    Private _ultimoDoc As Integer = 1
    ''' <summary>
    ''' Public result, set only by DefinirNumeroSequencia and UltimoNumeradorDisponivel.
    ''' ObterUltimoDoc leaves it untouched.
    ''' </summary>
    Public ultimoDoc As Integer = 0
    Function ObterUltimoDoc(ByVal tipo As String) As Integer
        Try
            _ObterUltimoDoc = New ObterUltimoDocDao
            _ultimoDoc = _ObterUltimoDoc.ObterUltimoDoc(tipo)
            ' Zero or a negative number counts as failure. For example, a DAO result of 0 throws
            ' here, is caught below and reaches the caller as ObterUltimoNFSeExceptions.
            If _ultimoDoc <= 0 Then
                Throw New ObterUltimoNFSeExceptions
            End If

            Return _ultimoDoc
        Catch ex As Exception
            Throw New ObterUltimoNFSeExceptions(ex.Message)
        Finally
            _ObterUltimoDoc = Nothing
            GC.Collect()
        End Try
    End Function
    Function RelacionaTodosDocumentos(ByVal tipo As String, ByVal tabela As String) As DataTable
        Dim DT As New DataTable
        Try
            _ObterUltimoDoc = New ObterUltimoDocDao
            DT = _ObterUltimoDoc.RelacionaTodosDocumentos(tipo, tabela)
            Return DT
        Catch ex As Exception
            ' Unlike the other methods, this one rethrows as ObterUltimaNFeExceptions.
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
    End Function

    Function TabelaExiste(ByVal tipo As String) As Boolean
        Dim existe As Boolean = False
        Try
            _ObterUltimoDoc = New ObterUltimoDocDao
            existe = _ObterUltimoDoc.TabelaExiste(tipo)
        Catch ex As Exception
            ' Any DAO error is replaced by this fixed message, so its original text does not reach
            ' the caller. TabelaChuvaExiste does the same.
            Throw New ObterUltimoNFSeExceptions("Não Conseguimos criar a tabela de Controle de Sequência de Númeradores para controlar seus Documetnos Não Fiscais")
        Finally
            GC.Collect()
        End Try
        Return existe
    End Function
    Sub TabelaChuvaExiste()
        Try
            _ObterUltimoDoc = New ObterUltimoDocDao
            _ObterUltimoDoc.TabelaChuvaExiste()
        Catch ex As Exception
            Throw New ObterUltimoNFSeExceptions("Não Conseguimos criar a tabela de Controle de Sequência de Númeradores para controlar seus Documetnos Não Fiscais")
        Finally
            GC.Collect()
        End Try
    End Sub
    Function CriarTabeloDoc(ByVal tipo As String) As Boolean
        Dim existe As Boolean = False
        Try
            _ObterUltimoDoc = New ObterUltimoDocDao
            existe = _ObterUltimoDoc.CriarTabelaDoc(tipo)
        Catch ex As Exception
            Throw New ObterUltimoNFSeExceptions(ex.Message)
        End Try
        Return existe
    End Function
    ''' <summary>
    ''' Loops, apartirdDO and tipo are passed as given, defaulting to 10, 0 and empty when omitted.
    ''' </summary>
    Function AdicionaNumeradoresAtabela(Optional ByVal Loops As Integer = 10, Optional ByVal apartirdDO As Integer = 0, Optional ByVal tipo As String = "") As Boolean
        Dim existe As Boolean = False
        Try
            _ObterUltimoDoc = New ObterUltimoDocDao
            existe = _ObterUltimoDoc.AdicionaNumeradoresAtabela(Loops, apartirdDO, tipo)
        Catch ex As Exception
            Throw New ObterUltimoNFSeExceptions(ex.Message)
        End Try
        Return existe
    End Function
    Function DefinirNumeroSequencia() As Boolean
        Dim existe As Boolean = False
        Try
            _ObterUltimoDoc = New ObterUltimoDocDao
            existe = _ObterUltimoDoc.DefinirNumeroSequencia()
            ultimoDoc = _ObterUltimoDoc.ultimoDoc
            ' A positive number makes the method return True even if the DAO returned False.
            ' Otherwise the DAO's own result is returned.
            If ultimoDoc > 0 Then
                Return True
            End If
        Catch ex As Exception
            Throw New ObterUltimoNFSeExceptions(ex.Message)
        End Try
        Return existe
    End Function

    Function UltimoNumeradorDisponivel(ByVal tipo As String) As Boolean
        Dim existe As Boolean = False
        Try
            _ObterUltimoDoc = New ObterUltimoDocDao
            existe = _ObterUltimoDoc.UltimoNumeradorDisponivel(tipo)
            ' Both fields receive the DAO's number, so later reads of ultimoDoc see the value
            ' found by this call.
            _ultimoDoc = _ObterUltimoDoc.ultimoDoc
            ultimoDoc = _ultimoDoc
        Catch ex As Exception
            Throw New ObterUltimoNFSeExceptions(ex.Message)
        End Try

        Return existe
    End Function
    Function ExcluirUltimoNumeroNR(ByVal numero As String, ByVal tipo As String) As Boolean
        Dim existe As Boolean = False
        Try
            _ObterUltimoDoc = New ObterUltimoDocDao
            existe = _ObterUltimoDoc.ExcluirUltimoNumeroNR(numero, tipo)
        Catch ex As Exception
            Throw New ObterUltimoNFSeExceptions(ex.Message)
        End Try
        Return existe
    End Function
    Function ModificoStatusUltimoNUmeroDOC(ByVal numero As String, ByVal status As Integer, ByVal tipo As String) As Boolean
        Dim existe As Boolean = False
        Try
            _ObterUltimoDoc = New ObterUltimoDocDao
            ' The DAO method called here ends in NF rather than DOC. The number, status and type
            ' go through unchanged.
            existe = _ObterUltimoDoc.ModificoStatusUltimoNUmeroNF(numero, status, tipo)
        Catch ex As Exception
            Throw New ObterUltimoNFSeExceptions(ex.Message)
        End Try
        Return existe
    End Function
End Class
