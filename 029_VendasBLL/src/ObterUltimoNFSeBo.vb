' Reads the latest NFS-e and RPS numbers and checks whether a document number is in use, each
' through a new ObterUltimoNFSeDao that is released in Finally. Both number getters reject zero or
' negatives. Every failure is rethrown as ObterUltimoNFSeExceptions carrying only the message.
Imports Vendas.DAL
Public Class ObterUltimoNFSeBo
    Private _ObterUltimaNFSe As ObterUltimoNFSeDao
    ''' <summary>
    ''' The starting value 1 is overwritten by the DAO result before any return, so it never reaches
    ''' a caller.
    ''' </summary>
    Private ultimaNFse As Integer = 1
    Private ultimoRPS As Integer = 1

    Function ObterUltimoNFSe() As Integer
        Try
            _ObterUltimaNFSe = New ObterUltimoNFSeDao
            ultimaNFse = _ObterUltimaNFSe.ObterUltimaNFSe()
            If ultimaNFse <= 0 Then
                Throw New ObterUltimoNFSeExceptions
            End If

            Return ultimaNFse
        Catch ex As Exception
            Throw New ObterUltimoNFSeExceptions(ex.Message)
        Finally
            _ObterUltimaNFSe = Nothing
            GC.Collect()
        End Try
    End Function
    Function ObterUltimoRPS() As Integer
        Try
            _ObterUltimaNFSe = New ObterUltimoNFSeDao
            ultimoRPS = _ObterUltimaNFSe.ObterUltimoRPS()
            If ultimoRPS <= 0 Then
                Throw New ObterUltimoNFSeExceptions
            End If

            Return ultimoRPS
        Catch ex As Exception
            Throw New ObterUltimoNFSeExceptions(ex.Message)
        Finally
            _ObterUltimaNFSe = Nothing
            GC.Collect()
        End Try
    End Function
    ''' <summary>
    ''' Returns the DAO's answer as is. Unlike the number getters, there is no range check, so False
    ''' comes back whenever the DAO says so.
    ''' </summary>
    Function VerificoSeEsteNumeroEstaUSado(ByVal Doc As String) As Boolean
        Dim Resposta As Boolean = False
        Try
            _ObterUltimaNFSe = New ObterUltimoNFSeDao
            Resposta = _ObterUltimaNFSe.VerificoSeEsteNumeroEstaUSado(Doc)


            Return Resposta
        Catch ex As Exception
            Throw New ObterUltimoNFSeExceptions(ex.Message)
        Finally
            _ObterUltimaNFSe = Nothing
            GC.Collect()
        End Try
    End Function
End Class
